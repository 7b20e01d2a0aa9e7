Namespace DaldaRel
''' <summary>The customer and period control of XtraUserControl1, under its own name.</summary>
Public Class xtrausercontrol2
    Inherits XtraUserControl1
End Class
End Namespace
