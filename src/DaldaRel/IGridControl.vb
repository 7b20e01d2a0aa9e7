' Makes the grid start with a view looked up by the name "MyGridView", and turns Enter into a Tab
' keystroke when no cell is being edited.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Registrator
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.Handler
Imports System.Windows.Forms

Namespace DaldaRel
Partial Public Class IGridControl

    Public Sub New()
        ' Set here so the flag starts True for every new control.
        ShowGroupSummaryEditorItem = True
    End Sub

    Overridable Property ShowGroupSummaryEditorItem As Boolean

    Protected Overrides Function CreateDefaultView() As BaseView
        ' The name has to match one supplied by a registrator added in RegisterAvailableViewsCore,
        ' so both overrides must stay in step.
        Return CreateView("MyGridView")
    End Function
    Protected Overrides Sub RegisterAvailableViewsCore(ByVal collection As InfoCollection)
        MyBase.RegisterAvailableViewsCore(collection)
        collection.Add(New MyGridViewInfoRegistrator())
    End Sub

    Private Sub IGridControl_ProcessGridKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.ProcessGridKey
        Dim grid As GridControl = TryCast(sender, GridControl)
        Dim view As IGridView = TryCast(grid.FocusedView, IGridView)
        If Not view.IsEditing AndAlso e.KeyCode = Keys.Enter Then
            ' SendWait blocks until the Tab is processed, and setting Handled keeps the grid from
            ' also acting on Enter.
            SendKeys.SendWait("{TAB}")
            e.Handled = True
        End If
    End Sub
End Class
End Namespace
