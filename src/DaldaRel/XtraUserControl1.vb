Namespace DaldaRel
Public Class XtraUserControl1
    Private m_TuNgay As Date
    Private m_DenNgay As Date
    Private Sub XtraUserControl1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Fills the dmkhachhang table of ObtetraDataSet through its table adapter when the control
        ' loads.
        Me.DmkhachhangTableAdapter.Fill(Me.ObtetraDataSet.dmkhachhang)
    End Sub
    ''' <summary>
    ''' Declared Overridable, so a derived control can replace how ISearchLookupEdit1's value change
    ''' is handled.
    ''' </summary>
    Overridable Sub ISearchLookupEdit1_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles ISearchLookupEdit1.EditValueChanged
        MessageBox.Show("changed father!!!")
    End Sub

End Class
End Namespace
