Option Strict Off
Option Explicit On

Namespace DaldaRel
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class obtetraDataSet
    
    ''' <summary>
    ''' Cached reference to the "cha" table. InitClass sets it and InitVars looks it up again by
    ''' name, so it becomes Nothing after the table is removed from the set. The ma column of this
    ''' table is the parent key of both relations below.
    ''' </summary>
    Private tablecha As chaDataTable
    
    ''' <summary>
    ''' Cached reference to the "con" table, the child side of FK_con_cha. Its ma column holds a cha
    ''' row's ma value and carries no unique rule, so one cha row can have many con rows.
    ''' </summary>
    Private tablecon As conDataTable
    
    ''' <summary>
    ''' Cached reference to the "con_copy" table. It has the same columns as con except that its
    ''' price column is gia_1 and id comes before that column. It hangs off cha.ma through its own
    ''' relation.
    ''' </summary>
    Private tablecon_copy As con_copyDataTable
    
    ''' <summary>
    ''' Cached reference to the "dmkhachhang" table. It takes part in neither of the two relations
    ''' built in InitClass, so no typed navigation links it to the other tables.
    ''' </summary>
    Private tabledmkhachhang As dmkhachhangDataTable
    
    ''' <summary>
    ''' Relation from cha.ma to con.ma. InitClass builds it without constraints, so it only serves
    ''' navigation (GetconRows, conRow.chaRow). It neither rejects con rows that lack a parent nor
    ''' cascades deletes.
    ''' </summary>
    Private relationFK_con_cha As Global.System.Data.DataRelation
    
    ''' <summary>
    ''' Second navigation relation, from cha.ma to con_copy.ma, also built without constraints. Its
    ''' name appears as a string literal in Getcon_copyRows and in con_copyRow.chaRow, so renaming
    ''' the relation means changing those lookups as well.
    ''' </summary>
    Private relationFK__con_copy__ma__2858E14B As Global.System.Data.DataRelation
    
    ''' <summary>
    ''' Backing store for SchemaSerializationMode. It starts as IncludeSchema, InitClass sets the
    ''' same value again, and Clone copies it across so that a clone keeps the source's setting.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        ' Construction runs in a fixed order. The base set is created, BeginInit opens a batch,
        ' InitClass builds the four tables and two relations, the schema-change handler is
        ' attached, and EndInit closes the batch. Tables and relations are therefore added as one
        ' initialisation step.
        MyBase.New
        Me.BeginInit
        Me.InitClass
        ' A single handler serves both the Tables and the Relations collections. It is attached
        ' only after InitClass, so the additions made while building the schema never reach it.
        ' Only later changes to either collection call SchemaChanged.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cha() As chaDataTable
        Get
            ' Returns the cached field and does no lookup by name. Only InitClass and InitVars
            ' refresh the field. After a removal of the cha table, InitVars leaves it Nothing, and
            ' this property then returns Nothing.
            Return Me.tablecha
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property con() As conDataTable
        Get
            ' Same cached-field pattern as cha. These are the rows that chaRow.GetconRows returns
            ' through FK_con_cha.
            Return Me.tablecon
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property con_copy() As con_copyDataTable
        Get
            ' Cached con_copy table. It is reached from a cha row through Getcon_copyRows, and a
            ' con_copy row reaches its parent through con_copyRow.chaRow.
            Return Me.tablecon_copy
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dmkhachhang() As dmkhachhangDataTable
        Get
            ' Cached dmkhachhang table. It has no relation in this set, so it is reached only
            ' through this property or by name through Tables.
            Return Me.tabledmkhachhang
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            ' Returns the stored mode. The base DataSet reads this property when it serializes the
            ' set, to decide whether the schema is written along with the data.
            Return Me._schemaSerializationMode
        End Get
        Set
            ' Only stores the value and checks nothing. InitClass sets it at construction, and
            ' Clone copies it onto each clone.
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        ' The base Clone copies the structure (tables, columns, constraints and relations) into a
        ' new instance of this class without any rows. The cast holds because the copy is created
        ' from this object's own runtime type.
        Dim cln As obtetraDataSet = CType(MyBase.Clone,obtetraDataSet)
        ' The clone's typed fields have to be pointed at the clone's own tables and relations.
        ' Without this step, cha, con and the relation fields of the clone would not match the
        ' objects in its Tables and Relations collections.
        cln.InitVars
        ' The mode lives in a private field that the base copy does not know about, so it is
        ' carried over by hand.
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        ' Returning False keeps the designer from writing out the Tables collection. The
        ' constructor rebuilds the tables through InitClass each time, so persisting them as well
        ' would duplicate them.
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        ' Same reasoning for relations: InitClass adds FK_con_cha and the con_copy relation at
        ' construction, so the designer must not persist them a second time.
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        ' Sends the schema through memory: WriteXmlSchema writes this set's XSD into the stream,
        ' and XmlSchema.Read parses it back into an object model. GetTypedTableSchema uses the
        ' result to compare it with and register it in an XmlSchemaSet.
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        ' Passing Nothing as the encoding lets the XmlTextWriter use its default encoding for the
        ' bytes it writes into the stream.
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' The stream must be rewound. After the write its position sits at the end, and a reader
        ' starting there would see no content at all.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Sub InitVars()
        ' Each lookup is by table name. If no table by that name exists the result is Nothing, and
        ' the guard skips the per-table InitVars. If a table by that name exists but is not a
        ' chaDataTable, the CType throws instead.
        Me.tablecha = CType(MyBase.Tables("cha"),chaDataTable)
        If (Not (Me.tablecha) Is Nothing) Then
            Me.tablecha.InitVars
        End If
        ' Same lookup for con. Its own InitVars then binds its five column fields by name.
        Me.tablecon = CType(MyBase.Tables("con"),conDataTable)
        If (Not (Me.tablecon) Is Nothing) Then
            Me.tablecon.InitVars
        End If
        ' Same lookup for con_copy. Its InitVars binds gia_1, not gia, so the names here must
        ' match those used in InitClass.
        Me.tablecon_copy = CType(MyBase.Tables("con_copy"),con_copyDataTable)
        If (Not (Me.tablecon_copy) Is Nothing) Then
            Me.tablecon_copy.InitVars
        End If
        ' Same lookup for dmkhachhang, guarded in the same way before its per-table InitVars runs.
        Me.tabledmkhachhang = CType(MyBase.Tables("dmkhachhang"),dmkhachhangDataTable)
        If (Not (Me.tabledmkhachhang) Is Nothing) Then
            Me.tabledmkhachhang.InitVars
        End If
        ' Relations(name) returns Nothing when the name is absent, so a removed relation leaves
        ' its field Nothing rather than raising an error here.
        Me.relationFK_con_cha = Me.Relations("FK_con_cha")
        Me.relationFK__con_copy__ma__2858E14B = Me.Relations("FK__con_copy__ma__2858E14B")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        ' The DataSetName and Namespace set here are what WriteXmlSchema writes out.
        ' GetTypedTableSchema later compares schemas by this namespace.
        Me.DataSetName = "obtetraDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/obtetraDataSet.xsd"
        ' With EnforceConstraints on, the rules declared on the tables are checked as rows are
        ' added or changed. For example, a second cha row with an existing ma, or a con row with a
        ' null ma, is rejected.
        Me.EnforceConstraints = true
        ' Set through the property so that the backing field and the value the base class reads
        ' agree from the start.
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' All four tables are added before either relation. A DataRelation can only be added when
        ' its parent and child columns belong to tables that are already in this set.
        Me.tablecha = New chaDataTable()
        MyBase.Tables.Add(Me.tablecha)
        Me.tablecon = New conDataTable()
        MyBase.Tables.Add(Me.tablecon)
        Me.tablecon_copy = New con_copyDataTable()
        MyBase.Tables.Add(Me.tablecon_copy)
        Me.tabledmkhachhang = New dmkhachhangDataTable()
        MyBase.Tables.Add(Me.tabledmkhachhang)
        ' The final False means the relation creates neither a unique constraint on cha.ma nor a
        ' foreign-key constraint on con.ma. Example: a con row with ma "X" is accepted even when
        ' no cha row has ma "X", and its chaRow property then returns Nothing.
        Me.relationFK_con_cha = New Global.System.Data.DataRelation("FK_con_cha", New Global.System.Data.DataColumn() {Me.tablecha.maColumn}, New Global.System.Data.DataColumn() {Me.tablecon.maColumn}, false)
        Me.Relations.Add(Me.relationFK_con_cha)
        ' Same pattern for con_copy: its ma column points at cha.ma, and again no constraint is
        ' created. Deleting a cha row leaves its con_copy rows untouched.
        Me.relationFK__con_copy__ma__2858E14B = New Global.System.Data.DataRelation("FK__con_copy__ma__2858E14B", New Global.System.Data.DataColumn() {Me.tablecha.maColumn}, New Global.System.Data.DataColumn() {Me.tablecon_copy.maColumn}, false)
        Me.Relations.Add(Me.relationFK__con_copy__ma__2858E14B)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        ' Only removals cause a resync. After one, InitVars reads every typed field again by name,
        ' so a removed table or relation leaves its field Nothing. Additions are ignored, so a
        ' table added later under an existing name is not picked up until the next removal.
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Handler signature for the typed cha row events. The sender is the chaDataTable, and the args
    ''' carry the row already cast to chaRow together with the DataRowAction reported by the base
    ''' table.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub chaRowChangeEventHandler(ByVal sender As Object, ByVal e As chaRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for con row events, of the same shape as for cha but carrying a conRow.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub conRowChangeEventHandler(ByVal sender As Object, ByVal e As conRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for con_copy row events, carrying a con_copyRow.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub con_copyRowChangeEventHandler(ByVal sender As Object, ByVal e As con_copyRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for dmkhachhang row events, raised from that table's overrides such as
    ''' OnRowDeleting.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub dmkhachhangRowChangeEventHandler(ByVal sender As Object, ByVal e As dmkhachhangRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class chaDataTable
        Inherits Global.System.Data.TypedTableBase(Of chaRow)
        
        ''' <summary>
        ''' The five column fields cache the DataColumn objects. The typed row properties read
        ''' through them, so a field left Nothing by InitVars makes the matching row property fail.
        ''' </summary>
        Private columnma As Global.System.Data.DataColumn
        
        Private columnten As Global.System.Data.DataColumn
        
        Private columnngay As Global.System.Data.DataColumn
        
        Private columngia As Global.System.Data.DataColumn
        
        Private columnid As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            ' The name must be set before InitClass runs, because the dataset's InitVars later
            ' finds this table by exactly this name.
            Me.TableName = "cha"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property maColumn() As Global.System.Data.DataColumn
            Get
                ' The column that both relations use as their parent key. Its values are unique
                ' within cha, so each con or con_copy row has at most one parent.
                Return Me.columnma
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnten
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ngayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnngay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property giaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngia
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                ' id is the primary key set by Constraint1, so FindByid searches on this column.
                Return Me.columnid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                ' Counts every entry in Rows, including rows marked Deleted that have not been
                ' accepted yet. Those stay in the collection until AcceptChanges, so Count can be
                ' higher than the number of live rows.
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As chaRow
            Get
                ' Indexes Rows directly, so valid indexes run from 0 to Count - 1. A row marked
                ' Deleted at that position is still returned, and reading its current values then
                ' throws.
                Return CType(Me.Rows(index),chaRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Raised from OnRowChanging after the base table event, with the row cast to chaRow. A
        ''' handler that throws here stops the pending change.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event chaRowChanging As chaRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event chaRowChanged As chaRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event chaRowDeleting As chaRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event chaRowDeleted As chaRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddchaRow(ByVal row As chaRow)
            ' Adds a row made with NewchaRow. Rows.Add rejects a row that already belongs to a
            ' table and a row that breaks the not-null or unique rules on ma or id.
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddchaRow(ByVal ma As String, ByVal ten As String, ByVal ngay As Date, ByVal gia As Decimal) As chaRow
            ' NewRow creates its row through the NewRowFromBuilder override below, which builds a
            ' chaRow, so this cast succeeds for rows made by this table.
            Dim rowchaRow As chaRow = CType(Me.NewRow,chaRow)
            ' The array follows the column order from InitClass: ma, ten, ngay, gia, id. The
            ' trailing Nothing leaves id to the auto-increment. Example: on an empty table,
            ' AddchaRow("A1", "t", d, 10) gives the row id -1, and the next call gives -2.
            Dim columnValuesArray() As Object = New Object() {ma, ten, ngay, gia, Nothing}
            rowchaRow.ItemArray = columnValuesArray
            ' Rows.Add checks the not-null and unique rules on ma. If either fails, an exception
            ' is thrown and the row stays detached.
            Me.Rows.Add(rowchaRow)
            Return rowchaRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByid(ByVal id As Decimal) As chaRow
            ' Find uses the primary key (id) and returns Nothing when no row matches. The
            ' parameter is Decimal to match the column type, so an Integer argument is widened
            ' before the lookup.
            Return CType(Me.Rows.Find(New Object() {id}),chaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone builds an empty table of this type through CreateInstance and copies
            ' the schema onto it. InitVars then binds the typed column fields to the clone's own
            ' columns.
            Dim cln As chaDataTable = CType(MyBase.Clone,chaDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' The base class calls this whenever it needs an empty table of the same kind, for
            ' example in Clone and Copy, so those results come back as chaDataTable.
            Return New chaDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            ' Binds each field by column name. A name that is not in the collection leaves its
            ' field Nothing, and any typed row property that reads that column then fails.
            Me.columnma = MyBase.Columns("ma")
            Me.columnten = MyBase.Columns("ten")
            Me.columnngay = MyBase.Columns("ngay")
            Me.columngia = MyBase.Columns("gia")
            Me.columnid = MyBase.Columns("id")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            ' The order in which columns are added sets the ItemArray positions used by AddchaRow.
            ' Inserting a column in the middle shifts every later position in that array.
            Me.columnma = New Global.System.Data.DataColumn("ma", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnma)
            Me.columnten = New Global.System.Data.DataColumn("ten", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnten)
            Me.columnngay = New Global.System.Data.DataColumn("ngay", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnngay)
            Me.columngia = New Global.System.Data.DataColumn("gia", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngia)
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            ' Constraint1 makes id the primary key (the final True), which FindByid relies on.
            ' Constraint2 makes ma unique without making it a key, so ma works as the lookup value
            ' for the child tables.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnid}, true))
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint2", New Global.System.Data.DataColumn() {Me.columnma}, false))
            ' ma may not be null and is limited to 50 characters, and ten to 500. A cha row
            ' without ma cannot be added.
            Me.columnma.AllowDBNull = false
            Me.columnma.Unique = true
            Me.columnma.MaxLength = 50
            Me.columnten.MaxLength = 500
            ' The table fills id itself. Seed -1 and step -1 give successive new rows -1, -2, -3
            ' and so on, so ids made locally are negative. ReadOnly blocks edits to id once a row
            ' belongs to the table.
            Me.columnid.AutoIncrement = true
            Me.columnid.AutoIncrementSeed = -1
            Me.columnid.AutoIncrementStep = -1
            Me.columnid.AllowDBNull = false
            Me.columnid.ReadOnly = true
            Me.columnid.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewchaRow() As chaRow
            ' Returns a detached row with column defaults. The caller fills at least ma and then
            ' passes the row to AddchaRow; until then it is not counted in Rows.
            Return CType(Me.NewRow,chaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' The base NewRow calls this, so every row this table creates, whether by NewRow,
            ' NewchaRow or AddchaRow, is a chaRow.
            Return New chaRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Tells the base class which element type to use for row arrays it creates. This is
            ' why typed array casts, such as the one in GetconRows on the con table, succeed.
            Return GetType(chaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base event fires first. The typed event is raised only when something is
            ' subscribed, so no chaRowChangeEvent is created when nobody listens.
            MyBase.OnRowChanged(e)
            If (Not (Me.chaRowChangedEvent) Is Nothing) Then
                RaiseEvent chaRowChanged(Me, New chaRowChangeEvent(CType(e.Row,chaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Same ordering for the changing phase: base handlers run before typed ones, and an
            ' exception from either cancels the change.
            MyBase.OnRowChanging(e)
            If (Not (Me.chaRowChangingEvent) Is Nothing) Then
                RaiseEvent chaRowChanging(Me, New chaRowChangeEvent(CType(e.Row,chaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The row has already been marked Deleted when this runs, so typed handlers can read
            ' only its Original version.
            MyBase.OnRowDeleted(e)
            If (Not (Me.chaRowDeletedEvent) Is Nothing) Then
                RaiseEvent chaRowDeleted(Me, New chaRowChangeEvent(CType(e.Row,chaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Runs before the row is marked Deleted, so typed handlers still see its current
            ' values and may throw to stop the deletion.
            MyBase.OnRowDeleting(e)
            If (Not (Me.chaRowDeletingEvent) Is Nothing) Then
                RaiseEvent chaRowDeleting(Me, New chaRowChangeEvent(CType(e.Row,chaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovechaRow(ByVal row As chaRow)
            ' Rows.Remove detaches the row outright rather than marking it Deleted. No deletion is
            ' tracked, so a DataView filtered on the Deleted row state will not find it
            ' afterwards.
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class conDataTable
        Inherits Global.System.Data.TypedTableBase(Of conRow)
        
        ''' <summary>
        ''' The column fields follow the same pattern as in chaDataTable. InitClass assigns them and
        ''' InitVars binds them again by name.
        ''' </summary>
        Private columnma As Global.System.Data.DataColumn
        
        Private columnten As Global.System.Data.DataColumn
        
        Private columnngay As Global.System.Data.DataColumn
        
        Private columngia As Global.System.Data.DataColumn
        
        Private columnid As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            ' InitVars in the dataset looks this table up by this name, and the relation
            ' FK_con_cha names it as its child table.
            Me.TableName = "con"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property maColumn() As Global.System.Data.DataColumn
            Get
                ' Child key of FK_con_cha. A value here must equal some cha.ma for GetParentRow to
                ' find a parent, but no constraint enforces that.
                Return Me.columnma
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnten
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ngayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnngay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property giaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngia
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                ' Primary key via Constraint1. Negative values come from this table's own
                ' auto-increment counter.
                Return Me.columnid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                ' Includes rows marked Deleted until the changes are accepted, as in the cha
                ' table.
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As conRow
            Get
                ' Direct index into Rows. Reading current values of a Deleted row found this way
                ' throws.
                Return CType(Me.Rows(index),conRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Raised after the base changing event, with the row cast to conRow. Throwing here cancels
        ''' the change.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event conRowChanging As conRowChangeEventHandler
        
        ''' <summary>
        ''' Raised once a con row change is applied. The args' Action gives its kind.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event conRowChanged As conRowChangeEventHandler
        
        ''' <summary>
        ''' Raised while the con row still has its current values, before it is marked Deleted.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event conRowDeleting As conRowChangeEventHandler
        
        ''' <summary>
        ''' Raised after the con row is marked Deleted. Only its Original values remain readable.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event conRowDeleted As conRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddconRow(ByVal row As conRow)
            ' Adds a prepared conRow. Rows.Add rejects rows that already belong to a table or that
            ' break the rules on ma or id.
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddconRow(ByVal parentchaRowByFK_con_cha As chaRow, ByVal ten As String, ByVal ngay As Date, ByVal gia As Decimal) As conRow
            ' Item 0 of a cha row is its ma column, the first one added in cha's InitClass. It is
            ' copied into this row's ma. Example: for a parent with ma "A1", AddconRow(parent,
            ' "t", d, 5) stores ma "A1", ten "t", gia 5, and the next negative id.
            Dim rowconRow As conRow = CType(Me.NewRow,conRow)
            ' ma is Nothing until the parent check below, and id stays Nothing so that the
            ' auto-increment supplies it.
            Dim columnValuesArray() As Object = New Object() {Nothing, ten, ngay, gia, Nothing}
            ' When parent is Nothing, ma stays Nothing. ma disallows nulls, so Rows.Add then
            ' throws instead of adding an orphan row.
            If (Not (parentchaRowByFK_con_cha) Is Nothing) Then
                columnValuesArray(0) = parentchaRowByFK_con_cha(0)
            End If
            rowconRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowconRow)
            Return rowconRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByid(ByVal id As Decimal) As conRow
            ' Primary-key lookup on id. It returns Nothing when no con row has that id.
            Return CType(Me.Rows.Find(New Object() {id}),conRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' Builds an empty conDataTable with the same schema and binds the clone's typed column
            ' fields.
            Dim cln As conDataTable = CType(MyBase.Clone,conDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Lets the base class's Clone and Copy produce conDataTable instances rather than
            ' plain DataTables.
            Return New conDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            ' Binds by name. A renamed column in the collection leaves its field Nothing and
            ' breaks the matching conRow property.
            Me.columnma = MyBase.Columns("ma")
            Me.columnten = MyBase.Columns("ten")
            Me.columnngay = MyBase.Columns("ngay")
            Me.columngia = MyBase.Columns("gia")
            Me.columnid = MyBase.Columns("id")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            ' Same column order as cha, so AddconRow lines up its array the same way: ma, ten,
            ' ngay, gia, id.
            Me.columnma = New Global.System.Data.DataColumn("ma", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnma)
            Me.columnten = New Global.System.Data.DataColumn("ten", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnten)
            Me.columnngay = New Global.System.Data.DataColumn("ngay", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnngay)
            Me.columngia = New Global.System.Data.DataColumn("gia", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngia)
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            ' Only id is made unique, as the primary key. Unlike cha, ma here has no unique
            ' constraint, which is what lets many con rows share one parent's ma.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnid}, true))
            Me.columnma.AllowDBNull = false
            Me.columnma.MaxLength = 50
            Me.columnten.MaxLength = 500
            ' con keeps its own counter, separate from cha's. A con row and a cha row can both
            ' have id -1 without any clash.
            Me.columnid.AutoIncrement = true
            Me.columnid.AutoIncrementSeed = -1
            Me.columnid.AutoIncrementStep = -1
            Me.columnid.AllowDBNull = false
            Me.columnid.ReadOnly = true
            Me.columnid.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewconRow() As conRow
            ' Returns a detached conRow. Set ma, or attach a parent through the chaRow property,
            ' before adding it, because ma must not be null.
            Return CType(Me.NewRow,conRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Every row this table creates comes from here, so rows of con are always conRow
            ' instances.
            Return New conRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Reports conRow as the element type, so arrays built by the base class, such as in
            ' cha's GetconRows, can be cast to conRow().
            Return GetType(conRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Base handlers run first. The typed event args are allocated only when a handler is
            ' attached.
            MyBase.OnRowChanged(e)
            If (Not (Me.conRowChangedEvent) Is Nothing) Then
                RaiseEvent conRowChanged(Me, New conRowChangeEvent(CType(e.Row,conRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' A typed handler throwing here stops the pending con row change.
            MyBase.OnRowChanging(e)
            If (Not (Me.conRowChangingEvent) Is Nothing) Then
                RaiseEvent conRowChanging(Me, New conRowChangeEvent(CType(e.Row,conRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The row is already Deleted here, so handlers must use its Original version.
            MyBase.OnRowDeleted(e)
            If (Not (Me.conRowDeletedEvent) Is Nothing) Then
                RaiseEvent conRowDeleted(Me, New conRowChangeEvent(CType(e.Row,conRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The row still holds its current values, and throwing here prevents the deletion.
            MyBase.OnRowDeleting(e)
            If (Not (Me.conRowDeletingEvent) Is Nothing) Then
                RaiseEvent conRowDeleting(Me, New conRowChangeEvent(CType(e.Row,conRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveconRow(ByVal row As conRow)
            ' Detaches the row without leaving a Deleted marker, so the removal is not recorded as
            ' a change.
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class con_copyDataTable
        
        ''' <summary>
        ''' Same column field pattern. The price column is gia_1, and it is added last.
        ''' </summary>
        Private columnma As Global.System.Data.DataColumn
        
        Private columnten As Global.System.Data.DataColumn
        
        Private columnngay As Global.System.Data.DataColumn
        
        Private columnid As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Bound by InitVars under the name "gia_1". The typed row property gia_1 reads through
        ''' this field.
        ''' </summary>
        Private columngia_1 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            ' The dataset's InitVars finds this table under this name, and the con_copy relation
            ' names it as its child.
            Me.TableName = "con_copy"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property maColumn() As Global.System.Data.DataColumn
            Get
                ' Child key of the con_copy relation. It should match a cha.ma, but nothing
                ' enforces that.
                Return Me.columnma
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnten
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ngayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnngay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                ' Primary key via Constraint1. Its values come from this table's own negative
                ' auto-increment.
                Return Me.columnid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property gia_1Column() As Global.System.Data.DataColumn
            Get
                ' The only column whose name differs from con's layout. Code that addresses
                ' columns by name must use "gia_1" here.
                Return Me.columngia_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                ' Includes rows marked Deleted until the changes are accepted.
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As con_copyRow
            Get
                ' Direct index into Rows. Valid indexes run from 0 to Count - 1.
                Return CType(Me.Rows(index),con_copyRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed changing event. Throwing from a handler cancels the change.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event con_copyRowChanging As con_copyRowChangeEventHandler
        
        ''' <summary>
        ''' Typed changed event, raised after the base event.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event con_copyRowChanged As con_copyRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event con_copyRowDeleting As con_copyRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event con_copyRowDeleted As con_copyRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub Addcon_copyRow(ByVal row As con_copyRow)
            ' Adds a prepared row. The not-null rule on ma and the unique rule on id are checked
            ' here.
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function Addcon_copyRow(ByVal parentchaRowByFK__con_copy__ma__2858E14B As chaRow, ByVal ten As String, ByVal ngay As Date, ByVal gia_1 As Decimal) As con_copyRow
            ' NewRow builds the row through NewRowFromBuilder, so the cast to con_copyRow holds.
            Dim rowcon_copyRow As con_copyRow = CType(Me.NewRow,con_copyRow)
            ' Order here is ma, ten, ngay, id, gia_1, so id sits at index 3 and gia_1 at index 4.
            ' Example: Addcon_copyRow(p, "t", d, 7) on an empty table yields ma equal to p's ma,
            ' id -1 and gia_1 7.
            Dim columnValuesArray() As Object = New Object() {Nothing, ten, ngay, Nothing, gia_1}
            ' With no parent, ma stays Nothing, and the not-null rule on ma makes Rows.Add throw.
            If (Not (parentchaRowByFK__con_copy__ma__2858E14B) Is Nothing) Then
                columnValuesArray(0) = parentchaRowByFK__con_copy__ma__2858E14B(0)
            End If
            rowcon_copyRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowcon_copyRow)
            Return rowcon_copyRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByid(ByVal id As Decimal) As con_copyRow
            ' Primary-key lookup on id. It returns Nothing when nothing matches.
            Return CType(Me.Rows.Find(New Object() {id}),con_copyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' Clones the schema and binds the clone's own typed column fields.
            Dim cln As con_copyDataTable = CType(MyBase.Clone,con_copyDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Lets the base class produce con_copyDataTable instances when it clones or copies.
            Return New con_copyDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            ' Names must match those in InitClass exactly. A mismatch leaves the field Nothing.
            Me.columnma = MyBase.Columns("ma")
            Me.columnten = MyBase.Columns("ten")
            Me.columnngay = MyBase.Columns("ngay")
            Me.columnid = MyBase.Columns("id")
            Me.columngia_1 = MyBase.Columns("gia_1")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            ' The column order set here (ma, ten, ngay, id, gia_1) differs from cha and con.
            ' Addcon_copyRow's array is laid out to match it.
            Me.columnma = New Global.System.Data.DataColumn("ma", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnma)
            Me.columnten = New Global.System.Data.DataColumn("ten", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnten)
            Me.columnngay = New Global.System.Data.DataColumn("ngay", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnngay)
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columngia_1 = New Global.System.Data.DataColumn("gia_1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngia_1)
            ' id is the primary key, and ma is not unique, so several con_copy rows may share a
            ' parent.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnid}, true))
            Me.columnma.AllowDBNull = false
            Me.columnma.MaxLength = 50
            Me.columnten.MaxLength = 500
            ' Separate counter starting at -1 and stepping by -1, independent of the cha and con
            ' tables.
            Me.columnid.AutoIncrement = true
            Me.columnid.AutoIncrementSeed = -1
            Me.columnid.AutoIncrementStep = -1
            Me.columnid.AllowDBNull = false
            Me.columnid.ReadOnly = true
            Me.columnid.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Newcon_copyRow() As con_copyRow
            ' Returns a detached row. It must get a ma before it can be added.
            Return CType(Me.NewRow,con_copyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' The base NewRow relies on this, so rows of this table are con_copyRow instances.
            Return New con_copyRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Reports con_copyRow as the row type, which makes the typed array cast in
            ' Getcon_copyRows succeed.
            Return GetType(con_copyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base event first, then the typed event, and only when a handler is attached.
            MyBase.OnRowChanged(e)
            If (Not (Me.con_copyRowChangedEvent) Is Nothing) Then
                RaiseEvent con_copyRowChanged(Me, New con_copyRowChangeEvent(CType(e.Row,con_copyRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Typed handlers run after base handlers, and an exception from them cancels the
            ' change.
            MyBase.OnRowChanging(e)
            If (Not (Me.con_copyRowChangingEvent) Is Nothing) Then
                RaiseEvent con_copyRowChanging(Me, New con_copyRowChangeEvent(CType(e.Row,con_copyRow), e.Action))
            End If
        End Sub
        
    End Class
    
    <Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class dmkhachhangDataTable
        
        ''' <summary>
        ''' Forty-three column fields, one per column. Each typed row property reads through one of
        ''' them, and each Is...Null or Set...Null method uses the matching field.
        ''' </summary>
        Private columnma As Global.System.Data.DataColumn
        
        Private columnten As Global.System.Data.DataColumn
        
        Private columnmataikhoan As Global.System.Data.DataColumn
        
        Private columndiachi As Global.System.Data.DataColumn
        
        Private columnmaduong As Global.System.Data.DataColumn
        
        Private columnmaphuong As Global.System.Data.DataColumn
        
        Private columnmaquan As Global.System.Data.DataColumn
        
        Private columnphanloai As Global.System.Data.DataColumn
        
        Private columnloaikh As Global.System.Data.DataColumn
        
        Private columnghichu As Global.System.Data.DataColumn
        
        Private columnmanhomkh As Global.System.Data.DataColumn
        
        Private columnmachinhanh As Global.System.Data.DataColumn
        
        Private columndienthoai As Global.System.Data.DataColumn
        
        Private columnmasothue As Global.System.Data.DataColumn
        
        Private columntentat As Global.System.Data.DataColumn
        
        Private columnmatinh As Global.System.Data.DataColumn
        
        Private columntenkhuynhiemchi As Global.System.Data.DataColumn
        
        Private columndaidien1 As Global.System.Data.DataColumn
        
        Private columnchucvu1 As Global.System.Data.DataColumn
        
        Private columndienthoai1 As Global.System.Data.DataColumn
        
        Private columndaidien2 As Global.System.Data.DataColumn
        
        Private columnchucvu2 As Global.System.Data.DataColumn
        
        Private columndienthoai2 As Global.System.Data.DataColumn
        
        Private columnmaquocgia As Global.System.Data.DataColumn
        
        Private columnmakhuvuc As Global.System.Data.DataColumn
        
        Private columnmakhcaptren As Global.System.Data.DataColumn
        
        Private columnhanmuctindung As Global.System.Data.DataColumn
        
        Private columnhanthanhtoan As Global.System.Data.DataColumn
        
        Private columnloaihinhkd As Global.System.Data.DataColumn
        
        Private columnngayphatsinhgd As Global.System.Data.DataColumn
        
        Private columnngaythanhlap As Global.System.Data.DataColumn
        
        Private columnnganhnghekd As Global.System.Data.DataColumn
        
        Private columnfax As Global.System.Data.DataColumn
        
        Private columnmacu As Global.System.Data.DataColumn
        
        Private columnbanggia As Global.System.Data.DataColumn
        
        Private columnchietkhau As Global.System.Data.DataColumn
        
        Private columngiamgia As Global.System.Data.DataColumn
        
        Private columndiachigiaohang As Global.System.Data.DataColumn
        
        Private columnloaivitri As Global.System.Data.DataColumn
        
        Private columnloaietc As Global.System.Data.DataColumn
        
        Private columnchinhanh As Global.System.Data.DataColumn
        
        Private columntinhtrang As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' id is the last column field in this table.
        ''' </summary>
        Private columnid As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            ' The dataset's InitVars looks this table up under this name.
            Me.TableName = "dmkhachhang"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property maColumn() As Global.System.Data.DataColumn
            Get
                ' Returns the cached column; it does not look it up by name.
                Return Me.columnma
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnten
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property mataikhoanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmataikhoan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property diachiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndiachi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property maduongColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmaduong
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property maphuongColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmaphuong
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property maquanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmaquan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property phanloaiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnphanloai
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property loaikhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnloaikh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ghichuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnghichu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property manhomkhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmanhomkh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property machinhanhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmachinhanh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property dienthoaiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndienthoai
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property masothueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmasothue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tentatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntentat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property matinhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmatinh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tenkhuynhiemchiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntenkhuynhiemchi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property daidien1Column() As Global.System.Data.DataColumn
            Get
                ' Same cached-column pattern as the other column properties of this table.
                Return Me.columndaidien1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Runs before the row is marked Deleted. Typed handlers can still read its current
            ' values and may throw to stop the deletion.
            MyBase.OnRowDeleting(e)
            If (Not (Me.dmkhachhangRowDeletingEvent) Is Nothing) Then
                RaiseEvent dmkhachhangRowDeleting(Me, New dmkhachhangRowChangeEvent(CType(e.Row,dmkhachhangRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovedmkhachhangRow(ByVal row As dmkhachhangRow)
            ' Rows.Remove detaches the row without marking it Deleted, so the removal is not
            ' recorded as a change.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            ' Builds the schema type that describes this table in serialized XML; the class
            ' attribute names this method as its schema provider. The type is a sequence of two
            ' wildcard elements with two fixed attributes, and the whole dataset schema is
            ' registered in xs at most once.
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A fresh dataset is constructed only to read its namespace and its schema. It holds
            ' no rows.
            Dim ds As obtetraDataSet = New obtetraDataSet()
            ' First wildcard: zero or more elements from the XML Schema namespace, processed
            ' laxly, so an inline schema may come first. MaxOccurs of Decimal.MaxValue stands for
            ' unbounded.
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' Second wildcard: exactly one element, required by MinOccurs 1, from the diffgram
            ' namespace, which carries the rows together with their change state.
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' The two fixed attributes record this dataset's namespace and the name
            ' dmkhachhangDataTable, so a reader can match the payload to this table type.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "dmkhachhangDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' The dataset schema is built through GetSchemaSerializable. Its target namespace
            ' decides whether xs may already hold it.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' When xs has schemas for that namespace, each one is compared byte for byte with this
            ' one. A full match means the schema is already registered, and the type is returned
            ' without adding a duplicate.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' s1 receives this schema's bytes once. s2 is reused for each candidate and is
                    ' truncated with SetLength(0) before every write, so no bytes are left over
                    ' from an earlier candidate.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' A length difference rules a candidate out before any bytes are read.
                        ' Both positions are rewound only when the lengths agree.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' The loop stops at the first differing byte. If s1's position reaches
                            ' its length, every byte matched. Example: two 400-byte schemas that
                            ' differ at the 120th byte leave s1.Position at 120, not 400, so that
                            ' candidate is rejected.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Equal length plus a full pass means an identical schema already sits
                            ' in xs, so nothing is added.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both streams whether a match returned early, the
                    ' loop ran out, or an exception escaped.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when xs had no schema for the namespace or no candidate matched. The schema
            ' is added and the type returned.
            xs.Add(dsSchema)
            Return type
        End Function
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class chaRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed table reference taken from Me.Table when the row is constructed, so the property
        ''' accessors need no cast on each call.
        ''' </summary>
        Private tablecha As chaDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Rows are built only by chaDataTable.NewRowFromBuilder, so Me.Table is a chaDataTable
            ' here.
            Me.tablecha = CType(Me.Table,chaDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ma() As String
            Get
                ' No DBNull guard, because ma is declared not-null for rows in the table. On a
                ' detached row whose ma was never set, the cast can still throw.
                Return CType(Me(Me.tablecha.maColumn),String)
            End Get
            Set
                ' Writing ma also changes which con and con_copy rows the relations treat as this
                ' row's children, since matching is by ma value.
                Me(Me.tablecha.maColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ten() As String
            Get
                ' A DBNull value makes the cast throw InvalidCastException, which is rethrown as
                ' StrongTypingException naming the column. Check IstenNull first when ten may be
                ' empty.
                Try 
                    Return CType(Me(Me.tablecha.tenColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ten' in table 'cha' is DBNull.", e)
                End Try
            End Get
            Set
                ' Values longer than the column's 500-character MaxLength are rejected by the
                ' column.
                Me(Me.tablecha.tenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ngay() As Date
            Get
                ' Same rethrow for Date. An empty ngay is not turned into a default date, so
                ' callers must test IsngayNull before reading.
                Try 
                    Return CType(Me(Me.tablecha.ngayColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ngay' in table 'cha' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecha.ngayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property gia() As Decimal
            Get
                ' An empty gia is not read as zero; it raises StrongTypingException. Use IsgiaNull
                ' to tell an empty price from 0.
                Try 
                    Return CType(Me(Me.tablecha.giaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'gia' in table 'cha' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecha.giaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id() As Decimal
            Get
                ' No guard, because id is not-null and auto-incremented. The column is read-only,
                ' so the setter fails for a row already in the table.
                Return CType(Me(Me.tablecha.idColumn),Decimal)
            End Get
            Set
                Me(Me.tablecha.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IstenNull() As Boolean
            ' Checks the row's current value. Call it before the ten getter to avoid the
            ' StrongTypingException.
            Return Me.IsNull(Me.tablecha.tenColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SettenNull()
            ' DBNull is the value that IstenNull recognises as empty.
            Me(Me.tablecha.tenColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsngayNull() As Boolean
            ' Guards the ngay getter, which cannot return an empty Date.
            Return Me.IsNull(Me.tablecha.ngayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetngayNull()
            ' Clears ngay by storing DBNull, after which IsngayNull returns True.
            Me(Me.tablecha.ngayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsgiaNull() As Boolean
            ' Distinguishes an empty gia from a stored 0 before the getter is called.
            Return Me.IsNull(Me.tablecha.giaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetgiaNull()
            ' Stores DBNull in gia. Reading gia afterwards throws until a value is set again.
            Me(Me.tablecha.giaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function GetconRows() As conRow()
            ' If FK_con_cha is not among the table's child relations, a zero-length array is
            ' returned; an upper bound of -1 means no elements. Callers can then loop over the
            ' result without a Nothing check.
            If (Me.Table.ChildRelations("FK_con_cha") Is Nothing) Then
                Return New conRow(-1) {}
            Else
                ' Otherwise returns the con rows whose ma equals this row's ma. Example: a cha row
                ' with ma "A1" and three con rows with ma "A1" yields an array of length 3. The
                ' cast to conRow() works because conDataTable reports conRow as its row type.
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_con_cha")),conRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Getcon_copyRows() As con_copyRow()
            ' Same empty-array fallback when the con_copy relation is not registered on this
            ' table.
            If (Me.Table.ChildRelations("FK__con_copy__ma__2858E14B") Is Nothing) Then
                Return New con_copyRow(-1) {}
            Else
                ' Returns the con_copy rows whose ma equals this row's ma. The cast holds because
                ' con_copyDataTable reports con_copyRow as its row type.
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK__con_copy__ma__2858E14B")),con_copyRow())
            End If
        End Function
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class conRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed table reference cached when the row is constructed.
        ''' </summary>
        Private tablecon As conDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Only conDataTable.NewRowFromBuilder creates these rows, so Me.Table is a
            ' conDataTable here.
            Me.tablecon = CType(Me.Table,conDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ma() As String
            Get
                ' No DBNull guard, because ma is declared not-null. This value is what links the
                ' row to its cha parent.
                Return CType(Me(Me.tablecon.maColumn),String)
            End Get
            Set
                ' Changing ma moves the row to whichever cha row has the new value, or leaves it
                ' without a parent if none does.
                Me(Me.tablecon.maColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ten() As String
            Get
                Try 
                    ' DBNull makes the cast throw, and the exception is rethrown as
                    ' StrongTypingException for ten. Check IstenNull first.
                    Return CType(Me(Me.tablecon.tenColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ten' in table 'con' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecon.tenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ngay() As Date
            Get
                Try 
                    ' An empty ngay raises StrongTypingException rather than returning a default
                    ' Date.
                    Return CType(Me(Me.tablecon.ngayColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ngay' in table 'con' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecon.ngayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property gia() As Decimal
            Get
                Try 
                    ' An empty gia raises StrongTypingException. IsgiaNull tells it apart from a
                    ' stored 0.
                    Return CType(Me(Me.tablecon.giaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'gia' in table 'con' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecon.giaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id() As Decimal
            Get
                ' Never DBNull for a stored row, since the auto-increment fills it. The setter
                ' targets a read-only column.
                Return CType(Me(Me.tablecon.idColumn),Decimal)
            End Get
            Set
                Me(Me.tablecon.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property chaRow() As chaRow
            Get
                ' Finds the cha row whose ma equals this row's ma. Because the relation has no
                ' constraint, it returns Nothing when no such cha row exists.
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_con_cha")),chaRow)
            End Get
            Set
                ' Setting a parent copies that parent's ma into this row's ma. Passing Nothing
                ' would set ma to DBNull, which the not-null rule on ma rejects.
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_con_cha"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IstenNull() As Boolean
            ' Checks the current ten value before the throwing getter is used.
            Return Me.IsNull(Me.tablecon.tenColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SettenNull()
            ' Stores DBNull in ten, so IstenNull then returns True.
            Me(Me.tablecon.tenColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsngayNull() As Boolean
            ' Guards the ngay getter.
            Return Me.IsNull(Me.tablecon.ngayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetngayNull()
            ' Clears ngay by storing DBNull.
            Me(Me.tablecon.ngayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsgiaNull() As Boolean
            ' Separates an empty gia from 0.
            Return Me.IsNull(Me.tablecon.giaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetgiaNull()
            ' Clears gia. The getter throws until it is set again.
            Me(Me.tablecon.giaColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class con_copyRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed table reference cached when the row is constructed.
        ''' </summary>
        Private tablecon_copy As con_copyDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Rows come only from con_copyDataTable.NewRowFromBuilder, so this cast holds.
            Me.tablecon_copy = CType(Me.Table,con_copyDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ma() As String
            Get
                ' No DBNull guard, because ma is not-null. It is the key matched against cha.ma.
                Return CType(Me(Me.tablecon_copy.maColumn),String)
            End Get
            Set
                ' A new value re-links the row to a different cha row, or to none.
                Me(Me.tablecon_copy.maColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ten() As String
            Get
                Try 
                    ' DBNull is rethrown as StrongTypingException for ten in con_copy. Check
                    ' IstenNull first.
                    Return CType(Me(Me.tablecon_copy.tenColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ten' in table 'con_copy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecon_copy.tenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ngay() As Date
            Get
                Try 
                    ' An empty ngay raises StrongTypingException. Test IsngayNull before reading.
                    Return CType(Me(Me.tablecon_copy.ngayColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ngay' in table 'con_copy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecon_copy.ngayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id() As Decimal
            Get
                ' Filled by this table's own negative auto-increment. The column is read-only once
                ' the row is in the table.
                Return CType(Me(Me.tablecon_copy.idColumn),Decimal)
            End Get
            Set
                Me(Me.tablecon_copy.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property gia_1() As Decimal
            Get
                Try 
                    ' The price property of this table is gia_1, not gia. An empty value raises
                    ' StrongTypingException instead of returning 0.
                    Return CType(Me(Me.tablecon_copy.gia_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'gia_1' in table 'con_copy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecon_copy.gia_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property chaRow() As chaRow
            Get
                ' Looks up the cha parent through the con_copy relation by ma. It returns Nothing
                ' when no cha row matches.
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK__con_copy__ma__2858E14B")),chaRow)
            End Get
            Set
                ' Copies the parent's ma into this row. Nothing would set ma to DBNull, which the
                ' not-null rule rejects.
                Me.SetParentRow(value, Me.Table.ParentRelations("FK__con_copy__ma__2858E14B"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IstenNull() As Boolean
            ' Guards the ten getter.
            Return Me.IsNull(Me.tablecon_copy.tenColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SettenNull()
            ' Stores DBNull in ten.
            Me(Me.tablecon_copy.tenColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsngayNull() As Boolean
            ' Guards the ngay getter.
            Return Me.IsNull(Me.tablecon_copy.ngayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetngayNull()
            ' Clears ngay.
            Me(Me.tablecon_copy.ngayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isgia_1Null() As Boolean
            ' Tells an empty gia_1 from 0 before the getter throws.
            Return Me.IsNull(Me.tablecon_copy.gia_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setgia_1Null()
            ' Clears gia_1 by storing DBNull.
            Me(Me.tablecon_copy.gia_1Column) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    Partial Public Class dmkhachhangRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property fax() As String
            Get
                Try 
                    ' Reads through the table's fax column field. DBNull becomes
                    ' StrongTypingException, so test IsfaxNull first.
                    Return CType(Me(Me.tabledmkhachhang.faxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fax' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.faxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property macu() As String
            Get
                Try 
                    ' Same rethrow for macu. Use IsmacuNull before reading when the value may be
                    ' empty.
                    Return CType(Me(Me.tabledmkhachhang.macuColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'macu' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.macuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property banggia() As String
            Get
                Try 
                    ' banggia is read as String. An empty value throws rather than returning an
                    ' empty string.
                    Return CType(Me(Me.tabledmkhachhang.banggiaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'banggia' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.banggiaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property chietkhau() As Decimal
            Get
                Try 
                    ' chietkhau is Decimal, and an empty value is not turned into 0. Check
                    ' IschietkhauNull first.
                    Return CType(Me(Me.tabledmkhachhang.chietkhauColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'chietkhau' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.chietkhauColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property giamgia() As Decimal
            Get
                Try 
                    ' giamgia follows the same rule as chietkhau: a missing value throws instead
                    ' of reading as 0.
                    Return CType(Me(Me.tabledmkhachhang.giamgiaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'giamgia' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.giamgiaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property diachigiaohang() As String
            Get
                Try 
                    ' An empty diachigiaohang raises StrongTypingException, as for the other
                    ' string columns.
                    Return CType(Me(Me.tabledmkhachhang.diachigiaohangColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'diachigiaohang' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.diachigiaohangColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property loaivitri() As String
            Get
                Try 
                    ' Guard with IsloaivitriNull before reading.
                    Return CType(Me(Me.tabledmkhachhang.loaivitriColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'loaivitri' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.loaivitriColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property loaietc() As String
            Get
                Try 
                    ' Guard with IsloaietcNull before reading.
                    Return CType(Me(Me.tabledmkhachhang.loaietcColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'loaietc' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.loaietcColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property chinhanh() As String
            Get
                Try 
                    ' Guard with IschinhanhNull before reading.
                    Return CType(Me(Me.tabledmkhachhang.chinhanhColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'chinhanh' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.chinhanhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tinhtrang() As String
            Get
                Try 
                    ' Guard with IstinhtrangNull before reading.
                    Return CType(Me(Me.tabledmkhachhang.tinhtrangColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tinhtrang' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.tinhtrangColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id() As Decimal
            Get
                ' No DBNull guard on id, unlike the optional columns.
                Return CType(Me(Me.tabledmkhachhang.idColumn),Decimal)
            End Get
            Set
                Me(Me.tabledmkhachhang.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsmataikhoanNull() As Boolean
            ' The Is...Null methods check the current value of one column. They are the way to
            ' test a column before its throwing getter is called.
            Return Me.IsNull(Me.tabledmkhachhang.mataikhoanColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetmataikhoanNull()
            ' The Set...Null methods store DBNull, which the matching Is...Null method then
            ' reports as True.
            Me(Me.tabledmkhachhang.mataikhoanColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsdiachiNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.diachiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetdiachiNull()
            Me(Me.tabledmkhachhang.diachiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsmaduongNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.maduongColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetmaduongNull()
            Me(Me.tabledmkhachhang.maduongColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsmaphuongNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.maphuongColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetmaphuongNull()
            Me(Me.tabledmkhachhang.maphuongColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsmaquanNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.maquanColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetmaquanNull()
            Me(Me.tabledmkhachhang.maquanColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsphanloaiNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.phanloaiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetphanloaiNull()
            Me(Me.tabledmkhachhang.phanloaiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsloaikhNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.loaikhColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetloaikhNull()
            Me(Me.tabledmkhachhang.loaikhColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsghichuNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.ghichuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetghichuNull()
            Me(Me.tabledmkhachhang.ghichuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsmanhomkhNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.manhomkhColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetmanhomkhNull()
            Me(Me.tabledmkhachhang.manhomkhColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsmachinhanhNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.machinhanhColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetmachinhanhNull()
            Me(Me.tabledmkhachhang.machinhanhColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsdienthoaiNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.dienthoaiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetdienthoaiNull()
            Me(Me.tabledmkhachhang.dienthoaiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsmasothueNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.masothueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetmasothueNull()
            Me(Me.tabledmkhachhang.masothueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IstentatNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.tentatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SettentatNull()
            Me(Me.tabledmkhachhang.tentatColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsmatinhNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.matinhColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetmatinhNull()
            Me(Me.tabledmkhachhang.matinhColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IstenkhuynhiemchiNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.tenkhuynhiemchiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SettenkhuynhiemchiNull()
            Me(Me.tabledmkhachhang.tenkhuynhiemchiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isdaidien1Null() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.daidien1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setdaidien1Null()
            Me(Me.tabledmkhachhang.daidien1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischucvu1Null() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.chucvu1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchucvu1Null()
            Me(Me.tabledmkhachhang.chucvu1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isdienthoai1Null() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.dienthoai1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setdienthoai1Null()
            Me(Me.tabledmkhachhang.dienthoai1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isdaidien2Null() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.daidien2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setdaidien2Null()
            Me(Me.tabledmkhachhang.daidien2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischucvu2Null() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.chucvu2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchucvu2Null()
            Me(Me.tabledmkhachhang.chucvu2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isdienthoai2Null() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.dienthoai2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setdienthoai2Null()
            Me(Me.tabledmkhachhang.dienthoai2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsmaquocgiaNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.maquocgiaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetmaquocgiaNull()
            Me(Me.tabledmkhachhang.maquocgiaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsmakhuvucNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.makhuvucColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetmakhuvucNull()
            Me(Me.tabledmkhachhang.makhuvucColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsmakhcaptrenNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.makhcaptrenColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetmakhcaptrenNull()
            Me(Me.tabledmkhachhang.makhcaptrenColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IshanmuctindungNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.hanmuctindungColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SethanmuctindungNull()
            Me(Me.tabledmkhachhang.hanmuctindungColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IshanthanhtoanNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.hanthanhtoanColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SethanthanhtoanNull()
            Me(Me.tabledmkhachhang.hanthanhtoanColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsloaihinhkdNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.loaihinhkdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetloaihinhkdNull()
            Me(Me.tabledmkhachhang.loaihinhkdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsngayphatsinhgdNull() As Boolean
            ' Guards the date column ngayphatsinhgd, whose typed getter cannot return an empty
            ' date.
            Return Me.IsNull(Me.tabledmkhachhang.ngayphatsinhgdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetngayphatsinhgdNull()
            Me(Me.tabledmkhachhang.ngayphatsinhgdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsngaythanhlapNull() As Boolean
            ' Guards ngaythanhlap for the same reason.
            Return Me.IsNull(Me.tabledmkhachhang.ngaythanhlapColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetngaythanhlapNull()
            Me(Me.tabledmkhachhang.ngaythanhlapColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsnganhnghekdNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.nganhnghekdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetnganhnghekdNull()
            Me(Me.tabledmkhachhang.nganhnghekdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsfaxNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.faxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetfaxNull()
            Me(Me.tabledmkhachhang.faxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsmacuNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.macuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetmacuNull()
            Me(Me.tabledmkhachhang.macuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsbanggiaNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.banggiaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetbanggiaNull()
            Me(Me.tabledmkhachhang.banggiaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IschietkhauNull() As Boolean
            ' Lets callers tell an empty chietkhau from a stored 0 before reading it.
            Return Me.IsNull(Me.tabledmkhachhang.chietkhauColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetchietkhauNull()
            Me(Me.tabledmkhachhang.chietkhauColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsgiamgiaNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.giamgiaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetgiamgiaNull()
            Me(Me.tabledmkhachhang.giamgiaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsdiachigiaohangNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.diachigiaohangColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetdiachigiaohangNull()
            Me(Me.tabledmkhachhang.diachigiaohangColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsloaivitriNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.loaivitriColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetloaivitriNull()
            Me(Me.tabledmkhachhang.loaivitriColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsloaietcNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.loaietcColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetloaietcNull()
            Me(Me.tabledmkhachhang.loaietcColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IschinhanhNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.chinhanhColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetchinhanhNull()
            Me(Me.tabledmkhachhang.chinhanhColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IstinhtrangNull() As Boolean
            Return Me.IsNull(Me.tabledmkhachhang.tinhtrangColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SettinhtrangNull()
            Me(Me.tabledmkhachhang.tinhtrangColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class chaRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The row and action are captured at construction and exposed only through read-only
        ''' properties, so every handler sees the same values.
        ''' </summary>
        Private eventRow As chaRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As chaRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            ' Holds the row exactly as the table passed it. For delete events that row may already
            ' be marked Deleted.
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As chaRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                ' Reports the DataRowAction given by the base table, such as Add, Change, Delete,
                ' Commit or Rollback, so one handler can tell the cases apart.
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class conRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Holds the con row for the event, already cast by the table's override.
        ''' </summary>
        Private eventRow As conRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As conRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            ' Stores the row and action unchanged. The class adds no logic of its own.
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As conRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                ' The same DataRowAction the base DataTable reported for the con row.
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class con_copyRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Holds the con_copy row for its events.
        ''' </summary>
        Private eventRow As con_copyRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As con_copyRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            ' Stores the row and action as given by the con_copy overrides.
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As con_copyRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                ' The action reported by the base table for the con_copy row.
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class dmkhachhangRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Holds the dmkhachhang row passed from that table's event overrides.
        ''' </summary>
        Private eventRow As dmkhachhangRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As dmkhachhangRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            ' Stores the row and action. For a deleting event the row still has its current
            ' values.
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As dmkhachhangRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                ' The action reported by the base table for the dmkhachhang row.
                Return Me.eventAction
            End Get
        End Property
    End Class
    
End Class
End Namespace
