Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.ViewInfo

Namespace DaldaRel.DaldaRels
''' <summary>Text-edit properties with a null display switch and an edit mask of their own.</summary>
Public Class RepositoryItemM
    Inherits RepositoryItemTextEdit
    Public Property ShowNull As Boolean
    Public Property EditMask As String
End Class

''' <summary>The view info registered for ITextEdit.</summary>
Public Class ITextEditViewInfo
    Inherits BaseEditInfo
End Class

''' <summary>Paint arguments of RepositoryItemTextEditRenderHandler.</summary>
Public Class CustomControlPaintEventArgs
    Inherits EventArgs
End Class

Public Class KeySearchHelper
    ''' <summary>Draws a one-pixel border around the editor's bounds.</summary>
    Public Shared Sub painItemBorder(ByVal info As BaseEditInfo)
        Dim r As Rectangle = info.Bounds
        info.Cache.GetGraphics().DrawRectangle(Pens.Gray, r.X, r.Y, r.Width - 1, r.Height - 1)
    End Sub
End Class
End Namespace
