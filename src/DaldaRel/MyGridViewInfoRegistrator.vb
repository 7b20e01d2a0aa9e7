Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Registrator
Imports DevExpress.XtraGrid.Views.Base

Namespace DaldaRel
''' <summary>Registers IGridView under the view name "MyGridView" that IGridControl asks for.</summary>
Public Class MyGridViewInfoRegistrator
    Inherits GridInfoRegistrator

    Public Overrides ReadOnly Property ViewName() As String
        Get
            Return "MyGridView"
        End Get
    End Property

    Public Overrides Function CreateView(ByVal grid As GridControl) As BaseView
        Return New IGridView(grid)
    End Function
End Class
End Namespace
