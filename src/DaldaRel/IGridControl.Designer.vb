Namespace DaldaRel
Partial Class IGridControl
    Inherits DevExpress.XtraGrid.GridControl

    Friend WithEvents GridView1 As IGridView

    Private Sub InitializeComponent()
        'GridView1
        Me.GridView1.GridControl = Me
        Me.GridView1.Name = "GridView1"
        Me.MainView = Me.GridView1
        Me.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
