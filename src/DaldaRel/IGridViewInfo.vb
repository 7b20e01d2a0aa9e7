' A GridViewInfo whose constructor accepts only an IGridView and passes it to the base
' constructor.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors

Namespace DaldaRel
Public Class IGridViewInfo
    Inherits GridViewInfo
    Public Sub New(ByVal gridView As IGridView)
        MyBase.New(gridView)
    End Sub
End Class
End Namespace
