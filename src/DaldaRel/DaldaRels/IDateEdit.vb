' A borderless DevExpress date editor that takes and shows dates as dd/MM/yyyy, starts empty,
' allows a null value, and moves the selection from day to month to year as digits are typed. The
' constructor sets the mask and formats. OnGotFocus and OnMouseDown zero the shared digit counter
' that OnKeyUp advances, and OnPaint draws a dotted underline in place of a border.
Option Explicit On
Option Strict On
Option Infer Off
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports System.Windows.Forms

Namespace DaldaRel.DaldaRels
    Partial Public Class IDateEdit
        Inherits DevExpress.XtraEditors.DateEdit

        Public Sub New()

            Me.SetStyle(System.Windows.Forms.ControlStyles.UserPaint, True)
            Me.UpdateStyles()
            Me.EnterMoveNextControl = True
            CType(MyBase.Properties, RepositoryItemTextEdit).AllowNullInput = DefaultBoolean.True
            MyBase.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            MyBase.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
            MyBase.Properties.EditMask = "dd/MM/yyyy"
            MyBase.EditValue = Nothing
            CType(MyBase.Properties, RepositoryItemTextEdit).Mask.UseMaskAsDisplayFormat = True
            Me.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
            Properties.AllowDropDownWhenReadOnly = DefaultBoolean.False
            InitializeComponent()
        End Sub

        Protected Overrides Sub OnPaint(ByVal pe As System.Windows.Forms.PaintEventArgs)
            MyBase.OnPaint(pe)
            System.Windows.Forms.ControlPaint.DrawBorder(pe.Graphics, Me.ClientRectangle, Me.Parent.BackColor, 0, System.Windows.Forms.ButtonBorderStyle.Solid, _
                                   Me.Parent.BackColor, 0, System.Windows.Forms.ButtonBorderStyle.Solid, _
                                   Me.Parent.BackColor, 0, System.Windows.Forms.ButtonBorderStyle.Solid, _
                                   System.Drawing.Color.Black, 1, System.Windows.Forms.ButtonBorderStyle.Dotted)
        End Sub

        ''' <summary>
        ''' Counts digit keys released since the last focus, click or segment jump; OnKeyUp uses it
        ''' to tell when two digits have been typed.
        ''' </summary>
        Dim i As Integer

        Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
            MyBase.OnGotFocus(e)
            i = 0
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
            MyBase.OnMouseDown(e)
            ' A click may move to another part, so counting starts afresh.
            i = 0
        End Sub

        Protected Overrides Sub OnKeyUp(e As System.Windows.Forms.KeyEventArgs)

            ' Only top-row and keypad digits count; other keys leave the counter unchanged and go
            ' straight to the base handler.
            If e.KeyCode = Keys.D0 OrElse e.KeyCode = Keys.D1 OrElse e.KeyCode = Keys.D2 OrElse _
                e.KeyCode = Keys.D3 OrElse e.KeyCode = Keys.D4 OrElse e.KeyCode = Keys.D5 OrElse _
                e.KeyCode = Keys.D6 OrElse e.KeyCode = Keys.D7 OrElse e.KeyCode = Keys.D8 OrElse _
                e.KeyCode = Keys.D9 OrElse e.KeyCode = Keys.NumPad0 OrElse e.KeyCode = Keys.NumPad1 OrElse _
                e.KeyCode = Keys.NumPad2 OrElse e.KeyCode = Keys.NumPad3 OrElse e.KeyCode = Keys.NumPad4 OrElse _
                e.KeyCode = Keys.NumPad5 OrElse e.KeyCode = Keys.NumPad6 OrElse e.KeyCode = Keys.NumPad7 OrElse _
                e.KeyCode = Keys.NumPad8 OrElse e.KeyCode = Keys.NumPad9 Then

                i += 1
                ' On the second digit the selection moves. For example, after typing 1 and 5 with
                ' the selection at 0 (day), Select(3, 2) picks the MM part, and from 3 (month)
                ' Select(6, 4) picks yyyy. At any other position the counter is only reset.
                If i = 2 Then
                    i = 0
                    If Me.SelectionStart = 0 Then
                        Me.Select(3, 2)
                        ' Exit Sub here skips MyBase.OnKeyUp, so KeyUp handlers never see the key
                        ' that caused the jump.
                        Exit Sub
                    End If
                    If Me.SelectionStart = 3 Then
                        Me.Select(6, 4)
                        Exit Sub
                    End If
                End If
            End If
            MyBase.OnKeyUp(e)
        End Sub

    End Class

End Namespace
