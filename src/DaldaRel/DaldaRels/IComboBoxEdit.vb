' A DevExpress combo box that is filled only by picking from its list, which opens at once, and
' that shows a dotted underline instead of a box border. The constructor sets these editor
' properties before InitializeComponent, and OnPaint draws the underline over the base painting on
' each repaint.
Option Explicit On
Option Strict On
Option Infer Off
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports DevExpress.XtraEditors.Repository

Namespace DaldaRel.DaldaRels
    Partial Public Class IComboBoxEdit
        Inherits ComboBoxEdit

        Public Sub New()
            Me.SetStyle(System.Windows.Forms.ControlStyles.UserPaint, True)
            Me.UpdateStyles()
            Me.EnterMoveNextControl = True
            CType(MyBase.Properties, RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
            CType(MyBase.Properties, RepositoryItemPopupBaseAutoSearchEdit).ImmediatePopup = True
            CType(MyBase.Properties, RepositoryItemTextEdit).AllowNullInput = DevExpress.Utils.DefaultBoolean.True
            Me.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
            InitializeComponent()

        End Sub

        Protected Overrides Sub OnPaint(ByVal pe As System.Windows.Forms.PaintEventArgs)
            MyBase.OnPaint(pe)
            ' The left, top and right edges get width 0 in the parent's colour, so only the bottom
            ' is drawn, as a 1-pixel black dotted line under the field.
            ControlPaint.DrawBorder(pe.Graphics, Me.ClientRectangle, Me.Parent.BackColor, 0, ButtonBorderStyle.Solid, _
                                               Me.Parent.BackColor, 0, ButtonBorderStyle.Solid, _
                                               Me.Parent.BackColor, 0, ButtonBorderStyle.Solid, _
                                               System.Drawing.Color.Black, 1, ButtonBorderStyle.Dotted)
        End Sub

    End Class
End Namespace
