Imports DevExpress.XtraVerticalGrid

Namespace DaldaRel
Public Class IVGridView

    Public Sub New()
        MyBase.New()

    End Sub

    ''' <summary>
    ''' True makes the grid non-editable, and False makes it editable again.
    ''' </summary>
    Public Sub setReadonly(ByVal isTrue As Boolean)
        If isTrue Then
            Me.OptionsBehavior.Editable = False
        Else
            Me.OptionsBehavior.Editable = True
        End If
    End Sub

End Class

Public Class MyVGridHandler : Inherits BaseHandler
    Public Sub New(ByVal Owner As VGridControlBase)
        MyBase.New(Owner)
    End Sub

    ''' <summary>
    ''' Only the Regular and Editing states are replaced, and every other state comes from the base.
    ''' This lets Tab and Enter leave the grid both while browsing and during in-place editing.
    ''' </summary>
    Protected Overrides Function CreateState(ByVal state As VGridState) As ControlState
        If state = VGridState.Regular Then
            Return New MyVGridRegularState(Me)
        End If
        If state = VGridState.Editing Then
            Return New MyVGridEditingState(Me)
        End If
        Return MyBase.CreateState(state)
    End Function

End Class

Public Class MyVGridRegularState : Inherits RegularState
    Public Sub New(ByVal Owner As BaseHandler)
        MyBase.New(Owner)
    End Sub

    Public Overrides Sub KeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Tab and Enter leave the grid only at its ends. With Shift on the first visible row,
        ' focus moves to the previous control in the parent's tab order; without Shift on the last
        ' visible row, it moves to the next one. With rows A, B and C, Tab on C leaves the grid
        ' while Tab on B falls through to the base. SelectNextControl stops only at tab stops,
        ' enters nested containers and wraps around. Grid.Parent must be set.
        If e.KeyCode = System.Windows.Forms.Keys.Tab OrElse e.KeyCode = System.Windows.Forms.Keys.Enter  Then
            If e.Shift Then

                If (Me.Grid.FocusedRow IsNot Nothing AndAlso Me.Grid.FocusedRow.Equals(Me.Grid.GetFirstVisible())) Then
                    Me.Grid.Parent.SelectNextControl(Me.Grid, False, True, True, True)
                    Return
                End If
            Else
                If (Me.Grid.FocusedRow IsNot Nothing AndAlso Me.Grid.FocusedRow.Equals(Me.Grid.GetLastVisible())) Then
                    Me.Grid.Parent.SelectNextControl(Me.Grid, True, True, True, True)
                    Return
                End If

            End If
        End If
        ' Every other key, and Tab or Enter on a row that is not at the boundary, gets the default
        ' row navigation.
        MyBase.KeyDown(e)
    End Sub
End Class

Public Class MyVGridEditingState : Inherits EditingState
    Public Sub New(ByVal Owner As BaseHandler)
        MyBase.New(Owner)
    End Sub

  
    Public Overrides Sub KeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = System.Windows.Forms.Keys.Tab OrElse e.KeyCode = System.Windows.Forms.Keys.Enter Then

            If e.Shift Then

                If (Me.Grid.FocusedRow IsNot Nothing AndAlso Me.Grid.FocusedRow.Equals(Me.Grid.GetFirstVisible())) Then

                    ' The in-place editor is closed before focus moves away, so it does not stay
                    ' open on the grid.
                    Me.Grid.CloseEditor()

                    Me.Grid.Parent.SelectNextControl(Me.Grid, False, True, True, True)
                    Return
                End If
            Else
                If (Me.Grid.FocusedRow IsNot Nothing AndAlso Me.Grid.FocusedRow.Equals(Me.Grid.GetLastVisible())) Then
                    ' Uses the same close-then-leave order as the Shift case, moving toward the
                    ' next control.
                    Me.Grid.CloseEditor()
                    Me.Grid.Parent.SelectNextControl(Me.Grid, True, True, True, True)
                    Return
                End If

            End If
        End If
        MyBase.KeyDown(e)
    End Sub
End Class
End Namespace
