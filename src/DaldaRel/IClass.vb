Imports DevExpress.XtraEditors

Namespace DaldaRel
''' <summary>
''' The record engine behind IFormDoi's main toolbar: moves through the master binding source,
''' deletes, reloads and undoes through the DataSet, the table adapters and the adapter manager.
''' </summary>
Public Class IClass
    Private ds As DataSet
    Private dt As DataTable
    Private bd As BindingSource
    Private am As Object
    Private ad As Object
    Private ReadOnly tabs As New List(Of Object())

    Public Sub setObj(ByVal ds As DataSet, ByVal dt As DataTable, ByVal bd As BindingSource, ByVal am As Object, ByVal ad As Object, ByVal controlFirst As BaseEdit)
        Me.ds = ds
        Me.dt = dt
        Me.bd = bd
        Me.am = am
        Me.ad = ad
    End Sub

    Public Sub addTab1(ByVal dt As DataTable, ByVal bd As BindingSource, ByVal ad As Object, ByVal view As IGridView)
        tabs.Add(New Object() {dt, ad})
    End Sub

    ''' <summary>Deletes the current master row, with its detail rows, from the database.</summary>
    Public Function getDelete() As Boolean
        If bd.Current Is Nothing Then Return False
        If XtraMessageBox.Show("Bạn có muốn 'Xóa' không ?", "Thông báo", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
            Return False
        End If
        Try
            ' The relations carry no constraint, so the detail rows are deleted here with their master.
            For Each rel As DataRelation In dt.ChildRelations
                Array.ForEach(CType(bd.Current, DataRowView).Row.GetChildRows(rel), Sub(child) child.Delete())
            Next
            bd.RemoveCurrent()
            bd.EndEdit()
            am.UpdateAll(ds)
            Return True
        Catch ex As Exception
            ds.RejectChanges()
            MessageBox.Show(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>Reloads the master table and every detail table from the database.</summary>
    Public Function getRefresh() As Boolean
        Try
            ds.Clear()
            ad.Fill(dt)
            For Each tab As Object() In tabs
                tab(1).Fill(tab(0))
            Next
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>Puts back every value changed since the last save.</summary>
    Public Function getUndo() As Boolean
        bd.CancelEdit()
        ds.RejectChanges()
        Return True
    End Function

    Public Sub getMoveFirst()
        bd.MoveFirst()
    End Sub

    Public Sub getMovePrevious()
        bd.MovePrevious()
    End Sub

    Public Sub getMoveNext()
        bd.MoveNext()
    End Sub

    Public Sub getMoveLast()
        bd.MoveLast()
    End Sub
End Class
End Namespace
