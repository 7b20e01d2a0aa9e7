Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository

Namespace DaldaRel
''' <summary>
''' Adds a check-box column to a grid view; the rows whose box is ticked are the selection.
''' </summary>
Public Class GridCheckMarksSelection
    Private WithEvents view As GridView
    ''' <summary>
    ''' Holds the ticked rows themselves, with DataRowView items stored as their underlying DataRow;
    ''' Contains and Remove match by equality, which for rows is reference identity.
    ''' </summary>
    Private ReadOnly selection As New ArrayList()
    Private ReadOnly column As GridColumn

    Public Sub New(ByVal view As GridView)
        Me.view = view
        column = New GridColumn()
        column.FieldName = "CheckMarkSelection"
        column.Caption = " "
        ' The column has no bound field, so the grid reads and writes its value through
        ' CustomUnboundColumnData below.
        column.UnboundType = DevExpress.Data.UnboundColumnType.Boolean
        column.ColumnEdit = New RepositoryItemCheckEdit()
        column.Visible = True
        view.Columns.Add(column)
    End Sub

    Public ReadOnly Property CheckMarkColumn() As GridColumn
        Get
            Return column
        End Get
    End Property

    Private Sub view_CustomUnboundColumnData(ByVal sender As Object, ByVal e As CustomColumnDataEventArgs) Handles view.CustomUnboundColumnData
        If e.Column IsNot column Then Return
        ' Unwrapping to the DataRow means each tick is stored and looked up by the row, not by the
        ' view object that wraps it.
        Dim row As Object = If(TypeOf e.Row Is DataRowView, CType(e.Row, DataRowView).Row, e.Row)
        If e.IsGetData Then
            e.Value = selection.Contains(row)
        ElseIf CBool(e.Value) Then
            ' The Contains check keeps a row from being listed twice when it is ticked again.
            If Not selection.Contains(row) Then selection.Add(row)
        Else
            ' Unticking a row that is not listed leaves the list unchanged.
            selection.Remove(row)
        End If
    End Sub
End Class
End Namespace
