' Stands in for DevExpress: DevExpress.XtraLayout and DevExpress.XtraLayout.Utils (a layout control that places
' each item's control at the item's designer bounds, draws group frames/captions and tab headers).
Namespace DevExpress.XtraLayout.Utils
    Public Structure Padding
        Public Sub New(left As Integer, right As Integer, top As Integer, bottom As Integer)
            Me.Left = left
            Me.Right = right
            Me.Top = top
            Me.Bottom = bottom
        End Sub
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Top As Integer
        Public Property Bottom As Integer
    End Structure
End Namespace

Namespace DevExpress.XtraLayout
    Public Enum SizeConstraintsType
        ''' <summary>
        ''' Only Custom is defined in this stub, while the DevExpress enum has further members such
        ''' as Default.
        ''' </summary>
        Custom = 1
    End Enum

    Public Class LayoutItemCollection
        Inherits Collections.ObjectModel.Collection(Of BaseLayoutItem)
        Private ReadOnly owner As BaseLayoutItem
        Friend Sub New(owner As BaseLayoutItem)
            Me.owner = owner
        End Sub
        Public Sub AddRange(items As BaseLayoutItem())
            For Each i In items
                Add(i)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As BaseLayoutItem)
            MyBase.InsertItem(index, item)
            item.ParentItem = owner
            owner.RequestLayout()
        End Sub
    End Class

    Public Class BaseLayoutItem
        Inherits Component
        Implements ISupportInitialize

        Friend ParentItem As BaseLayoutItem
        Friend OwnerControl As LayoutControl
        Friend Hidden As Boolean

        Public Property Name As String
        Public Property Text As String = ""
        Public Property CustomizationFormText As String
        Public Property Location As Point
        Public Property Size As Size
        Public Property TextSize As Size
        ''' <summary>
        ''' MinSize and MaxSize are stored but ArrangeItem never reads them, so items can shrink or
        ''' grow past these limits, unlike DevExpress, which keeps items within them.
        ''' </summary>
        Public Property MinSize As Size
        Public Property MaxSize As Size
        Public Property Padding As New Global.DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Public Property TextVisible As Boolean = True

        ' Takes the item (and its controls) off the layout; a hidden tab page loses its tab.
        Public Sub HideToCustomization()
            ' In this stub, hiding only sets a flag that ArrangeItem reads, and the item stays in
            ' its parent's collection at its old Location. DevExpress instead moves the item into
            ' the control's HiddenItems list.
            Hidden = True
            Dim tabs = TryCast(ParentItem, TabbedControlGroup)
            If tabs IsNot Nothing AndAlso tabs.SelectedTabPage Is Me Then tabs.SelectFirstVisible()
            RequestLayout()
        End Sub

        Friend Sub RequestLayout()
            Dim i As BaseLayoutItem = Me
            While i.ParentItem IsNot Nothing
                i = i.ParentItem
            End While
            If i.OwnerControl IsNot Nothing Then i.OwnerControl.RequestLayout()
        End Sub

        ''' <summary>
        ''' Both bodies are empty in this stub, so initialization suspends nothing and each property
        ''' set during it still asks for a layout.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class LayoutControlItem
        Inherits BaseLayoutItem
        Private fControl As Control
        Public Property Control As Control
            Get
                Return fControl
            End Get
            Set(value As Control)
                fControl = value
                RequestLayout()
            End Set
        End Property
        Public Property TextToControlDistance As Integer = 3
        ''' <summary>
        ''' This value is stored but never read in this stub, and no item image is drawn.
        ''' </summary>
        Public Property ImageToTextDistance As Integer
    End Class

    Public Class EmptySpaceItem
        Inherits BaseLayoutItem
        ''' <summary>
        ''' No hot-track highlight is drawn in this stub, whatever this is set to.
        ''' </summary>
        Public Property AllowHotTrack As Boolean
        Public Property SizeConstraintsType As SizeConstraintsType
    End Class

    Public Class LayoutControlGroup
        Inherits BaseLayoutItem
        Public Sub New()
            Items = New LayoutItemCollection(Me)
        End Sub
        Public ReadOnly Property Items As LayoutItemCollection
        Public Property GroupBordersVisible As Boolean = True
        ''' <summary>
        ''' ExpandButtonVisible, EnableIndentsWithoutBorders and BestFitWeight are only stored here.
        ''' No expand button is drawn, and ArrangeItem ignores all three.
        ''' </summary>
        Public Property ExpandButtonVisible As Boolean
        Public Property EnableIndentsWithoutBorders As Global.DevExpress.Utils.DefaultBoolean = Global.DevExpress.Utils.DefaultBoolean.Default
        Public Property BestFitWeight As Integer
        Public ReadOnly Property AppearanceItemCaption As New Global.DevExpress.Utils.AppearanceObject
    End Class

    Public Class TabbedControlGroup
        Inherits BaseLayoutItem
        Private selPage As LayoutControlGroup
        Private selIndex As Integer

        Public Sub New()
            TabPages = New LayoutItemCollection(Me)
        End Sub
        Public ReadOnly Property TabPages As LayoutItemCollection

        ' The last of SelectedTabPage / SelectedTabPageIndex to be set wins (the designers set both, pages later).
        Public Property SelectedTabPage As LayoutControlGroup
            Get
                If selPage IsNot Nothing AndAlso TabPages.Contains(selPage) Then Return selPage
                If selIndex >= 0 AndAlso selIndex < TabPages.Count Then Return TryCast(TabPages(selIndex), LayoutControlGroup)
                Return Nothing
            End Get
            Set(value As LayoutControlGroup)
                selPage = value
                RequestLayout()
            End Set
        End Property

        Public Property SelectedTabPageIndex As Integer
            Get
                If selPage IsNot Nothing AndAlso TabPages.Contains(selPage) Then Return TabPages.IndexOf(selPage)
                Return selIndex
            End Get
            Set(value As Integer)
                selIndex = value
                selPage = Nothing
                RequestLayout()
            End Set
        End Property

        Friend Sub SelectFirstVisible()
            For Each p In TabPages
                If Not p.Hidden Then
                    SelectedTabPage = TryCast(p, LayoutControlGroup)
                    Return
                End If
            Next
        End Sub
    End Class

    Public Class LayoutOptionsView
        ''' <summary>
        ''' The focused item is never highlighted in this stub, unlike DevExpress when this is true.
        ''' </summary>
        Public Property HighlightFocusedItem As Boolean
    End Class

    Public Class LayoutOptionsFocus
        Public Property AllowFocusGroups As Boolean = True
        Public Property AllowFocusTabbedGroups As Boolean = True
    End Class

    Public Class LayoutOptionsCustomizationForm
        Public Property DesignTimeCustomizationFormPositionAndSize As Rectangle
    End Class

    Public Class LayoutControl
        Inherits ContainerControl
        Implements ISupportInitialize

        Private Const CaptionHeight As Integer = 22
        Private Const TabHeight As Integer = 22
        Private fRoot As LayoutControlGroup
        Private arranging As Boolean
        Private ReadOnly frames As New List(Of Tuple(Of Rectangle, String, Font))
        Private ReadOnly labels As New List(Of Tuple(Of Rectangle, String))
        Private ReadOnly tabs As New List(Of Tuple(Of Rectangle, TabbedControlGroup, Integer, Boolean))

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Public ReadOnly Property OptionsView As New LayoutOptionsView
        Public ReadOnly Property OptionsFocus As New LayoutOptionsFocus
        Public ReadOnly Property OptionsCustomizationForm As New LayoutOptionsCustomizationForm

        Public Property Root As LayoutControlGroup
            Get
                Return fRoot
            End Get
            Set(value As LayoutControlGroup)
                If fRoot IsNot Nothing Then fRoot.OwnerControl = Nothing
                fRoot = value
                If value IsNot Nothing Then value.OwnerControl = Me
                RequestLayout()
            End Set
        End Property

        ' Every layout item, nested groups, tabbed groups and tab pages included (Root first).
        Public ReadOnly Property Items As List(Of BaseLayoutItem)
            Get
                Dim result As New List(Of BaseLayoutItem)
                If fRoot IsNot Nothing Then Collect(fRoot, result)
                Return result
            End Get
        End Property

        Private Shared Sub Collect(item As BaseLayoutItem, result As List(Of BaseLayoutItem))
            result.Add(item)
            Dim g = TryCast(item, LayoutControlGroup)
            If g IsNot Nothing Then
                For Each c In g.Items
                    Collect(c, result)
                Next
            End If
            Dim t = TryCast(item, TabbedControlGroup)
            If t IsNot Nothing Then
                For Each c In t.TabPages
                    Collect(c, result)
                Next
            End If
        End Sub

        ''' <summary>
        ''' BeginInit does nothing in this stub, so every change made between BeginInit and EndInit
        ''' runs a full layout. DevExpress holds layout updates until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            RequestLayout()
        End Sub

        Friend Sub RequestLayout()
            PerformLayout()
            Invalidate()
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If arranging OrElse fRoot Is Nothing Then Return
            arranging = True
            Try
                frames.Clear()
                labels.Clear()
                tabs.Clear()
                Dim design = If(fRoot.Size.IsEmpty, ClientSize, fRoot.Size)
                ArrangeItem(fRoot, ClientRectangle, design, True)
            Finally
                arranging = False
            End Try
        End Sub

        ' r is the item's place in this control; design is its designer size (used to tell which children
        ' reach its right/bottom edge and so stretch with it).
        Private Sub ArrangeItem(item As BaseLayoutItem, r As Rectangle, design As Size, visible As Boolean)
            visible = visible AndAlso Not item.Hidden
            Dim pad = item.Padding
            If TypeOf item Is LayoutControlItem Then
                Dim c = DirectCast(item, LayoutControlItem).Control
                If c Is Nothing Then Return
                If Not visible Then
                    c.Visible = False
                    Return
                End If
                Dim inner As New Rectangle(r.X + pad.Left, r.Y + pad.Top, r.Width - pad.Left - pad.Right, r.Height - pad.Top - pad.Bottom)
                If item.TextVisible AndAlso item.Text <> "" Then
                    Dim tw = Math.Max(item.TextSize.Width, TextRenderer.MeasureText(item.Text, Font).Width)
                    labels.Add(Tuple.Create(New Rectangle(inner.X, inner.Y, tw, inner.Height), item.Text))
                    Dim shift = tw + DirectCast(item, LayoutControlItem).TextToControlDistance
                    inner = New Rectangle(inner.X + shift, inner.Y, inner.Width - shift, inner.Height)
                End If
                ' Single-line items keep the control's own height (an editor in a 25-pixel row).
                Dim h = If(inner.Height <= 30, Math.Min(c.Height, inner.Height), inner.Height)
                c.Bounds = New Rectangle(inner.X, inner.Y, Math.Max(0, inner.Width), Math.Max(0, h))
                c.Visible = True
            ElseIf TypeOf item Is TabbedControlGroup Then
                Dim t = DirectCast(item, TabbedControlGroup)
                Dim client As New Rectangle(r.X + 4, r.Y + TabHeight + 4, r.Width - 8, r.Height - TabHeight - 8)
                Dim selected = t.SelectedTabPage
                If selected IsNot Nothing AndAlso selected.Hidden Then
                    t.SelectFirstVisible()
                    selected = t.SelectedTabPage
                End If
                If visible Then frames.Add(Tuple.Create(New Rectangle(client.X - 2, client.Y - 2, client.Width + 4, client.Height + 4), CStr(Nothing), CType(Nothing, Font)))
                Dim x = r.X + 4
                For i = 0 To t.TabPages.Count - 1
                    Dim page = t.TabPages(i)
                    If visible AndAlso Not page.Hidden Then
                        Dim w = TextRenderer.MeasureText(page.Text, Font).Width + 16
                        tabs.Add(Tuple.Create(New Rectangle(x, r.Y + 2, w, TabHeight), t, i, page Is selected))
                        x += w + 2
                    End If
                    ArrangeItem(page, client, page.Size, visible AndAlso page Is selected)
                Next
            ElseIf TypeOf item Is LayoutControlGroup Then
                Dim g = DirectCast(item, LayoutControlGroup)
                Dim client As Rectangle
                Dim designClient As Size
                If TypeOf g.ParentItem Is TabbedControlGroup Then
                    client = r
                    designClient = design
                ElseIf g.GroupBordersVisible Then
                    Dim f = If(g.AppearanceItemCaption.Options.UseFont, g.AppearanceItemCaption.Font, Nothing)
                    If visible Then frames.Add(Tuple.Create(r, If(g.TextVisible, g.Text, Nothing), f))
                    Dim dl = 3 + pad.Left, dr = 3 + pad.Right, dt = CaptionHeight + pad.Top, db = 3 + pad.Bottom
                    client = New Rectangle(r.X + dl, r.Y + dt, r.Width - dl - dr, r.Height - dt - db)
                    designClient = New Size(design.Width - dl - dr, design.Height - dt - db)
                Else
                    client = New Rectangle(r.X + pad.Left, r.Y + pad.Top, r.Width - pad.Left - pad.Right, r.Height - pad.Top - pad.Bottom)
                    designClient = New Size(design.Width - pad.Left - pad.Right, design.Height - pad.Top - pad.Bottom)
                End If
                For Each child In g.Items
                    Dim cx = child.Location.X, cy = child.Location.Y
                    Dim cw = child.Size.Width, ch = child.Size.Height
                    If cx + cw >= designClient.Width - 2 Then cw = client.Width - cx
                    If cy + ch >= designClient.Height - 2 Then ch = client.Height - cy
                    Dim cr = Rectangle.Intersect(New Rectangle(client.X + cx, client.Y + cy, Math.Max(0, cw), Math.Max(0, ch)), client)
                    ArrangeItem(child, cr, child.Size, visible)
                Next
            End If
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            For Each f In frames
                Dim r = f.Item1
                If f.Item2 IsNot Nothing Then
                    Dim cap As New Rectangle(r.X, r.Y, r.Width - 1, CaptionHeight - 2)
                    g.FillRectangle(SystemBrushes.ControlLight, cap)
                    TextRenderer.DrawText(g, f.Item2, If(f.Item3, Font), cap, ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
                End If
                g.DrawRectangle(SystemPens.ControlDark, r.X, r.Y, r.Width - 1, r.Height - 1)
            Next
            For Each l In labels
                TextRenderer.DrawText(g, l.Item2, Font, l.Item1, ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.SingleLine)
            Next
            Using bold As New Font(Font, FontStyle.Bold)
                For Each t In tabs
                    Dim r = t.Item1
                    g.FillRectangle(If(t.Item4, SystemBrushes.Window, SystemBrushes.Control), r)
                    g.DrawRectangle(SystemPens.ControlDark, r.X, r.Y, r.Width - 1, r.Height - 1)
                    TextRenderer.DrawText(g, t.Item2.TabPages(t.Item3).Text, If(t.Item4, bold, Font), r, ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.HorizontalCenter)
                Next
            End Using
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            For Each t In tabs
                If t.Item1.Contains(e.Location) Then
                    t.Item2.SelectedTabPageIndex = t.Item3
                    Return
                End If
            Next
        End Sub
    End Class
End Namespace
