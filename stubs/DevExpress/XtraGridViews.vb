' Stands in for DevExpress: DevExpress.XtraGrid.Views.Base (BaseView, ColumnView and their event
' args) and DevExpress.XtraGrid.Views.Grid (GridView, options, appearances, ViewInfo, Handler).
' ColumnView holds the data logic: row handles over the rows of the grid's BindingSource that pass the
' auto-filter and find texts, unbound columns, summaries and the sync with the host DataGridView.
Imports System.Xml
Imports DevExpress.Data
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports XGrid = DevExpress.XtraGrid.GridControl

Namespace DevExpress.XtraGrid.Views.Base
    ''' <summary>
    ''' Builds the grid view types over a WinForms DataGridView and a BindingSource. ColumnView
    ''' keeps a list whose position is the row handle and whose value is the BindingSource index of
    ''' a row that passes the auto-filter criteria and the find text. A handle equal to that list's
    ''' count stands for the DataGridView's trailing new-item row. BindingSource events rebuild the
    ''' list and ask SyncNow to redraw the DataGridView's columns, rows and current cell; that
    ''' redraw is posted through BeginInvoke while a list event or a DataGridView handler (counted
    ''' by busy) is running, and the filling flag stops the redraw's own cell changes from coming
    ''' back as edits. User edits go from DgvCellValueChanged through SetRowCellValue to the
    ''' property descriptor or the unbound column's store, and the option classes call
    ''' OptionsChanged on their owner so that columns are rebuilt.
    ''' </summary>
    Public Class CellValueChangedEventArgs
        Inherits EventArgs
        Public Sub New(rowHandle As Integer, column As GridColumn, value As Object)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Value = value
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
    End Class
    Public Delegate Sub CellValueChangedEventHandler(sender As Object, e As CellValueChangedEventArgs)

    ''' <summary>
    ''' Carries no data here, while DevExpress's FocusedRowChangedEventArgs gives
    ''' PrevFocusedRowHandle and FocusedRowHandle.
    ''' </summary>
    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs
    End Class
    Public Delegate Sub FocusedRowChangedEventHandler(sender As Object, e As FocusedRowChangedEventArgs)

    Public Class InvalidRowExceptionEventArgs
        Inherits EventArgs
        ''' <summary>
        ''' Only the exception's message is kept, as ErrorText; DevExpress's
        ''' InvalidRowExceptionEventArgs also exposes the Exception itself and the Row.
        ''' </summary>
        Public Sub New(exception As Exception)
            ErrorText = exception.Message
        End Sub
        Public Property ErrorText As String
        Public Property ExceptionMode As ExceptionMode = ExceptionMode.DisplayError
    End Class
    Public Delegate Sub InvalidRowExceptionEventHandler(sender As Object, e As InvalidRowExceptionEventArgs)

    Public Class CustomColumnDataEventArgs
        Inherits EventArgs
        ''' <summary>
        ''' Row is the bound list item itself, and there is no ListSourceRowIndex, which
        ''' DevExpress's CustomColumnDataEventArgs provides.
        ''' </summary>
        Public Sub New(column As GridColumn, row As Object, value As Object, isGetData As Boolean)
            Me.Column = column
            Me.Row = row
            Me.Value = value
            Me.IsGetData = isGetData
        End Sub
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Row As Object
        Public Property Value As Object
        Public ReadOnly Property IsGetData As Boolean
    End Class
    Public Delegate Sub CustomColumnDataEventHandler(sender As Object, e As CustomColumnDataEventArgs)

    Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize
        Friend fGrid As XGrid
        Friend initCount As Integer

        Public Sub New()
        End Sub

        Public Sub New(grid As XGrid)
            fGrid = grid
        End Sub

        Public Property Name As String = ""

        Public Property GridControl As XGrid
            Get
                Return fGrid
            End Get
            Set(value As XGrid)
                fGrid = value
            End Set
        End Property

        Protected Overridable ReadOnly Property ViewName As String
            Get
                Return "BaseView"
            End Get
        End Property

        Public Event KeyDown As KeyEventHandler
        Public Event MouseDown As MouseEventHandler

        Friend Sub RaiseKeyDown(e As KeyEventArgs)
            RaiseEvent KeyDown(Me, e)
        End Sub

        Friend Sub RaiseMouseDown(e As DXMouseEventArgs)
            RaiseEvent MouseDown(Me, e)
        End Sub

        Public Sub Focus()
            If fGrid IsNot Nothing Then fGrid.Dgv.Focus()
        End Sub

        Friend Overridable Sub Attach(grid As XGrid)
            fGrid = grid
        End Sub

        Friend Overridable Sub DataSourceChanged()
        End Sub

        Friend Overridable Sub EndInitCore()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initCount += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If initCount > 0 Then initCount -= 1
            If initCount = 0 Then EndInitCore()
        End Sub
    End Class

    Public Class ColumnView
        Inherits BaseView

        Private ReadOnly fColumns As GridColumnCollection
        Private bs As BindingSource
        Private props As PropertyDescriptorCollection
        Private ReadOnly rowsMap As New List(Of Integer)
        Private focusedHandle As Integer = XGrid.InvalidRowHandle
        Private focusedCol As GridColumn
        Private ReadOnly selected As New HashSet(Of Object)
        Private ReadOnly filterTexts As New Dictionary(Of GridColumn, String)
        Private ReadOnly filterCriteria As New Dictionary(Of GridColumn, CriteriaOperator)
        Friend findText As String = ""
        Private adding, syncingPosition, syncQueued, deferSync, posting As Boolean
        Private pendingColumns, pendingRows As Boolean
        Private busy As Integer
        Friend filling As Boolean
        Private editorBox As Control

        Public Sub New()
            fColumns = New GridColumnCollection(Me)
            InitOptions()
        End Sub

        Public Sub New(grid As XGrid)
            MyBase.New(grid)
            fColumns = New GridColumnCollection(Me)
            InitOptions()
        End Sub

        Private Sub InitOptions()
            OptionsBehavior.Owner = Me
            OptionsView.Owner = Me
            OptionsFind.Owner = Me
        End Sub

        Public ReadOnly Property Columns As GridColumnCollection
            Get
                Return fColumns
            End Get
        End Property
        Public ReadOnly Property OptionsBehavior As New ColumnViewOptionsBehavior
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public ReadOnly Property OptionsNavigation As New GridOptionsNavigation
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization
        Public ReadOnly Property OptionsFind As New ColumnViewOptionsFind
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection
        Public ReadOnly Property OptionsLayout As New OptionsLayoutGrid

        Public Event CellValueChanged As CellValueChangedEventHandler
        Public Event CellValueChanging As CellValueChangedEventHandler
        Public Event FocusedRowChanged As FocusedRowChangedEventHandler
        Public Event InvalidRowException As InvalidRowExceptionEventHandler
        Public Event InvalidValueException As InvalidValueExceptionEventHandler
        Public Event ShownEditor As EventHandler
        Public Event ValidatingEditor As BaseContainerValidateEditorEventHandler
        Public Event CustomUnboundColumnData As CustomColumnDataEventHandler

        Friend ReadOnly Property Initializing As Boolean
            Get
                Return initCount > 0 OrElse (fGrid IsNot Nothing AndAlso fGrid.initCount > 0)
            End Get
        End Property

        Private ReadOnly Property IsShown As Boolean
            Get
                Return fGrid IsNot Nothing AndAlso fGrid.MainView Is Me
            End Get
        End Property

        Friend ReadOnly Property NewItemRowShown As Boolean
            Get
                Return OptionsBehavior.Editable AndAlso OptionsView.NewItemRowPosition <> NewItemRowPosition.None AndAlso bs IsNot Nothing
            End Get
        End Property

#Region "Data source and rows"
        Friend Overrides Sub Attach(grid As XGrid)
            MyBase.Attach(grid)
            pendingColumns = True
            DataSourceChanged()
        End Sub

        Friend Overrides Sub DataSourceChanged()
            Dim nbs = If(IsShown, fGrid.DataBindingSource, Nothing)
            If nbs IsNot bs Then
                If bs IsNot Nothing Then
                    RemoveHandler bs.ListChanged, AddressOf OnListChanged
                    RemoveHandler bs.PositionChanged, AddressOf OnPositionChanged
                End If
                bs = nbs
                If bs IsNot Nothing Then
                    AddHandler bs.ListChanged, AddressOf OnListChanged
                    AddHandler bs.PositionChanged, AddressOf OnPositionChanged
                End If
            End If
            pendingColumns = True
            RefreshData()
        End Sub

        Friend Overrides Sub EndInitCore()
            NormalizeVisibleIndexes()
            pendingColumns = True
            RefreshData()
        End Sub

        Friend Function FieldType(fieldName As String) As Type
            If props Is Nothing Then Return Nothing
            Dim p = props.Find(fieldName, True)
            If p Is Nothing Then Return Nothing
            Return If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType)
        End Function

        ''' <summary>Data changes update the row handles at once; the DataGridView follows on the next message.</summary>
        Private Sub OnListChanged(sender As Object, e As ListChangedEventArgs)
            If adding Then
                RebuildMap()
                Return
            End If
            deferSync = True
            Try
                Select Case e.ListChangedType
                    Case ListChangedType.ItemChanged
                        RequestSync(True)
                    Case ListChangedType.PropertyDescriptorAdded, ListChangedType.PropertyDescriptorChanged, ListChangedType.PropertyDescriptorDeleted
                        pendingColumns = True
                        RefreshData()
                    Case Else
                        RefreshData()
                End Select
            Finally
                deferSync = False
            End Try
        End Sub

        Private Sub OnPositionChanged(sender As Object, e As EventArgs)
            If syncingPosition OrElse adding Then Return
            Dim h = rowsMap.IndexOf(bs.Position)
            If h >= 0 AndAlso h <> focusedHandle Then SetFocusedHandle(h, False)
        End Sub

        ''' <summary>Re-reads the rows from the data source and applies the filters.</summary>
        Friend Sub RefreshData()
            Dim nprops = If(bs Is Nothing, Nothing, bs.GetItemProperties(Nothing))
            If nprops IsNot Nothing AndAlso (props Is Nothing OrElse nprops.Count <> props.Count) Then pendingColumns = True
            props = nprops
            RebuildMap()
            Dim h = XGrid.InvalidRowHandle
            If bs IsNot Nothing AndAlso rowsMap.Count > 0 Then
                h = rowsMap.IndexOf(bs.Position)
                If h < 0 Then h = 0
            End If
            If focusedHandle = XGrid.NewItemRowHandle AndAlso NewItemRowShown Then h = focusedHandle
            SetFocusedHandle(h, h >= 0 AndAlso rowsMap(h) <> bs.Position)
            RequestSync(True)
        End Sub

        Private Sub RebuildMap()
            rowsMap.Clear()
            If bs Is Nothing Then Return
            For i = 0 To bs.Count - 1
                Dim item = bs(i)
                Dim drv = TryCast(item, DataRowView)
                If (drv IsNot Nothing AndAlso drv.IsNew) OrElse RowFits(item, i) Then rowsMap.Add(i)
            Next
        End Sub

        Private Function RowFits(item As Object, listIndex As Integer) As Boolean
            Dim getter As Func(Of String, Object) = Function(name) ValueByName(item, listIndex, name)
            For Each crit In filterCriteria.Values
                If crit IsNot Nothing AndAlso Not crit.Fit(getter) Then Return False
            Next
            If findText <> "" Then
                For Each col In VisibleList()
                    Dim v = GetItemValue(item, listIndex, col)
                    If v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso
                       v.ToString().IndexOf(findText, StringComparison.CurrentCultureIgnoreCase) >= 0 Then Return True
                Next
                Return False
            End If
            Return True
        End Function

        Private Function RowKey(item As Object) As Object
            Dim drv = TryCast(item, DataRowView)
            Return If(drv IsNot Nothing, drv.Row, item)
        End Function

        Private Function ValueByName(item As Object, listIndex As Integer, name As String) As Object
            Dim col = fColumns.ColumnByFieldName(name)
            If col IsNot Nothing AndAlso col.IsUnbound Then Return GetItemValue(item, listIndex, col)
            Dim p = If(props Is Nothing, Nothing, props.Find(name, True))
            Return If(p Is Nothing, Nothing, p.GetValue(item))
        End Function

        Private Function GetItemValue(item As Object, listIndex As Integer, col As GridColumn) As Object
            If col.IsUnbound Then
                If col.UnboundExpression <> "" Then
                    Dim v = UnboundExpressionEvaluator.Evaluate(col.UnboundExpression, Function(n) ValueByName(item, listIndex, n))
                    If v Is Nothing Then Return Nothing
                    If TypeOf v Is Decimal AndAlso col.ColumnType IsNot GetType(Decimal) AndAlso col.ColumnType IsNot GetType(Object) Then
                        Return Convert.ChangeType(v, col.ColumnType)
                    End If
                    Return v
                End If
                ' Unlike DevExpress, which keeps no unbound data and leaves storing it to the
                ' CustomUnboundColumnData handler, this view stores values set through
                ' SetRowCellValue in the column's UnboundValues, keyed by DataRow or item. It
                ' hands the stored value to the handler as the starting Value, so an unbound
                ' column keeps its values even when no handler is attached.
                Dim stored As Object = Nothing
                col.UnboundValues.TryGetValue(RowKey(item), stored)
                Dim e As New CustomColumnDataEventArgs(col, item, stored, True)
                RaiseEvent CustomUnboundColumnData(Me, e)
                Return e.Value
            End If
            Return ValueByName(item, listIndex, col.FieldName)
        End Function

        Private Function ItemOf(rowHandle As Integer) As Object
            If bs Is Nothing OrElse rowHandle < 0 OrElse rowHandle >= rowsMap.Count Then Return Nothing
            Return bs(rowsMap(rowHandle))
        End Function
#End Region

#Region "Row and cell API"
        Public ReadOnly Property RowCount As Integer
            Get
                Return rowsMap.Count
            End Get
        End Property

        ''' <summary>
        ''' Same as RowCount because no group rows exist; in DevExpress, RowCount also counts group
        ''' rows and DataRowCount counts only data rows.
        ''' </summary>
        Public ReadOnly Property DataRowCount As Integer
            Get
                Return rowsMap.Count
            End Get
        End Property

        Public Function GetVisibleRowHandle(rowVisibleIndex As Integer) As Integer
            Return If(rowVisibleIndex >= 0 AndAlso rowVisibleIndex < rowsMap.Count, rowVisibleIndex, XGrid.InvalidRowHandle)
        End Function

        ''' <summary>The handle of the row that shows the data source's row at listSourceIndex.</summary>
        Public Function GetRowHandle(listSourceIndex As Integer) As Integer
            Dim h = rowsMap.IndexOf(listSourceIndex)
            Return If(h >= 0, h, XGrid.InvalidRowHandle)
        End Function

        Public Function GetDataRow(rowHandle As Integer) As DataRow
            Dim item = ItemOf(rowHandle)
            If TypeOf item Is DataRowView Then Return DirectCast(item, DataRowView).Row
            Return TryCast(item, DataRow)
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, column As GridColumn) As Object
            Dim item = ItemOf(rowHandle)
            If item Is Nothing OrElse column Is Nothing Then Return Nothing
            Return GetItemValue(item, rowsMap(rowHandle), column)
        End Function

        ''' <summary>The cell's value as the column's editor displays it.</summary>
        Public Function GetRowCellDisplayText(rowHandle As Integer, column As GridColumn) As String
            Return column.RealColumnEdit.GetDisplayText(GetRowCellValue(rowHandle, column))
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, fieldName As String) As Object
            Dim col = fColumns.ColumnByFieldName(fieldName)
            If col IsNot Nothing Then Return GetRowCellValue(rowHandle, col)
            Dim item = ItemOf(rowHandle)
            If item Is Nothing Then Return Nothing
            Return ValueByName(item, rowsMap(rowHandle), fieldName)
        End Function

        Public Function GetFocusedRowCellValue(fieldName As String) As Object
            Return GetRowCellValue(focusedHandle, fieldName)
        End Function

        Public Sub SetRowCellValue(rowHandle As Integer, column As GridColumn, value As Object)
            SetValueCore(rowHandle, column, Nothing, value)
        End Sub

        Public Sub SetRowCellValue(rowHandle As Integer, fieldName As String, value As Object)
            SetValueCore(rowHandle, fColumns.ColumnByFieldName(fieldName), fieldName, value)
        End Sub

        Public Sub SetFocusedRowCellValue(column As GridColumn, value As Object)
            SetRowCellValue(focusedHandle, column, value)
        End Sub

        ''' <summary>Writes a cell and raises CellValueChanged (column may be Nothing for a field with no column).</summary>
        Private Sub SetValueCore(rowHandle As Integer, column As GridColumn, fieldName As String, value As Object)
            Dim item = ItemOf(rowHandle)
            If item Is Nothing Then Return
            If column IsNot Nothing AndAlso column.IsUnbound Then
                If column.UnboundExpression <> "" Then Return
                column.UnboundValues(RowKey(item)) = value
                RaiseEvent CustomUnboundColumnData(Me, New CustomColumnDataEventArgs(column, item, value, False))
            Else
                Dim p = If(props Is Nothing, Nothing, props.Find(If(column IsNot Nothing, column.FieldName, fieldName), True))
                If p Is Nothing Then Return
                p.SetValue(item, ConvertValue(value, p.PropertyType, TypeOf item Is DataRowView))
            End If
            RequestSync(True)
            If column IsNot Nothing Then RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(rowHandle, column, value))
        End Sub

        Private Shared Function ConvertValue(value As Object, t As Type, dbNullForEmpty As Boolean) As Object
            t = If(Nullable.GetUnderlyingType(t), t)
            If value Is Nothing OrElse IsDBNull(value) OrElse (TypeOf value Is String AndAlso CStr(value) = "" AndAlso t IsNot GetType(String)) Then
                Return If(dbNullForEmpty, CObj(DBNull.Value), Nothing)
            End If
            If t Is GetType(Object) OrElse t.IsInstanceOfType(value) Then Return value
            Return Convert.ChangeType(value, t, Globalization.CultureInfo.CurrentCulture)
        End Function

        Public Property FocusedRowHandle As Integer
            Get
                Return focusedHandle
            End Get
            Set(value As Integer)
                If value >= rowsMap.Count Then value = rowsMap.Count - 1
                If value = XGrid.NewItemRowHandle AndAlso Not NewItemRowShown Then Return
                ' Negative handles other than the new-item row are ignored, as there are no group
                ' rows here to take them; DevExpress uses negative handles for group rows.
                If value < 0 AndAlso value <> XGrid.NewItemRowHandle Then Return
                SetFocusedHandle(value, True)
            End Set
        End Property

        Private Sub SetFocusedHandle(h As Integer, moveSource As Boolean)
            Dim old = focusedHandle
            focusedHandle = h
            If moveSource AndAlso h >= 0 AndAlso bs IsNot Nothing AndAlso bs.Position <> rowsMap(h) Then
                syncingPosition = True
                Try
                    bs.Position = rowsMap(h)
                Catch ex As Exception
                    RaiseInvalidRow(ex)
                Finally
                    syncingPosition = False
                End Try
            End If
            RequestSync(False)
            If old <> h Then RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs())
        End Sub

        Private Sub RaiseInvalidRow(ex As Exception)
            Dim e As New InvalidRowExceptionEventArgs(ex)
            RaiseEvent InvalidRowException(Me, e)
            If e.ExceptionMode = ExceptionMode.DisplayError Then
                MessageBox.Show(e.ErrorText, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf e.ExceptionMode <> ExceptionMode.NoAction Then
                Throw ex
            End If
        End Sub

        Public Property FocusedColumn As GridColumn
            Get
                Return focusedCol
            End Get
            Set(value As GridColumn)
                focusedCol = value
                RequestSync(False)
            End Set
        End Property

        Public ReadOnly Property FocusedValue As Object
            Get
                Return GetRowCellValue(focusedHandle, focusedCol)
            End Get
        End Property

        Public ReadOnly Property VisibleColumns As GridColumnReadOnlyCollection
            Get
                Return New GridColumnReadOnlyCollection(Me, VisibleList())
            End Get
        End Property

        ''' <summary>
        ''' Always empty because grouping is not implemented; in DevExpress this lists the columns
        ''' grouped by GroupIndex.
        ''' </summary>
        Public ReadOnly Property GroupedColumns As GridColumnReadOnlyCollection
            Get
                Return New GridColumnReadOnlyCollection(Me, New List(Of GridColumn))
            End Get
        End Property

        Public Sub MoveLast()
            If rowsMap.Count > 0 Then FocusedRowHandle = rowsMap.Count - 1
        End Sub

        ''' <summary>Adds a row through the BindingSource, focuses it and raises InitNewRow.</summary>
        Public Sub AddNewRow()
            If bs Is Nothing Then Return
            If IsShown AndAlso fGrid.Dgv.IsCurrentCellInEditMode AndAlso busy = 0 Then fGrid.Dgv.EndEdit()
            Dim li As Integer
            adding = True
            Try
                li = bs.IndexOf(bs.AddNew())
                ' Mono's BindingSource.AddNew leaves Position where it was; .NET moves it to the new item.
                If li >= 0 AndAlso bs.Position <> li Then bs.Position = li
            Finally
                adding = False
            End Try
            Dim h = rowsMap.IndexOf(li)
            If h < 0 Then
                rowsMap.Add(li)
                h = rowsMap.Count - 1
            End If
            SetFocusedHandle(h, False)
            RequestSync(True)
            OnInitNewRow()
        End Sub

        Friend Overridable Sub OnInitNewRow()
        End Sub

        Public Sub DeleteRow(rowHandle As Integer)
            Dim item = ItemOf(rowHandle)
            If item Is Nothing Then Return
            If IsShown AndAlso fGrid.Dgv.IsCurrentCellInEditMode Then fGrid.Dgv.CancelEdit()
            If TypeOf item Is DataRowView Then
                DirectCast(item, DataRowView).Delete()
            Else
                bs.RemoveAt(rowsMap(rowHandle))
            End If
        End Sub

        Public Function IsRowSelected(rowHandle As Integer) As Boolean
            Dim item = ItemOf(rowHandle)
            Return item IsNot Nothing AndAlso selected.Contains(RowKey(item))
        End Function

        ''' <summary>
        ''' Only records the row's key, by DataRow or item, in a set; nothing is repainted, unlike
        ''' DevExpress, where selecting a row changes how it is drawn.
        ''' </summary>
        Public Sub SelectRow(rowHandle As Integer)
            Dim item = ItemOf(rowHandle)
            If item IsNot Nothing Then selected.Add(RowKey(item))
        End Sub

        Public Sub UnselectRow(rowHandle As Integer)
            Dim item = ItemOf(rowHandle)
            If item IsNot Nothing Then selected.Remove(RowKey(item))
        End Sub
#End Region

#Region "Editing"
        Public ReadOnly Property IsEditing As Boolean
            Get
                Return IsShown AndAlso fGrid.Dgv.IsCurrentCellInEditMode
            End Get
        End Property

        ''' <summary>Always Nothing: cells are edited by the DataGridView's own editing controls.</summary>
        Public ReadOnly Property ActiveEditor As BaseEdit
            Get
                Return Nothing
            End Get
        End Property

        Public Sub ShowEditor()
            If Not IsShown OrElse Not OptionsBehavior.Editable Then Return
            If busy = 0 Then SyncNow()
            Dim dgv = fGrid.Dgv
            If dgv.CurrentCell IsNot Nothing Then
                Try
                    dgv.BeginEdit(True)
                Catch ex As InvalidOperationException
                End Try
            End If
        End Sub

        Public Sub CloseEditor()
            If IsEditing Then fGrid.Dgv.EndEdit()
        End Sub

        Public Sub PostEditor()
            If IsEditing Then fGrid.Dgv.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End Sub

        ''' <summary>Posts the editor and ends the edit of the focused data row.</summary>
        Public Sub UpdateCurrentRow()
            CloseEditor()
            Dim item = TryCast(ItemOf(focusedHandle), IEditableObject)
            If item Is Nothing Then Return
            Try
                If bs.Current Is item Then bs.EndEdit() Else item.EndEdit()
            Catch ex As Exception
                RaiseInvalidRow(ex)
            End Try
        End Sub
#End Region

#Region "Columns, filters, summaries, layout"
        Friend Function VisibleList() As List(Of GridColumn)
            Dim list = fColumns.Where(Function(c) c.Visible).ToList()
            Dim order = fColumns.ToList()
            list.Sort(Function(a, b)
                          Dim r = a.fVisibleIndex.CompareTo(b.fVisibleIndex)
                          Return If(r <> 0, r, order.IndexOf(a).CompareTo(order.IndexOf(b)))
                      End Function)
            Return list
        End Function

        Friend Sub MoveColumn(col As GridColumn, index As Integer)
            Dim list = VisibleList()
            list.Remove(col)
            If index >= 0 Then list.Insert(Math.Min(index, list.Count), col)
            col.fVisibleIndex = -1
            For i = 0 To list.Count - 1
                list(i).fVisibleIndex = i
            Next
        End Sub

        Private Sub NormalizeVisibleIndexes()
            Dim list = VisibleList()
            For i = 0 To list.Count - 1
                list(i).fVisibleIndex = i
            Next
        End Sub

        Friend Sub ColumnsChanged()
            pendingColumns = True
            RequestSync(True)
        End Sub

        Friend Sub OptionsChanged()
            pendingColumns = True
            RequestSync(True)
        End Sub

        ''' <summary>Called when the user types into the auto-filter box of a column.</summary>
        Friend Sub SetAutoFilterText(col As GridColumn, text As String)
            If String.IsNullOrEmpty(text) Then
                filterTexts.Remove(col)
                filterCriteria.Remove(col)
            Else
                filterTexts(col) = text
                Dim value As Object = text
                Try
                    If col.ColumnType IsNot GetType(Object) Then value = Convert.ChangeType(text, col.ColumnType)
                Catch ex As Exception
                End Try
                filterCriteria(col) = CreateAutoFilterCriterion(col, col.OptionsFilter.AutoFilterCondition, value, text)
            End If
            RefreshData()
        End Sub

        Friend Function GetAutoFilterText(col As GridColumn) As String
            Dim s As String = ""
            filterTexts.TryGetValue(col, s)
            Return s
        End Function

        ''' <summary>
        ''' The filter applies at once: OptionsFind.FindDelay and FindMode are not consulted here,
        ''' whereas DevExpress waits FindDelay milliseconds before searching in its automatic find
        ''' mode.
        ''' </summary>
        Friend Sub SetFindText(text As String)
            findText = If(text, "")
            RefreshData()
        End Sub

        ''' <summary>The criterion for an auto-filter text: Contains (or Like) match, else equality.</summary>
        Protected Overridable Function CreateAutoFilterCriterion(column As GridColumn, condition As AutoFilterCondition, _value As Object, strVal As String) As CriteriaOperator
            If condition = AutoFilterCondition.Contains OrElse
               (condition = AutoFilterCondition.Default AndAlso (column.ColumnType Is GetType(String) OrElse column.ColumnType Is GetType(Object))) Then
                Return New BinaryOperator(column.FieldName, "%" & strVal & "%", BinaryOperatorType.Like)
            End If
            Return New BinaryOperator(column.FieldName, _value, BinaryOperatorType.Equal)
        End Function

        ''' <summary>
        ''' Writes only each column's name, field, caption, visible index, visibility and width, and
        ''' ignores the OptionsLayout flags; DevExpress also stores view options and, if asked,
        ''' appearances, depending on those flags.
        ''' </summary>
        Public Sub SaveLayoutToXml(xmlFile As String)
            Using w = XmlWriter.Create(xmlFile, New XmlWriterSettings With {.Indent = True})
                w.WriteStartElement("XtraSerializer")
                w.WriteAttributeString("version", "1.0")
                w.WriteAttributeString("application", "View")
                w.WriteStartElement("View")
                w.WriteAttributeString("Name", Name)
                w.WriteAttributeString("ViewName", ViewName)
                For Each col In fColumns
                    w.WriteStartElement("Column")
                    w.WriteAttributeString("Name", col.Name)
                    w.WriteAttributeString("FieldName", col.FieldName)
                    w.WriteAttributeString("Caption", col.Caption)
                    w.WriteAttributeString("VisibleIndex", col.VisibleIndex.ToString())
                    w.WriteAttributeString("Visible", col.Visible.ToString())
                    w.WriteAttributeString("Width", col.Width.ToString())
                    w.WriteEndElement()
                Next
                w.WriteEndElement()
                w.WriteEndElement()
            End Using
        End Sub
#End Region

#Region "Sync with the DataGridView"
        Friend Function HandleOfDgvRow(r As Integer) As Integer
            If r < 0 Then Return XGrid.InvalidRowHandle
            If r < rowsMap.Count Then Return r
            If r = rowsMap.Count AndAlso NewItemRowShown Then Return XGrid.NewItemRowHandle
            Return XGrid.InvalidRowHandle
        End Function

        Private Function DgvRowOfHandle(h As Integer) As Integer
            If h >= 0 AndAlso h < rowsMap.Count Then Return h
            If h = XGrid.NewItemRowHandle AndAlso NewItemRowShown Then Return rowsMap.Count
            Return -1
        End Function

        Private Sub RequestSync(rows As Boolean)
            If rows Then pendingRows = True
            If Not IsShown OrElse Initializing OrElse busy > 0 Then Return
            If deferSync AndAlso fGrid.IsHandleCreated Then QueueSync() Else SyncNow()
        End Sub

        Private Sub QueueSync()
            If syncQueued Then Return
            syncQueued = True
            fGrid.BeginInvoke(New MethodInvoker(AddressOf SyncNow))
        End Sub

        Private Sub Enter()
            busy += 1
        End Sub

        Private Sub Leave()
            busy -= 1
            If busy = 0 AndAlso IsShown AndAlso fGrid.IsHandleCreated Then QueueSync()
        End Sub

        ''' <summary>Brings the DataGridView's columns, rows, values and current cell in line with the view.</summary>
        Friend Sub SyncNow()
            syncQueued = False
            If Not IsShown OrElse Initializing OrElse filling Then Return
            Dim dgv = fGrid.Dgv
            filling = True
            Try
                If pendingColumns Then
                    pendingColumns = False
                    pendingRows = True
                    fGrid.BuildColumns(Me, VisibleList())
                End If
                If pendingRows Then
                    pendingRows = False
                    Dim target = If(dgv.Columns.Count = 0, 0, rowsMap.Count + If(NewItemRowShown, 1, 0))
                    While dgv.Rows.Count > target
                        dgv.Rows.RemoveAt(dgv.Rows.Count - 1)
                    End While
                    If dgv.Rows.Count < target Then dgv.Rows.Add(target - dgv.Rows.Count)
                    For r = 0 To target - 1
                        FillRow(dgv.Rows(r))
                    Next
                End If
                Dim rr = DgvRowOfHandle(focusedHandle)
                If rr >= 0 AndAlso rr < dgv.Rows.Count AndAlso dgv.Columns.Count > 0 Then
                    Dim c = -1
                    For Each dc As DataGridViewColumn In dgv.Columns
                        If dc.Tag Is focusedCol Then c = dc.Index
                    Next
                    If c < 0 Then c = If(dgv.CurrentCell IsNot Nothing, dgv.CurrentCell.ColumnIndex, 0)
                    If dgv.CurrentCell Is Nothing OrElse dgv.CurrentCell.RowIndex <> rr OrElse dgv.CurrentCell.ColumnIndex <> c Then
                        dgv.CurrentCell = dgv(c, rr)
                    End If
                    If focusedCol Is Nothing Then focusedCol = TryCast(dgv.Columns(c).Tag, GridColumn)
                End If
            Catch ex As InvalidOperationException
                pendingRows = True
            Finally
                filling = False
            End Try
        End Sub

        Private Sub FillRow(row As DataGridViewRow)
            Dim h = HandleOfDgvRow(row.Index)
            Dim dgv = fGrid.Dgv
            For Each cell As DataGridViewCell In row.Cells
                If dgv.IsCurrentCellInEditMode AndAlso cell Is dgv.CurrentCell Then Continue For
                Dim v As Object = Nothing
                If h >= 0 Then
                    Try
                        v = GetRowCellValue(h, DirectCast(cell.OwningColumn.Tag, GridColumn))
                    Catch ex As Exception
                        v = Nothing
                    End Try
                End If
                If TypeOf cell Is DataGridViewCheckBoxCell AndAlso (v Is Nothing OrElse IsDBNull(v)) Then v = False
                If Not Equals(cell.Value, v) Then cell.Value = v
            Next
            row.HeaderCell.Value = If(h = XGrid.NewItemRowHandle, "*", IndicatorText(h))
        End Sub

        Friend Overridable Function IndicatorText(rowHandle As Integer) As String
            Return ""
        End Function

        Friend Overridable Sub ShowColumnMenu(col As GridColumn, location As Point)
        End Sub

        Friend Sub DgvCurrentCellChanged()
            If filling Then Return
            Dim dgv = fGrid.Dgv
            If dgv.CurrentCell Is Nothing Then Return
            Enter()
            Try
                focusedCol = TryCast(dgv.CurrentCell.OwningColumn.Tag, GridColumn)
                Dim h = HandleOfDgvRow(dgv.CurrentCell.RowIndex)
                If h <> focusedHandle Then
                    If focusedHandle >= 0 Then UpdateCurrentRowItem()
                    SetFocusedHandle(h, True)
                End If
            Finally
                Leave()
            End Try
        End Sub

        Private Sub UpdateCurrentRowItem()
            Dim item = TryCast(ItemOf(focusedHandle), IEditableObject)
            If item Is Nothing OrElse bs.Current IsNot item Then Return
            Try
                bs.EndEdit()
            Catch ex As Exception
                RaiseInvalidRow(ex)
            End Try
        End Sub

        Friend Sub DgvCellBeginEdit(e As DataGridViewCellCancelEventArgs)
            If filling Then Return
            If Not OptionsBehavior.Editable Then
                e.Cancel = True
                Return
            End If
            If HandleOfDgvRow(e.RowIndex) = XGrid.NewItemRowHandle Then
                Enter()
                Try
                    AddNewRow()
                Finally
                    Leave()
                End Try
            End If
        End Sub

        Friend Sub DgvEditorShown(e As DataGridViewEditingControlShowingEventArgs)
            If editorBox IsNot Nothing Then RemoveHandler editorBox.TextChanged, AddressOf EditorTextChanged
            editorBox = e.Control
            AddHandler editorBox.TextChanged, AddressOf EditorTextChanged
            RaiseEvent ShownEditor(Me, EventArgs.Empty)
        End Sub

        Private Sub EditorTextChanged(sender As Object, e As EventArgs)
            If filling OrElse Not IsEditing Then Return
            RaiseEvent CellValueChanging(Me, New CellValueChangedEventArgs(focusedHandle, focusedCol, DirectCast(sender, Control).Text))
        End Sub

        Friend Sub DgvCellValidating(e As DataGridViewCellValidatingEventArgs)
            Dim dgv = fGrid.Dgv
            If filling OrElse Not dgv.IsCurrentCellInEditMode Then Return
            Dim col = TryCast(dgv.Columns(e.ColumnIndex).Tag, GridColumn)
            Dim value As Object = e.FormattedValue
            Try
                value = ConvertValue(value, col.ColumnType, True)
            Catch ex As Exception
            End Try
            Dim args As New BaseContainerValidateEditorEventArgs(value)
            RaiseEvent ValidatingEditor(Me, args)
            If args.Valid Then
                dgv.Rows(e.RowIndex).ErrorText = ""
                Return
            End If
            e.Cancel = True
            ShowInvalidValue(e.RowIndex, args.ErrorText, Nothing)
        End Sub

        Private Sub ShowInvalidValue(rowIndex As Integer, errorText As String, ex As Exception)
            Dim args As New InvalidValueExceptionEventArgs(errorText)
            RaiseEvent InvalidValueException(Me, args)
            If args.ExceptionMode = ExceptionMode.DisplayError Then fGrid.Dgv.Rows(rowIndex).ErrorText = args.ErrorText
        End Sub

        Friend Sub DgvDataError(e As DataGridViewDataErrorEventArgs)
            e.ThrowException = False
            e.Cancel = True
            If e.RowIndex >= 0 Then ShowInvalidValue(e.RowIndex, If(e.Exception IsNot Nothing, e.Exception.Message, "Invalid value"), e.Exception)
        End Sub

        ''' <summary>Posts a cell the user edited; a handler that closes the editor meanwhile does not post it again.</summary>
        Friend Sub DgvCellValueChanged(e As DataGridViewCellEventArgs)
            If filling OrElse posting OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim dgv = fGrid.Dgv
            Enter()
            Try
                Dim h = HandleOfDgvRow(e.RowIndex)
                If h = XGrid.NewItemRowHandle Then
                    AddNewRow()
                    h = focusedHandle
                End If
                If h < 0 Then Return
                dgv.Rows(e.RowIndex).ErrorText = ""
                Dim col = DirectCast(dgv.Columns(e.ColumnIndex).Tag, GridColumn)
                posting = True
                Try
                    SetRowCellValue(h, col, dgv(e.ColumnIndex, e.RowIndex).Value)
                Catch ex As Exception
                    ShowInvalidValue(e.RowIndex, ex.Message, ex)
                    pendingRows = True
                End Try
            Finally
                posting = False
                Leave()
            End Try
        End Sub

        ''' <summary>Enter moves to the next column when OptionsNavigation.EnterMoveNextColumn is set.</summary>
        Friend Function MoveNextColumn() As Boolean
            If Not OptionsNavigation.EnterMoveNextColumn Then Return False
            Dim dgv = fGrid.Dgv
            If dgv.CurrentCell Is Nothing Then Return False
            If dgv.IsCurrentCellInEditMode AndAlso Not dgv.EndEdit() Then Return True
            Dim c = dgv.CurrentCell.ColumnIndex + 1, r = dgv.CurrentCell.RowIndex
            If c >= dgv.Columns.Count Then
                c = 0
                r += 1
            End If
            If r < dgv.Rows.Count Then dgv.CurrentCell = dgv(c, r)
            Return True
        End Function
#End Region
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
    ''' <summary>
    ''' DevExpress also has a Top position, which is missing here, so the new-item row can only be
    ''' shown at the bottom.
    ''' </summary>
    Public Enum NewItemRowPosition
        None = 0
        Bottom = 2
    End Enum

    ''' <summary>
    ''' Only the column header menu exists here; DevExpress also defines other menu types, such as
    ''' those for rows and summaries.
    ''' </summary>
    Public Enum GridMenuType
        Column = 2
    End Enum

    ''' <summary>
    ''' Only RowFocus exists here; DevExpress also has other styles, such as CellFocus.
    ''' </summary>
    Public Enum DrawFocusRectStyle
        RowFocus = 2
    End Enum

    Public Class ColumnViewOptionsBehavior
        Friend Owner As Base.ColumnView
        Private fEditable As Boolean = True
        Public Property Editable As Boolean
            Get
                Return fEditable
            End Get
            Set(value As Boolean)
                fEditable = value
                If Owner IsNot Nothing Then Owner.OptionsChanged()
            End Set
        End Property
    End Class

    Public Class GridOptionsView
        Friend Owner As Base.ColumnView
        Private fNewItemRowPosition As NewItemRowPosition
        Private fShowAutoFilterRow As Boolean
        Public Property NewItemRowPosition As NewItemRowPosition
            Get
                Return fNewItemRowPosition
            End Get
            Set(value As NewItemRowPosition)
                fNewItemRowPosition = value
                If Owner IsNot Nothing Then Owner.OptionsChanged()
            End Set
        End Property
        Public Property ShowAutoFilterRow As Boolean
            Get
                Return fShowAutoFilterRow
            End Get
            Set(value As Boolean)
                fShowAutoFilterRow = value
                If Owner IsNot Nothing Then Owner.OptionsChanged()
            End Set
        End Property
        Public Property ShowFooter As Boolean
        Public Property EnableAppearanceOddRow As Boolean
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property ColumnAutoWidth As Boolean = True
        Public Property ShowDetailButtons As Boolean = True
        Public Property ShowGroupPanel As Boolean = True
    End Class

    Public Class GridOptionsNavigation
        Public Property EnterMoveNextColumn As Boolean
        Public Property AutoFocusNewRow As Boolean
    End Class

    Public Class GridOptionsCustomization
        Public Property AllowColumnMoving As Boolean = True
        Public Property AllowColumnResizing As Boolean = True
        Public Property AllowRowSizing As Boolean
    End Class

    Public Class ColumnViewOptionsFind
        Friend Owner As Base.ColumnView
        Private fAlwaysVisible As Boolean
        Public Property AlwaysVisible As Boolean
            Get
                Return fAlwaysVisible
            End Get
            Set(value As Boolean)
                fAlwaysVisible = value
                If Owner IsNot Nothing Then Owner.OptionsChanged()
            End Set
        End Property
        Public Property FindDelay As Integer = 1000
        Public Property FindMode As FindMode
    End Class

    Public Class GridOptionsSelection
        Public Property EnableAppearanceFocusedCell As Boolean = True
    End Class

    Public Class OptionsColumnLayout
        Public Property StoreAllOptions As Boolean
    End Class

    Public Class OptionsLayoutGrid
        Public Property StoreAllOptions As Boolean
        Public Property StoreAppearance As Boolean
        Public ReadOnly Property Columns As New OptionsColumnLayout
    End Class

    Public Class GridViewAppearances
        Public ReadOnly Property SelectedRow As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
        Public ReadOnly Property FocusedCell As New AppearanceObject
        Public ReadOnly Property OddRow As New AppearanceObject
        Public ReadOnly Property EvenRow As New AppearanceObject
        Public ReadOnly Property GroupPanel As New AppearanceObject
        Public ReadOnly Property HeaderPanel As New AppearanceObject
    End Class

    Public Class IndicatorObjectInfoArgs
        Public Property IsRowIndicator As Boolean = True
        Public Property DisplayText As String = ""
        Public Property ImageIndex As Integer
    End Class

    Public Class RowIndicatorCustomDrawEventArgs
        Inherits EventArgs
        Public Sub New(rowHandle As Integer, info As IndicatorObjectInfoArgs)
            Me.RowHandle = rowHandle
            Me.Info = info
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Info As IndicatorObjectInfoArgs
    End Class
    Public Delegate Sub RowIndicatorCustomDrawEventHandler(sender As Object, e As RowIndicatorCustomDrawEventArgs)

    Public Class InitNewRowEventArgs
        Inherits EventArgs
    End Class
    Public Delegate Sub InitNewRowEventHandler(sender As Object, e As InitNewRowEventArgs)

    Public Class PopupMenuShowingEventArgs
        Inherits EventArgs
        Public Sub New(menuType As GridMenuType, menu As Menu.GridViewMenu)
            Me.MenuType = menuType
            Me.Menu = menu
        End Sub
        Public ReadOnly Property MenuType As GridMenuType
        Public Property Menu As Menu.GridViewMenu
    End Class
    Public Delegate Sub PopupMenuShowingEventHandler(sender As Object, e As PopupMenuShowingEventArgs)

    Public Class GridView
        Inherits Base.ColumnView
        Private fIndicatorWidth As Integer = -1

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(grid As XGrid)
            MyBase.New(grid)
        End Sub

        Protected Overrides ReadOnly Property ViewName As String
            Get
                Return "GridView"
            End Get
        End Property

        Public ReadOnly Property Appearance As New GridViewAppearances
        Public Property ViewCaption As String = ""
        Public Property FocusRectStyle As DrawFocusRectStyle

        Public Property IndicatorWidth As Integer
            Get
                Return fIndicatorWidth
            End Get
            Set(value As Integer)
                fIndicatorWidth = value
                OptionsChanged()
            End Set
        End Property

        Public Event CustomDrawRowIndicator As RowIndicatorCustomDrawEventHandler
        Public Event InitNewRow As InitNewRowEventHandler
        Public Event PopupMenuShowing As PopupMenuShowingEventHandler

        Friend Overrides Sub OnInitNewRow()
            RaiseEvent InitNewRow(Me, New InitNewRowEventArgs())
        End Sub

        ''' <summary>
        ''' The indicator text comes only from DisplayText set by a CustomDrawRowIndicator handler;
        ''' an ImageIndex set in the same handler has no effect here, as FillRow writes only text
        ''' into the row header.
        ''' </summary>
        Friend Overrides Function IndicatorText(rowHandle As Integer) As String
            Dim e As New RowIndicatorCustomDrawEventArgs(rowHandle, New IndicatorObjectInfoArgs())
            RaiseEvent CustomDrawRowIndicator(Me, e)
            Return e.Info.DisplayText
        End Function

        ''' <summary>Raises PopupMenuShowing for a column header and shows the items as a ContextMenuStrip.</summary>
        Friend Overrides Sub ShowColumnMenu(col As GridColumn, location As Point)
            Dim menu As New Menu.GridViewColumnMenu(col)
            RaiseEvent PopupMenuShowing(Me, New PopupMenuShowingEventArgs(GridMenuType.Column, menu))
            If menu.Items.Count = 0 Then Return
            Dim strip As New ContextMenuStrip()
            For Each it In menu.Items
                Dim dxItem = it
                Dim mi = New ToolStripMenuItem(dxItem.Caption)
                mi.Enabled = dxItem.Enabled
                AddHandler mi.Click, Sub(s, a) dxItem.PerformClick()
                strip.Items.Add(mi)
            Next
            GridControl.ActiveMenu = strip
            strip.Show(GridControl.Dgv, location)
        End Sub

        ''' <summary>
        ''' The point is tested against the DataGridView's own coordinates, and the hit info has
        ''' only row, cell, handle and column; DevExpress's GridHitInfo has many more hit kinds.
        ''' </summary>
        Public Function CalcHitInfo(pt As Point) As ViewInfo.GridHitInfo
            Dim info As New ViewInfo.GridHitInfo()
            info.RowHandle = XGrid.InvalidRowHandle
            If GridControl Is Nothing OrElse GridControl.MainView IsNot Me Then Return info
            Dim ht = GridControl.Dgv.HitTest(pt.X, pt.Y)
            If ht.RowIndex >= 0 AndAlso (ht.Type = DataGridViewHitTestType.Cell OrElse ht.Type = DataGridViewHitTestType.RowHeader) Then
                info.InRow = True
                info.InRowCell = ht.Type = DataGridViewHitTestType.Cell
                info.RowHandle = HandleOfDgvRow(ht.RowIndex)
                If ht.ColumnIndex >= 0 Then info.Column = TryCast(GridControl.Dgv.Columns(ht.ColumnIndex).Tag, GridColumn)
            ElseIf ht.Type = DataGridViewHitTestType.ColumnHeader AndAlso ht.ColumnIndex >= 0 Then
                info.Column = TryCast(GridControl.Dgv.Columns(ht.ColumnIndex).Tag, GridColumn)
            End If
            Return info
        End Function

        ''' <summary>No grouping is supported, so there are no group rows and no group values.</summary>
        Public Function GetGroupRowValue(rowHandle As Integer) As Object
            Return Nothing
        End Function

        ''' <summary>
        ''' This and the two update methods after it do nothing here; in DevExpress they recalculate
        ''' summary values.
        ''' </summary>
        Public Sub UpdateSummary()
        End Sub

        Public Sub UpdateTotalSummary()
        End Sub

        Public Sub UpdateGroupSummary()
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid.ViewInfo
    Public Class GridHitInfo
        Public Property InRow As Boolean
        Public Property InRowCell As Boolean
        Public Property RowHandle As Integer
        Public Property Column As GridColumn
    End Class

    Public Class GridViewInfo
        ''' <summary>
        ''' The view argument is ignored, and the class holds no layout information, unlike
        ''' DevExpress's GridViewInfo.
        ''' </summary>
        Public Sub New(gridView As GridView)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid.Handler
    Public Class GridHandler
        ''' <summary>
        ''' The view argument is ignored, and no input is handled here, unlike DevExpress's
        ''' GridHandler.
        ''' </summary>
        Public Sub New(gridView As GridView)
        End Sub
    End Class
End Namespace
