Namespace DaldaRel.DaldaRels
Partial Public Class ILookUpEdit

    Private components As System.ComponentModel.IContainer = Nothing

    ' Clean up any resources being used.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()

    End Sub

End Class
End Namespace
