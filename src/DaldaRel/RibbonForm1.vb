' Declares the RibbonForm1 class in the DaldaRel namespace, with no members here.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraBars

Namespace DaldaRel
Public Class RibbonForm1

End Class
End Namespace
