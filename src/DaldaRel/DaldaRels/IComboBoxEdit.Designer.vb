Namespace DaldaRel.DaldaRels
    Partial Class IComboBoxEdit

        Private components As System.ComponentModel.IContainer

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
            components = New System.ComponentModel.Container()
        End Sub

    End Class
End Namespace
