Imports DevExpress.XtraEditors

Namespace DaldaRel.DaldaRels
Public Class ITextEdit

    Public Sub New()
        MyBase.New()

        ' UserPaint makes the control raise its own OnPaint so the underline below gets drawn, and
        ' UpdateStyles applies the changed style bits right away.
        SetStyle(ControlStyles.UserPaint, True)
        UpdateStyles()

        ' Enter moves focus to the next control, and AllowNullInput lets the user clear the value
        ' to null. With no border, the only frame is the line OnPaint draws.
        Me.EnterMoveNextControl = True
        Me.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.True
        Me.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Protected Overrides Sub OnPaint(ByVal pe As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(pe)
        ' The left, top and right sides get width 0 in the parent's back color, so only the bottom
        ' side shows as a 1-pixel dotted black underline across the client area. Parent must be
        ' set when painting.
        ControlPaint.DrawBorder(pe.Graphics, Me.ClientRectangle, Me.Parent.BackColor, 0, ButtonBorderStyle.Solid, Me.Parent.BackColor, 0, ButtonBorderStyle.Solid, Me.Parent.BackColor, 0, ButtonBorderStyle.Solid, Color.Black, 1, ButtonBorderStyle.Dotted)
    End Sub
End Class

Public Class ISpinEdit

    Public Sub New()
        MyBase.New()


        SetStyle(ControlStyles.UserPaint, True)
        UpdateStyles()


        Me.EnterMoveNextControl = True
        Me.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.True
        Me.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' This constructor is used by the designer. It adds the control to the container, then applies
    ''' the same paint and behavior settings as the parameterless constructor, except that
    ''' BorderStyle keeps its default.
    ''' </summary>
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyBase.New()
        'Required for Windows.Forms Class Composition Designer support
        container.Add(Me)

        SetStyle(ControlStyles.UserPaint, True)
        UpdateStyles()

        Me.EnterMoveNextControl = True
        Me.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.True

        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Protected Overrides Sub OnPaint(ByVal pe As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(pe)
        ' Draws the same underline-only border as ITextEdit.
        ControlPaint.DrawBorder(pe.Graphics, Me.ClientRectangle, Me.Parent.BackColor, 0, ButtonBorderStyle.Solid, Me.Parent.BackColor, 0, ButtonBorderStyle.Solid, Me.Parent.BackColor, 0, ButtonBorderStyle.Solid, Color.Black, 1, ButtonBorderStyle.Dotted)
    End Sub
End Class

Public Class IMeMoEdit

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        ControlPaint.DrawBorder(e.Graphics, Me.ClientRectangle, Me.Parent.BackColor, 0, ButtonBorderStyle.Solid, Me.Parent.BackColor, 0, ButtonBorderStyle.Solid, Me.Parent.BackColor, 0, ButtonBorderStyle.Solid, Color.Black, 1, ButtonBorderStyle.Dotted)
    End Sub

    ''' <summary>
    ''' The DevExpress editor registry looks up the editor under this key, so the registration entry
    ''' for this editor is expected to use the same name.
    ''' </summary>
    Public Overrides ReadOnly Property EditorTypeName() As String
        Get
            Return "IMeMoEdit"
        End Get
    End Property

    ''' <summary>
    ''' Exposes the repository item under its typed class. Content serialization makes the designer
    ''' write the item's own settings instead of replacing the object.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public Shadows ReadOnly Property Properties() As DaldaRels.RepositoryItemIMeMoEdit
        Get
            Return MyBase.Properties
        End Get
    End Property

    ''' <summary>
    ''' Runs once before the type is first used, so the editor is registered before any instance or
    ''' designer needs it.
    ''' </summary>
    Shared Sub New()
        RepositoryItemIMeMoEdit.RegisterIMeMoEdit()
    End Sub

    ''' <summary>
    ''' Only EnterMoveNextControl is set here; null input and border style stay at their defaults.
    ''' </summary>
    Public Sub New()
        EnterMoveNextControl = True
    End Sub


End Class
End Namespace
