' Declares a GridHandler subclass whose constructor only passes the given GridView to the base
' handler, so all input handling is inherited.
Imports DevExpress.XtraGrid.Events
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.Handler
Imports System.Windows.Forms


Namespace DaldaRel
Public Class IGridHandler
    Inherits GridHandler

    Public Sub New(ByVal gridView As GridView)
        MyBase.New(gridView)

    End Sub
End Class
End Namespace
