' Provides a popup-form view info subclass that only forwards the given popup form to its
' DevExpress base.
Namespace DaldaRel.DaldaRels
Public Class MyCustomBlobPopupFormViewInfo
    Inherits DevExpress.XtraEditors.Popup.CustomBlobPopupFormViewInfo

    Public Sub New(ByVal form As DevExpress.XtraEditors.Popup.PopupBaseForm)
        MyBase.New(form)
    End Sub

End Class
End Namespace
