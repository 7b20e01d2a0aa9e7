' Turns the DevExpress LookUpEdit into a borderless drop-down for picking values only. The
' constructor hides the text box and opens the list at once, and OnPaint replaces the frame with a
' single dotted underline.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls

Namespace DaldaRel.DaldaRels
Partial Public Class ILookUpEdit
    Inherits DevExpress.XtraEditors.LookUpEdit
#Region " Custumize LookupEdit "
    Public Sub New()
        SetStyle(ControlStyles.UserPaint, True)
        UpdateStyles()
        Me.EnterMoveNextControl = True
        Me.Properties.TextEditStyle = TextEditStyles.HideTextEditor
        Me.Properties.ImmediatePopup = True
        Me.Properties.NullText = String.Empty
        Me.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.True
        Me.BorderStyle = BorderStyles.NoBorder
        InitializeComponent()
    End Sub

    Protected Overrides Sub OnPaint(ByVal pe As PaintEventArgs)
        MyBase.OnPaint(pe)
        ' Only the bottom side has width 1, in black dots. The other three sides have width 0 and
        ' take Parent's back colour, so the control must have a parent when it paints.
        ControlPaint.DrawBorder(pe.Graphics, Me.ClientRectangle, Me.Parent.BackColor, 0, ButtonBorderStyle.Solid, Me.Parent.BackColor, 0, ButtonBorderStyle.Solid, _
         Me.Parent.BackColor, 0, ButtonBorderStyle.Solid, Color.Black, 1, ButtonBorderStyle.Dotted)
    End Sub

#End Region

End Class
End Namespace
