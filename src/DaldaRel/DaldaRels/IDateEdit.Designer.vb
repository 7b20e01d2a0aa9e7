Namespace DaldaRel.DaldaRels
    Partial Class IDateEdit

        Private components As System.ComponentModel.IContainer
        Friend WithEvents fProperties As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit

        'Overrides dispose so that clean-up is properly performed on the component.
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub


        'Required by the Component Designer.
        'It can be modified using the Component Designer.
        'Do not modify it using the code editor.
        Private Sub InitializeComponent()
            Me.fProperties = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
            CType(Me.fProperties, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.fProperties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'fProperties
            '
            Me.fProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
            Me.fProperties.Name = "fProperties"
            '
            'fProperties.VistaTimeProperties
            '
            Me.fProperties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
            Me.EnterMoveNextControl = True
            CType(Me.fProperties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.fProperties, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

    End Class
End Namespace
