Namespace DaldaRel
Partial Class IVGridView
    Inherits DevExpress.XtraVerticalGrid.VGridControl

    Private Sub InitializeComponent()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IVGridView
        '
        Me.LayoutStyle = DevExpress.XtraVerticalGrid.LayoutViewStyle.BandsView
        Me.OptionsBehavior.UseEnterAsTab = True
        Me.OptionsView.AutoScaleBands = True
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
