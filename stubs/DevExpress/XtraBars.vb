' Stands in for DevExpress: DevExpress.XtraBars and DevExpress.XtraBars.Ribbon (bar items, a ribbon shown
' as a tool strip of its toolbar links, RibbonForm with item shortcuts).
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Ribbon

Namespace DevExpress.XtraBars
    Public Enum BarButtonStyle
        Check = 1
    End Enum

    Public Enum BarItemVisibility
        Never = 1
    End Enum

    Public Enum BarItemLinkAlignment
        Left = 1
    End Enum

    Public Enum BarItemPaintStyle
        CaptionGlyph = 1
    End Enum

    Public Class ItemClickEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    Public Class BarShortcut
        Public Sub New(key As Keys)
            Me.Key = key
        End Sub
        Public ReadOnly Property Key As Keys
    End Class

    Public Class BarItemAppearance
        Public ReadOnly Property Normal As New AppearanceObject
    End Class

    Public Class BarItem
        Inherits Component
        Private fCaption As String = ""
        Private fGlyph As Image
        Private fEnabled As Boolean = True
        Private fVisibility As BarItemVisibility

        Public Property Id As Integer
        Public Property Name As String
        Public Property ItemShortcut As BarShortcut
        Public Property RibbonStyle As RibbonItemStyles
        Public ReadOnly Property ItemAppearance As New BarItemAppearance

        Public Property Caption As String
            Get
                Return fCaption
            End Get
            Set(value As String)
                fCaption = value
                OnChanged()
            End Set
        End Property

        Public Property Glyph As Image
            Get
                Return fGlyph
            End Get
            Set(value As Image)
                fGlyph = value
                OnChanged()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return fEnabled
            End Get
            Set(value As Boolean)
                fEnabled = value
                OnChanged()
            End Set
        End Property

        Public Property Visibility As BarItemVisibility
            Get
                Return fVisibility
            End Get
            Set(value As BarItemVisibility)
                fVisibility = value
                OnChanged()
            End Set
        End Property

        Public Event ItemClick As ItemClickEventHandler
        Friend Event Changed As EventHandler
        Friend Event LinksChanged As EventHandler

        ' Like a WinForms button, a disabled item ignores the click.
        Public Sub PerformClick()
            If Enabled Then RaiseEvent ItemClick(Me, New ItemClickEventArgs())
        End Sub

        Protected Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Sub OnLinksChanged(sender As Object, e As EventArgs)
            RaiseEvent LinksChanged(Me, EventArgs.Empty)
        End Sub

        ' The items a container (group, link container) shows in its place; Nothing for a plain item.
        Friend Overridable Function LinkedItems() As IEnumerable(Of BarItem)
            Return Nothing
        End Function
    End Class

    Public Class BarButtonItem
        Inherits BarItem
        Public Property ActAsDropDown As Boolean
        ''' <summary>
        ''' There is no Down state here, so a Check button never toggles when clicked, unlike
        ''' DevExpress, where such a button flips its Down property.
        ''' </summary>
        Public Property ButtonStyle As BarButtonStyle
    End Class

    Public Class BarStaticItem
        Inherits BarItem
        Public Property TextAlignment As StringAlignment
        Public Property ShowImageInToolbar As Boolean = True
        Public Property Alignment As BarItemLinkAlignment
        Public Property PaintStyle As BarItemPaintStyle
    End Class

    ''' <summary>
    ''' No editor is ever shown: LinkedItems gives Nothing for this item, so the ribbon below makes
    ''' it a plain button, unlike DevExpress, which hosts the Edit repository item and keeps an
    ''' EditValue.
    ''' </summary>
    Public Class BarEditItem
        Inherits BarItem
        Public Property Edit As DevExpress.XtraEditors.Repository.RepositoryItem
    End Class

    Public Class BarButtonGroup
        Inherits BarItem
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
        Public Sub New()
            AddHandler ItemLinks.Changed, AddressOf OnLinksChanged
        End Sub
        Friend Overrides Function LinkedItems() As IEnumerable(Of BarItem)
            Return From l In ItemLinks Where l.Visible Select l.Item
        End Function
    End Class

    Public Class LinkPersistInfo
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
        Public ReadOnly Property Item As BarItem
    End Class

    Public Class LinksInfo
        Inherits Collections.ObjectModel.Collection(Of LinkPersistInfo)
        Friend Event Changed As EventHandler
        Public Sub AddRange(items As LinkPersistInfo())
            For Each i In items
                Add(i)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As LinkPersistInfo)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class BarLinkContainerItem
        Inherits BarItem
        Public ReadOnly Property LinksPersistInfo As New LinksInfo
        Public Sub New()
            AddHandler LinksPersistInfo.Changed, AddressOf OnLinksChanged
        End Sub
        Friend Overrides Function LinkedItems() As IEnumerable(Of BarItem)
            Return From l In LinksPersistInfo Select l.Item
        End Function
    End Class

    Public Class BarItemLink
        Friend Sub New(item As BarItem, beginGroup As Boolean, visible As Boolean)
            Me.Item = item
            Me.BeginGroup = beginGroup
            Me.Visible = visible
        End Sub
        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property BeginGroup As Boolean
        Public ReadOnly Property Visible As Boolean
    End Class

    Public Class BarItemLinkCollection
        Inherits Collections.ObjectModel.Collection(Of BarItemLink)
        Friend Event Changed As EventHandler

        Public Overloads Function Add(item As BarItem) As BarItemLink
            Return Add(item, False, "", "", True)
        End Function
        Public Overloads Function Add(item As BarItem, beginGroup As Boolean) As BarItemLink
            Return Add(item, beginGroup, "", "", True)
        End Function
        ''' <summary>
        ''' keyTip and dropDownKeyTip are dropped, unlike DevExpress, where the link keeps them as
        ''' its ribbon key tips.
        ''' </summary>
        Public Overloads Function Add(item As BarItem, beginGroup As Boolean, keyTip As String, dropDownKeyTip As String, visible As Boolean) As BarItemLink
            Dim link As New BarItemLink(item, beginGroup, visible)
            MyBase.Add(link)
            Return link
        End Function
        Protected Overrides Sub InsertItem(index As Integer, item As BarItemLink)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraBars.Ribbon
    Public Enum RibbonItemStyles
        Large = 1
    End Enum

    Public Enum ShowPageHeadersMode
        Show = 1
    End Enum

    Public Enum RibbonQuickAccessToolbarLocation
        Above = 1
    End Enum

    Public Class RibbonQuickAccessToolbar
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
    End Class

    ' A ribbon reduced to its quick-access toolbar: every toolbar link becomes a button of an inner ToolStrip
    ' (groups and link containers are expanded in place), kept in step with Caption/Glyph/Enabled/Visibility.
    Public Class RibbonControl
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly strip As New ToolStrip
        Private ReadOnly watched As New List(Of BarItem)

        Public Sub New()
            strip.Dock = DockStyle.Fill
            strip.GripStyle = ToolStripGripStyle.Hidden
            strip.ImageScalingSize = New Size(16, 16)
            Controls.Add(strip)
            Dock = DockStyle.Top
            Size = New Size(300, 49)
            ExpandCollapseItem = New BarButtonItem
            AddHandler Toolbar.ItemLinks.Changed, AddressOf Rebuild
        End Sub

        Public ReadOnly Property ExpandCollapseItem As BarItem
        ''' <summary>
        ''' Only toolbar links are drawn: there are no pages or groups as in DevExpress, so an item
        ''' that is only in Items never appears on screen, though ProcessShortcut still reaches it
        ''' through AllItems.
        ''' </summary>
        Public ReadOnly Property Items As New List(Of BarItem)
        Public ReadOnly Property RepositoryItems As New List(Of DevExpress.XtraEditors.Repository.RepositoryItem)
        Public ReadOnly Property Toolbar As New RibbonQuickAccessToolbar
        Public Property ToolbarLocation As RibbonQuickAccessToolbarLocation
        Public Property ShowPageHeadersMode As ShowPageHeadersMode
        Public Property MaxItemId As Integer
        Public Property StatusBar As RibbonStatusBar

        ' The tool strip that shows the toolbar (one ToolStripItem per shown bar item, its Tag = the BarItem).
        Public ReadOnly Property ToolStrip As ToolStrip
            Get
                Return strip
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Rebuild(Me, EventArgs.Empty)
        End Sub

        Private Sub Rebuild(sender As Object, e As EventArgs)
            For Each it In watched
                RemoveHandler it.Changed, AddressOf UpdateStates
                RemoveHandler it.LinksChanged, AddressOf Rebuild
            Next
            watched.Clear()
            owned.Clear()
            drawnGlyph.Clear()
            strip.Items.Clear()
            For Each link In Toolbar.ItemLinks
                If Not link.Visible Then Continue For
                If link.BeginGroup AndAlso strip.Items.Count > 0 Then strip.Items.Add(New ToolStripSeparator)
                AddItem(link.Item, New List(Of BarItem))
            Next
            UpdateStates(Me, EventArgs.Empty)
        End Sub

        Private Sub AddItem(item As BarItem, owners As List(Of BarItem))
            If item Is Nothing Then Return
            watched.Add(item)
            AddHandler item.Changed, AddressOf UpdateStates
            AddHandler item.LinksChanged, AddressOf Rebuild
            Dim children = item.LinkedItems()
            If children IsNot Nothing Then
                Dim chain As New List(Of BarItem)(owners)
                chain.Add(item)
                For Each c In children
                    AddItem(c, chain)
                Next
                Return
            End If
            Dim b As New ToolStripButton With {.Tag = item}
            owned(b) = owners
            ' A glyph button whose caption a static item of the same group already shows gets a drawn glyph.
            Dim group = owners.LastOrDefault()
            If TypeOf item Is BarButtonItem AndAlso group IsNot Nothing AndAlso group.LinkedItems().Any(Function(i) TypeOf i Is BarStaticItem AndAlso i.Caption = item.Caption) Then
                drawnGlyph.Add(b)
            End If
            AddHandler b.Click, Sub() item.PerformClick()
            strip.Items.Add(b)
        End Sub

        Private ReadOnly owned As New Dictionary(Of ToolStripItem, List(Of BarItem))
        Private ReadOnly drawnGlyph As New HashSet(Of ToolStripItem)

        Private Sub UpdateStates(sender As Object, e As EventArgs)
            For Each tsi As ToolStripItem In strip.Items
                Dim item = TryCast(tsi.Tag, BarItem)
                If item Is Nothing Then Continue For
                Dim chain As New List(Of BarItem)(owned(tsi))
                chain.Add(item)
                tsi.Enabled = chain.All(Function(i) i.Enabled)
                tsi.Available = chain.All(Function(i) i.Visibility <> BarItemVisibility.Never)
                tsi.Text = item.Caption
                tsi.ToolTipText = item.Caption
                Dim st = TryCast(item, BarStaticItem)
                Dim glyph = item.Glyph
                ' The drawn letter glyph exists only in this stub; DevExpress shows a button with
                ' no glyph as it is and draws no image for it.
                If glyph Is Nothing AndAlso drawnGlyph.Contains(tsi) Then glyph = Placeholder(item.Caption)
                Dim showImage = glyph IsNot Nothing AndAlso (st Is Nothing OrElse st.ShowImageInToolbar)
                tsi.Image = If(showImage, glyph, Nothing)
                tsi.DisplayStyle = If(showImage, ToolStripItemDisplayStyle.Image, ToolStripItemDisplayStyle.Text)
                Dim ap = item.ItemAppearance.Normal
                If ap.Options.UseFont AndAlso ap.Font IsNot Nothing Then tsi.Font = ap.Font
            Next
        End Sub

        ' Two rows of buttons when the ribbon is tall enough, else one row with an overflow menu.
        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            strip.LayoutStyle = If(Height >= 46, ToolStripLayoutStyle.Flow, ToolStripLayoutStyle.HorizontalStackWithOverflow)
            MyBase.OnLayout(e)
        End Sub

        Private Shared ReadOnly placeholders As New Dictionary(Of String, Image)

        ' A 16x16 glyph with the caption's first letter, for buttons whose image resource is missing.
        Private Shared Function Placeholder(caption As String) As Image
            Dim letter = If(String.IsNullOrEmpty(caption), "?", caption.Substring(0, 1))
            If Not placeholders.ContainsKey(letter) Then
                Dim bmp As New Bitmap(16, 16)
                Using g = Graphics.FromImage(bmp), f As New Font("Tahoma", 7.5!, FontStyle.Bold)
                    g.Clear(Color.SteelBlue)
                    TextRenderer.DrawText(g, letter, f, New Rectangle(0, 0, 16, 16), Color.White, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPadding)
                End Using
                placeholders(letter) = bmp
            End If
            Return placeholders(letter)
        End Function

        ' All items reachable from the ribbon: its Items and those linked on its toolbar.
        Private Function AllItems() As List(Of BarItem)
            Dim result As New List(Of BarItem)
            Dim todo As New List(Of BarItem)(Items)
            todo.AddRange(From l In Toolbar.ItemLinks Select l.Item)
            While todo.Count > 0
                Dim it = todo(0)
                todo.RemoveAt(0)
                If it Is Nothing OrElse result.Contains(it) Then Continue While
                result.Add(it)
                Dim children = it.LinkedItems()
                If children IsNot Nothing Then todo.AddRange(children)
            End While
            Return result
        End Function

        ' Clicks the enabled, visible item whose ItemShortcut is keyData on any visible ribbon under root.
        Public Shared Function ProcessShortcut(root As Control, keyData As Keys) As Boolean
            For Each c As Control In root.Controls
                Dim rc = TryCast(c, RibbonControl)
                If rc IsNot Nothing AndAlso rc.Visible Then
                    For Each it In rc.AllItems()
                        If it.ItemShortcut IsNot Nothing AndAlso it.ItemShortcut.Key = keyData AndAlso it.Enabled AndAlso it.Visibility <> BarItemVisibility.Never Then
                            it.PerformClick()
                            Return True
                        End If
                    Next
                End If
                If c.Visible AndAlso ProcessShortcut(c, keyData) Then Return True
            Next
            Return False
        End Function
    End Class

    ''' <summary>
    ''' This status bar holds no items and draws nothing, unlike DevExpress, whose RibbonStatusBar
    ''' shows its own ItemLinks.
    ''' </summary>
    Public Class RibbonStatusBar
        Inherits Control
        Public Sub New()
            Dock = DockStyle.Bottom
        End Sub
        Public Property Ribbon As RibbonControl
    End Class

    Public Class ApplicationMenu
        Inherits Component
        Implements ISupportInitialize
        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Public Property Name As String
        Public Property Ribbon As RibbonControl
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RibbonForm
        Inherits Form
        Public Property Ribbon As RibbonControl
        Public Property StatusBar As RibbonStatusBar

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
            If Global.DevExpress.XtraBars.Ribbon.RibbonControl.ProcessShortcut(Me, keyData) Then Return True
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function
    End Class
End Namespace
