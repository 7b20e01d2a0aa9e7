' Typed DataSet code for two tables. For the con_copy table, it relays row-deletion notifications
' as typed events, removes rows, and builds an XML schema type while registering the dataset's
' schema into a schema set at most once per identical copy. For the dmkhachhang table, it supplies
' a row type whose properties read and write cells through column objects held by the owning
' table. Those getters turn a failed cast into StrongTypingException; a DBNull cell is what fails
' the cast. The row caches its table in the constructor, and every property depends on that cached
' reference, so rows must come from the table's row builder.
Option Strict Off
Option Explicit On

Namespace DaldaRel
Partial Public Class obtetraDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class con_copyDataTable
        Inherits Global.System.Data.TypedTableBase(Of con_copyRow)
        
        ''' <summary>
        ''' Raises the typed con_copyRowDeleted event after a row has been deleted. The base call
        ''' comes first so the untyped RowDeleted handlers of DataTable fire before the typed ones,
        ''' which keeps the order that listeners of either kind see the same.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            ' con_copyRowDeletedEvent is the hidden delegate field Visual Basic generates behind
            ' the event; it is Nothing when no handler is attached, so the typed argument object
            ' is only built when someone listens.
            If (Not (Me.con_copyRowDeletedEvent) Is Nothing) Then
                ' The cast relies on every row of this table being a con_copyRow, which the
                ' TypedTableBase(Of con_copyRow) base is set up for; a row of another type would
                ' throw InvalidCastException here, after the base event has already fired.
                RaiseEvent con_copyRowDeleted(Me, New con_copyRowChangeEvent(CType(e.Row,con_copyRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Same relay as OnRowDeleted, but for the notice raised before deletion, so typed handlers
        ''' still see the row in its pre-delete state and in the table's row collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            ' Skips building the typed argument when nothing is subscribed, exactly as in
            ' OnRowDeleted.
            If (Not (Me.con_copyRowDeletingEvent) Is Nothing) Then
                RaiseEvent con_copyRowDeleting(Me, New con_copyRowChangeEvent(CType(e.Row,con_copyRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the row from the table's collection outright. Unlike DataRow.Delete, this leaves
        ''' no row in the Deleted state behind, so a later adapter update has nothing to send to the
        ''' database for it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Removecon_copyRow(ByVal row As con_copyRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Returns a complex type describing this table for XML schema export, and makes sure the
        ''' dataset's own schema is present in xs. The type's content is a lax wildcard of XML
        ''' Schema elements followed by one diffgram element, plus two fixed attributes that name
        ''' the dataset namespace and the table type. The same type object is returned whether the
        ''' schema was added or already present; only the side effect on xs differs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A fresh dataset instance is created only to read its Namespace and its serializable
            ' schema; it is not otherwise used or returned.
            Dim ds As obtetraDataSet = New obtetraDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' MinOccurs 0 lets the inline schema part be absent entirely.
            any1.MinOccurs = New Decimal(0)
            ' In the System.Xml.Schema object model, Decimal.MaxValue for MaxOccurs is how
            ' "unbounded" is expressed, so any number of schema elements may appear.
            any1.MaxOccurs = Decimal.MaxValue
            ' Lax processing validates wildcard content only where a matching schema is known and
            ' otherwise accepts it, so unknown inline schema elements do not fail validation.
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' The diffgram wildcard is required once; MaxOccurs is left at its default of 1, so
            ' exactly one diffgram element is expected after the optional schema elements.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' FixedValue ties the namespace attribute to the dataset's namespace, so a document
            ' naming another namespace would not match this type.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            ' The table type name is fixed as text, so renaming the class without changing this
            ' string would make the schema describe a name that no longer exists.
            attribute2.FixedValue = "con_copyDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' This schema is both what gets compared against existing entries and what gets added
            ' to xs at the end.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' The byte comparison only runs when xs already holds at least one schema for the same
            ' target namespace; otherwise control goes straight to the Add below.
            If xs.Contains(dsSchema.TargetNamespace) Then
                ' s1 holds the dataset schema, written once; s2 is reused as scratch space for
                ' each candidate schema from the set.
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' Serialized once outside the loop because it does not change between
                    ' candidates.
                    dsSchema.Write(s1)
                    ' Only schemas sharing the target namespace are enumerated; schemas for other
                    ' namespaces in xs are never compared.
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' Truncating s2 before each write is needed because a shorter candidate
                        ' written over a longer previous one would otherwise keep stale trailing
                        ' bytes and a wrong Length.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Length equality is a cheap first filter. For example, if s1 holds 1200
                        ' bytes and a candidate serializes to 1180, it is skipped without reading
                        ' any bytes.
                        If (s1.Length = s2.Length) Then
                            ' Both streams must be rewound because writing left each position at
                            ' its end; without this the loop below would stop immediately and
                            ' report a false match.
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Reads one byte from each stream per step and stops at the first
                            ' mismatch or when s1 is exhausted. Because the lengths are equal, s2
                            ' cannot run out first. On a mismatch at the 38th byte, both reads
                            ' have already advanced, so s1.Position ends at 38, which is below
                            ' Length.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 means every byte matched, so an identical
                            ' schema is already registered and the method returns without adding a
                            ' duplicate.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block runs on the early Return inside the loop as well as on
                    ' exceptions, so both streams are closed on every exit path.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when no schema in xs with this target namespace serialized identically. That
            ' includes the case where a differing schema with the same namespace exists, in which
            ' case this one is added alongside it.
            xs.Add(dsSchema)
            ' The returned type is the same object in both paths; callers cannot tell from it
            ' whether xs was changed.
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class dmkhachhangRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Set once in the constructor and never reassigned; every property reads its column object
        ''' from here rather than looking columns up by name, so a row whose table is not a
        ''' dmkhachhangDataTable cannot be constructed.
        ''' </summary>
        Private tabledmkhachhang As dmkhachhangDataTable
        
        ''' <summary>
        ''' Friend so that only code in this assembly, normally the table's row factory, creates
        ''' rows. A DataRowBuilder is only obtained through the table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' The base constructor attaches the row to its table, which must happen before the
            ' cast on the next line can read Me.Table.
            MyBase.New(rb)
            ' Throws InvalidCastException if the builder belongs to any other table type, so a row
            ' never exists with a mistyped table reference.
            Me.tabledmkhachhang = CType(Me.Table,dmkhachhangDataTable)
        End Sub
        
        ''' <summary>
        ''' Unlike most properties below, ma has no DBNull handling. If the cell holds DBNull, the
        ''' conversion to String throws a plain InvalidCastException rather than a
        ''' StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ma() As String
            Get
                ' With Option Strict Off, CType converts the boxed cell value at run time; a
                ' String cell passes through unchanged.
                Return CType(Me(Me.tabledmkhachhang.maColumn),String)
            End Get
            Set
                Me(Me.tabledmkhachhang.maColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same unwrapped pattern as ma: a DBNull cell surfaces as InvalidCastException from the
        ''' conversion itself.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ten() As String
            Get
                Return CType(Me(Me.tabledmkhachhang.tenColumn),String)
            End Get
            Set
                ' Writes go through the DataRow indexer, so column constraints, type conversion
                ' and change tracking (the row becoming Modified, or staying Added) all happen in
                ' the base class.
                Me(Me.tabledmkhachhang.tenColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' From here on, getters wrap the conversion: a DBNull cell makes CType throw
        ''' InvalidCastException, which is rethrown as StrongTypingException naming the column and
        ''' table, with the original exception kept as the inner exception.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property mataikhoan() As String
            Get
                Try 
                    ' Callers that may meet missing values should test the cell with
                    ' DataRow.IsNull on mataikhoanColumn before reading, rather than relying on
                    ' the exception.
                    Return CType(Me(Me.tabledmkhachhang.mataikhoanColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' The message text hard-codes the column and table names, so renaming the
                    ' column requires editing this string to keep the error accurate.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mataikhoan' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                ' Setters are not wrapped; any failure from the indexer, such as a value the
                ' column type cannot hold, reaches the caller unchanged.
                Me(Me.tabledmkhachhang.mataikhoanColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property diachi() As String
            Get
                Try 
                    ' Same guarded read as mataikhoan, applied to diachiColumn.
                    Return CType(Me(Me.tabledmkhachhang.diachiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'diachi' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.diachiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property maduong() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.maduongColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'maduong' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.maduongColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property maphuong() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.maphuongColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'maphuong' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.maphuongColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property maquan() As String
            Get
                Try 
                    ' Each guarded getter follows the identical shape, so a new nullable String
                    ' column is added by copying one of these blocks and changing only the column
                    ' object and the names in the message.
                    Return CType(Me(Me.tabledmkhachhang.maquanColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'maquan' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.maquanColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property phanloai() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.phanloaiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'phanloai' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.phanloaiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property loaikh() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.loaikhColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'loaikh' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.loaikhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ghichu() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.ghichuColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ghichu' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.ghichuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property manhomkh() As String
            Get
                Try 
                    ' Nothing in the row checks for DBNull beforehand; the conversion failure is
                    ' the only signal that manhomkh is empty in the database sense.
                    Return CType(Me(Me.tabledmkhachhang.manhomkhColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'manhomkh' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.manhomkhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property machinhanh() As String
            Get
                Try 
                    ' A String cell holding an empty string converts normally and returns ""; only
                    ' DBNull reaches the Catch, so "" and a missing value remain distinguishable.
                    Return CType(Me(Me.tabledmkhachhang.machinhanhColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'machinhanh' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.machinhanhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dienthoai() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.dienthoaiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dienthoai' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.dienthoaiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property masothue() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.masothueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'masothue' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.masothueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tentat() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.tentatColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tentat' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.tentatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property matinh() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.matinhColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'matinh' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.matinhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tenkhuynhiemchi() As String
            Get
                Try 
                    ' Same guarded read, for tenkhuynhiemchiColumn.
                    Return CType(Me(Me.tabledmkhachhang.tenkhuynhiemchiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tenkhuynhiemchi' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.tenkhuynhiemchiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property daidien1() As String
            Get
                Try 
                    ' The numbered contact columns (daidien1, chucvu1, dienthoai1 and their 2
                    ' counterparts) are independent cells; setting one does not touch the others.
                    Return CType(Me(Me.tabledmkhachhang.daidien1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'daidien1' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.daidien1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property chucvu1() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.chucvu1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'chucvu1' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.chucvu1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dienthoai1() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.dienthoai1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dienthoai1' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.dienthoai1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property daidien2() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.daidien2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'daidien2' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.daidien2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property chucvu2() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.chucvu2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'chucvu2' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.chucvu2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dienthoai2() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.dienthoai2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dienthoai2' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.dienthoai2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property maquocgia() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.maquocgiaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'maquocgia' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.maquocgiaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property makhuvuc() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.makhuvucColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'makhuvuc' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.makhuvucColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property makhcaptren() As String
            Get
                Try 
                    ' makhcaptren is read and written like any other String column; nothing here
                    ' checks that its value matches another row's ma.
                    Return CType(Me(Me.tabledmkhachhang.makhcaptrenColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'makhcaptren' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.makhcaptrenColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A value-type property cannot return Nothing for a missing cell, so a DBNull
        ''' hanmuctindung can only surface as the StrongTypingException below; test IsNull on
        ''' hanmuctindungColumn first when the value may be absent.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hanmuctindung() As Decimal
            Get
                Try 
                    ' Under Option Strict Off, CType converts a boxed Decimal directly; a boxed
                    ' value of another numeric type would be converted at run time instead of
                    ' failing.
                    Return CType(Me(Me.tabledmkhachhang.hanmuctindungColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hanmuctindung' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                ' The Decimal is boxed on assignment; because the property type is a value type,
                ' this setter cannot be used to store DBNull.
                Me(Me.tabledmkhachhang.hanmuctindungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hanthanhtoan() As Integer
            Get
                Try 
                    ' Same value-type pattern as hanmuctindung, for an Integer cell. For example,
                    ' a stored 30 returns 30, while DBNull raises StrongTypingException.
                    Return CType(Me(Me.tabledmkhachhang.hanthanhtoanColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hanthanhtoan' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.hanthanhtoanColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property loaihinhkd() As String
            Get
                Try 
                    Return CType(Me(Me.tabledmkhachhang.loaihinhkdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'loaihinhkd' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.loaihinhkdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ngayphatsinhgd() As Date
            Get
                Try 
                    ' Dates follow the value-type pattern: an unset ngayphatsinhgd cannot come
                    ' back as a default Date, only as an exception, so callers must test for
                    ' DBNull first.
                    Return CType(Me(Me.tabledmkhachhang.ngayphatsinhgdColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ngayphatsinhgd' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.ngayphatsinhgdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ngaythanhlap() As Date
            Get
                Try 
                    ' Same guarded Date read for ngaythanhlapColumn. Assigning a Date through the
                    ' setter always stores a real value, never DBNull.
                    Return CType(Me(Me.tabledmkhachhang.ngaythanhlapColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ngaythanhlap' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.ngaythanhlapColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property nganhnghekd() As String
            Get
                Try 
                    ' nganhnghekd uses the same guarded String read as the other nullable text
                    ' columns.
                    Return CType(Me(Me.tabledmkhachhang.nganhnghekdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nganhnghekd' in table 'dmkhachhang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledmkhachhang.nganhnghekdColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace
