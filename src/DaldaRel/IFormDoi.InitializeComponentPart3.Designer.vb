Namespace DaldaRel
Partial Public Class IFormDoi
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IFormDoi))
        '
        'LayoutControlItem17
        '
        Me.LayoutControlItem17.Text = "LayoutControlItem17"
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem17.TextToControlDistance = 0
        Me.LayoutControlItem17.TextVisible = False
        '
        'LayoutControlGroupDs4
        '
        Me.LayoutControlGroupDs4.CustomizationFormText = "Ds4"
        Me.LayoutControlGroupDs4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem18})
        Me.LayoutControlGroupDs4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroupDs4.Name = "LayoutControlGroupDs4"
        Me.LayoutControlGroupDs4.Size = New System.Drawing.Size(342, 499)
        Me.LayoutControlGroupDs4.Text = "Ds4"
        '
        'LayoutControlItem18
        '
        Me.LayoutControlItem18.Control = Me.IGridControlDs04
        Me.LayoutControlItem18.CustomizationFormText = "LayoutControlItem18"
        Me.LayoutControlItem18.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem18.Name = "LayoutControlItem18"
        Me.LayoutControlItem18.Size = New System.Drawing.Size(342, 499)
        Me.LayoutControlItem18.Text = "LayoutControlItem18"
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem18.TextToControlDistance = 0
        Me.LayoutControlItem18.TextVisible = False
        '
        'LayoutControlGroupDs5
        '
        Me.LayoutControlGroupDs5.CustomizationFormText = "Ds5"
        Me.LayoutControlGroupDs5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2})
        Me.LayoutControlGroupDs5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroupDs5.Name = "LayoutControlGroupDs5"
        Me.LayoutControlGroupDs5.Size = New System.Drawing.Size(342, 499)
        Me.LayoutControlGroupDs5.Text = "Ds5"
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.IGridControlDs05
        Me.LayoutControlItem2.CustomizationFormText = "LayoutControlItem2"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(342, 499)
        Me.LayoutControlItem2.Text = "LayoutControlItem2"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextToControlDistance = 0
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlGroupDs6
        '
        Me.LayoutControlGroupDs6.CustomizationFormText = "Ds6"
        Me.LayoutControlGroupDs6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem8})
        Me.LayoutControlGroupDs6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroupDs6.Name = "LayoutControlGroupDs6"
        Me.LayoutControlGroupDs6.Size = New System.Drawing.Size(342, 499)
        Me.LayoutControlGroupDs6.Text = "Ds6"
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.IGridControlDs06
        Me.LayoutControlItem8.CustomizationFormText = "LayoutControlItem8"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(342, 499)
        Me.LayoutControlItem8.Text = "LayoutControlItem8"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextToControlDistance = 0
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlGroupDs7
        '
        Me.LayoutControlGroupDs7.CustomizationFormText = "Ds7"
        Me.LayoutControlGroupDs7.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem9})
        Me.LayoutControlGroupDs7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroupDs7.Name = "LayoutControlGroupDs7"
        Me.LayoutControlGroupDs7.Size = New System.Drawing.Size(342, 499)
        Me.LayoutControlGroupDs7.Text = "Ds7"
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.IGridControlDs07
        Me.LayoutControlItem9.CustomizationFormText = "LayoutControlItem9"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(342, 499)
        Me.LayoutControlItem9.Text = "LayoutControlItem9"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextToControlDistance = 0
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.PopupContainerControl2)
        Me.LayoutControl1.Controls.Add(Me.IGridControlChiTiet06)
        Me.LayoutControl1.Controls.Add(Me.IGridControlChiTiet05)
        Me.LayoutControl1.Controls.Add(Me.IGridControlChiTiet04)
        Me.LayoutControl1.Controls.Add(Me.IGridControlChiTiet03)
        Me.LayoutControl1.Controls.Add(Me.IGridControlChiTiet02)
        Me.LayoutControl1.Controls.Add(Me.IGridControlChiTiet01)
        Me.LayoutControl1.Controls.Add(Me.RibbonControl1)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(370, 163, 250, 350)
        Me.LayoutControl1.OptionsFocus.AllowFocusGroups = False
        Me.LayoutControl1.OptionsFocus.AllowFocusTabbedGroups = False
        Me.LayoutControl1.OptionsView.HighlightFocusedItem = True
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(437, 558)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'PopupContainerControl2
        '
        Me.PopupContainerControl2.Controls.Add(Me.PopupContainerControl1)
        Me.PopupContainerControl2.Controls.Add(Me.IGridControlPopUp2)
        Me.PopupContainerControl2.Controls.Add(Me.RibbonControl3)
        Me.PopupContainerControl2.Location = New System.Drawing.Point(581, 153)
        Me.PopupContainerControl2.Name = "PopupContainerControl2"
        Me.PopupContainerControl2.Size = New System.Drawing.Size(697, 456)
        Me.PopupContainerControl2.TabIndex = 14
        '
        'PopupContainerControl1
        '
        Me.PopupContainerControl1.Controls.Add(Me.IGridControlPopUp1)
        Me.PopupContainerControl1.Controls.Add(Me.RibbonControl2)
        Me.PopupContainerControl1.Location = New System.Drawing.Point(8, 31)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Size = New System.Drawing.Size(704, 303)
        Me.PopupContainerControl1.TabIndex = 13
        '
        'IGridControlPopUp1
        '
        Me.IGridControlPopUp1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.IGridControlPopUp1.Location = New System.Drawing.Point(0, 25)
        Me.IGridControlPopUp1.MainView = Me.IGridViewPopUp1
        Me.IGridControlPopUp1.MenuManager = Me.RibbonControl
        Me.IGridControlPopUp1.Name = "IGridControlPopUp1"
        Me.IGridControlPopUp1.ShowGroupSummaryEditorItem = True
        Me.IGridControlPopUp1.Size = New System.Drawing.Size(704, 278)
        Me.IGridControlPopUp1.TabIndex = 5
        Me.IGridControlPopUp1.TabStop = False
        Me.IGridControlPopUp1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.IGridViewPopUp1})
        '
        'IGridViewPopUp1
        '
        Me.IGridViewPopUp1.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewPopUp1.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewPopUp1.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewPopUp1.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewPopUp1.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewPopUp1.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewPopUp1.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewPopUp1.GridControl = Me.IGridControlPopUp1
        Me.IGridViewPopUp1.IndicatorWidth = 55
        Me.IGridViewPopUp1.Name = "IGridViewPopUp1"
        Me.IGridViewPopUp1.OptionsFind.AlwaysVisible = True
        Me.IGridViewPopUp1.OptionsFind.FindDelay = 100
        Me.IGridViewPopUp1.OptionsFind.FindMode = DevExpress.XtraEditors.FindMode.Always
        Me.IGridViewPopUp1.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewPopUp1.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewPopUp1.OptionsView.ColumnAutoWidth = False
        Me.IGridViewPopUp1.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewPopUp1.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewPopUp1.OptionsView.ShowDetailButtons = False
        Me.IGridViewPopUp1.OptionsView.ShowFooter = True
        '
        'RibbonControl2
        '
        Me.RibbonControl2.ExpandCollapseItem.Id = 0
        Me.RibbonControl2.ExpandCollapseItem.Name = ""
        Me.RibbonControl2.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl2.ExpandCollapseItem, Me.BarButtonItemLuuPopUp1, Me.BarButtonItemDauPopUp1, Me.BarButtonItemPreviousPopUp1, Me.BarButtonItemNextPopUp1, Me.BarButtonItemLastPopUp1, Me.BarButtonItemThoatPopUp1, Me.BarEditItemPopUp2_2, Me.BarEditItemPopUp2_1, Me.BarStaticItem1})
        Me.RibbonControl2.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl2.MaxItemId = 21
        Me.RibbonControl2.Name = "RibbonControl2"
        Me.RibbonControl2.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1, Me.RepositoryItemTextEdit2})
        Me.RibbonControl2.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Show
        Me.RibbonControl2.Size = New System.Drawing.Size(704, 25)
        Me.RibbonControl2.Toolbar.ItemLinks.Add(Me.BarButtonItemLuuPopUp1)
        Me.RibbonControl2.Toolbar.ItemLinks.Add(Me.BarButtonItemDauPopUp1)
        Me.RibbonControl2.Toolbar.ItemLinks.Add(Me.BarButtonItemPreviousPopUp1)
        Me.RibbonControl2.Toolbar.ItemLinks.Add(Me.BarButtonItemNextPopUp1)
        Me.RibbonControl2.Toolbar.ItemLinks.Add(Me.BarButtonItemLastPopUp1)
        Me.RibbonControl2.Toolbar.ItemLinks.Add(Me.BarButtonItemThoatPopUp1)
        Me.RibbonControl2.Toolbar.ItemLinks.Add(Me.BarEditItemPopUp2_2)
        Me.RibbonControl2.Toolbar.ItemLinks.Add(Me.BarEditItemPopUp2_1)
        Me.RibbonControl2.Toolbar.ItemLinks.Add(Me.BarStaticItem1)
        Me.RibbonControl2.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Above
        '
        'BarButtonItemLuuPopUp1
        '
        Me.BarButtonItemLuuPopUp1.Caption = "LƯU"
        Me.BarButtonItemLuuPopUp1.Glyph = CType(resources.GetObject("BarButtonItemLuuPopUp1.Glyph"), System.Drawing.Image)
        Me.BarButtonItemLuuPopUp1.Id = 1
        Me.BarButtonItemLuuPopUp1.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys))
        Me.BarButtonItemLuuPopUp1.Name = "BarButtonItemLuuPopUp1"
        '
        'BarButtonItemDauPopUp1
        '
        Me.BarButtonItemDauPopUp1.Caption = "ĐẦU TIÊN"
        Me.BarButtonItemDauPopUp1.Glyph = CType(resources.GetObject("BarButtonItemDauPopUp1.Glyph"), System.Drawing.Image)
        Me.BarButtonItemDauPopUp1.Id = 8
        Me.BarButtonItemDauPopUp1.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Up), System.Windows.Forms.Keys))
        Me.BarButtonItemDauPopUp1.Name = "BarButtonItemDauPopUp1"
        '
        'BarButtonItemPreviousPopUp1
        '
        Me.BarButtonItemPreviousPopUp1.Caption = "TRƯỚC"
        Me.BarButtonItemPreviousPopUp1.Glyph = CType(resources.GetObject("BarButtonItemPreviousPopUp1.Glyph"), System.Drawing.Image)
        Me.BarButtonItemPreviousPopUp1.Id = 9
        Me.BarButtonItemPreviousPopUp1.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys))
        Me.BarButtonItemPreviousPopUp1.Name = "BarButtonItemPreviousPopUp1"
        '
        'BarButtonItemNextPopUp1
        '
        Me.BarButtonItemNextPopUp1.Caption = "SAU"
        Me.BarButtonItemNextPopUp1.Glyph = CType(resources.GetObject("BarButtonItemNextPopUp1.Glyph"), System.Drawing.Image)
        Me.BarButtonItemNextPopUp1.Id = 10
        Me.BarButtonItemNextPopUp1.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys))
        Me.BarButtonItemNextPopUp1.Name = "BarButtonItemNextPopUp1"
        '
        'BarButtonItemLastPopUp1
        '
        Me.BarButtonItemLastPopUp1.Caption = "CUỐI CÙNG"
        Me.BarButtonItemLastPopUp1.Glyph = CType(resources.GetObject("BarButtonItemLastPopUp1.Glyph"), System.Drawing.Image)
        Me.BarButtonItemLastPopUp1.Id = 11
        Me.BarButtonItemLastPopUp1.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Down), System.Windows.Forms.Keys))
        Me.BarButtonItemLastPopUp1.Name = "BarButtonItemLastPopUp1"
        '
        'BarButtonItemThoatPopUp1
        '
        Me.BarButtonItemThoatPopUp1.Caption = "THOÁT"
        Me.BarButtonItemThoatPopUp1.Glyph = CType(resources.GetObject("BarButtonItemThoatPopUp1.Glyph"), System.Drawing.Image)
        Me.BarButtonItemThoatPopUp1.Id = 15
        Me.BarButtonItemThoatPopUp1.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys))
        Me.BarButtonItemThoatPopUp1.Name = "BarButtonItemThoatPopUp1"
        '
        'BarEditItemPopUp2_2
        '
        Me.BarEditItemPopUp2_2.Caption = "BarEditItemPopup2_2"
        Me.BarEditItemPopUp2_2.Edit = Me.RepositoryItemTextEdit1
        Me.BarEditItemPopUp2_2.Id = 18
        Me.BarEditItemPopUp2_2.Name = "BarEditItemPopUp2_2"
        Me.BarEditItemPopUp2_2.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'BarEditItemPopUp2_1
        '
        Me.BarEditItemPopUp2_1.Caption = "BarEditItemPopUp2_1"
        Me.BarEditItemPopUp2_1.Edit = Me.RepositoryItemTextEdit2
        Me.BarEditItemPopUp2_1.Id = 19
        Me.BarEditItemPopUp2_1.Name = "BarEditItemPopUp2_1"
        Me.BarEditItemPopUp2_1.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "BarStaticItemPopup2"
        Me.BarStaticItem1.Id = 20
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.TextAlignment = System.Drawing.StringAlignment.Near
        Me.BarStaticItem1.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'IGridControlPopUp2
        '
        Me.IGridControlPopUp2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.IGridControlPopUp2.Location = New System.Drawing.Point(0, 25)
        Me.IGridControlPopUp2.MainView = Me.IGridViewPopUp2
        Me.IGridControlPopUp2.MenuManager = Me.RibbonControl
        Me.IGridControlPopUp2.Name = "IGridControlPopUp2"
        Me.IGridControlPopUp2.ShowGroupSummaryEditorItem = True
        Me.IGridControlPopUp2.Size = New System.Drawing.Size(697, 431)
        Me.IGridControlPopUp2.TabIndex = 5
        Me.IGridControlPopUp2.TabStop = False
        Me.IGridControlPopUp2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.IGridViewPopUp2})
        '
        'IGridViewPopUp2
        '
        Me.IGridViewPopUp2.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewPopUp2.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewPopUp2.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewPopUp2.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewPopUp2.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewPopUp2.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewPopUp2.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewPopUp2.GridControl = Me.IGridControlPopUp2
        Me.IGridViewPopUp2.IndicatorWidth = 55
        Me.IGridViewPopUp2.Name = "IGridViewPopUp2"
        Me.IGridViewPopUp2.OptionsFind.AlwaysVisible = True
        Me.IGridViewPopUp2.OptionsFind.FindDelay = 100
        Me.IGridViewPopUp2.OptionsFind.FindMode = DevExpress.XtraEditors.FindMode.Always
        Me.IGridViewPopUp2.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewPopUp2.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewPopUp2.OptionsView.ColumnAutoWidth = False
        Me.IGridViewPopUp2.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewPopUp2.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewPopUp2.OptionsView.ShowDetailButtons = False
        Me.IGridViewPopUp2.OptionsView.ShowFooter = True
        '
        'RibbonControl3
        '
        Me.RibbonControl3.ExpandCollapseItem.Id = 0
        Me.RibbonControl3.ExpandCollapseItem.Name = ""
        Me.RibbonControl3.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl3.ExpandCollapseItem, Me.BarButtonItemLuuPopUp2, Me.BarButtonItemFirstPopUp2, Me.BarButtonItemPreviousPopUp2, Me.BarButtonItemNextPopUp2, Me.BarButtonItemLastPopUp2, Me.BarButtonItemThoatPopUp2, Me.BarEditItemPopup1_1, Me.BarEditItemPopup1_2, Me.BarStaticItemPopup1})
        Me.RibbonControl3.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl3.MaxItemId = 21
        Me.RibbonControl3.Name = "RibbonControl3"
        Me.RibbonControl3.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit3, Me.RepositoryItemTextEdit4})
        Me.RibbonControl3.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Show
        Me.RibbonControl3.Size = New System.Drawing.Size(697, 25)
        Me.RibbonControl3.Toolbar.ItemLinks.Add(Me.BarButtonItemLuuPopUp2)
        Me.RibbonControl3.Toolbar.ItemLinks.Add(Me.BarButtonItemFirstPopUp2)
        Me.RibbonControl3.Toolbar.ItemLinks.Add(Me.BarButtonItemPreviousPopUp2)
        Me.RibbonControl3.Toolbar.ItemLinks.Add(Me.BarButtonItemNextPopUp2)
        Me.RibbonControl3.Toolbar.ItemLinks.Add(Me.BarButtonItemLastPopUp2)
        Me.RibbonControl3.Toolbar.ItemLinks.Add(Me.BarButtonItemThoatPopUp2)
        Me.RibbonControl3.Toolbar.ItemLinks.Add(Me.BarEditItemPopup1_1)
        Me.RibbonControl3.Toolbar.ItemLinks.Add(Me.BarEditItemPopup1_2)
        Me.RibbonControl3.Toolbar.ItemLinks.Add(Me.BarStaticItemPopup1)
        Me.RibbonControl3.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Above
        '
        'BarButtonItemLuuPopUp2
        '
        Me.BarButtonItemLuuPopUp2.Caption = "LƯU"
        Me.BarButtonItemLuuPopUp2.Glyph = CType(resources.GetObject("BarButtonItemLuuPopUp2.Glyph"), System.Drawing.Image)
        Me.BarButtonItemLuuPopUp2.Id = 1
        Me.BarButtonItemLuuPopUp2.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys))
        Me.BarButtonItemLuuPopUp2.Name = "BarButtonItemLuuPopUp2"
        '
        'BarButtonItemFirstPopUp2
        '
        Me.BarButtonItemFirstPopUp2.Caption = "ĐẦU TIÊN"
        Me.BarButtonItemFirstPopUp2.Glyph = CType(resources.GetObject("BarButtonItemFirstPopUp2.Glyph"), System.Drawing.Image)
        Me.BarButtonItemFirstPopUp2.Id = 8
        Me.BarButtonItemFirstPopUp2.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Up), System.Windows.Forms.Keys))
        Me.BarButtonItemFirstPopUp2.Name = "BarButtonItemFirstPopUp2"
        '
        'BarButtonItemPreviousPopUp2
        '
        Me.BarButtonItemPreviousPopUp2.Caption = "TRƯỚC"
        Me.BarButtonItemPreviousPopUp2.Glyph = CType(resources.GetObject("BarButtonItemPreviousPopUp2.Glyph"), System.Drawing.Image)
        Me.BarButtonItemPreviousPopUp2.Id = 9
        Me.BarButtonItemPreviousPopUp2.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys))
        Me.BarButtonItemPreviousPopUp2.Name = "BarButtonItemPreviousPopUp2"
        '
        'BarButtonItemNextPopUp2
        '
        Me.BarButtonItemNextPopUp2.Caption = "SAU"
        Me.BarButtonItemNextPopUp2.Glyph = CType(resources.GetObject("BarButtonItemNextPopUp2.Glyph"), System.Drawing.Image)
        Me.BarButtonItemNextPopUp2.Id = 10
        Me.BarButtonItemNextPopUp2.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys))
        Me.BarButtonItemNextPopUp2.Name = "BarButtonItemNextPopUp2"
        '
        'BarButtonItemLastPopUp2
        '
        Me.BarButtonItemLastPopUp2.Caption = "CUỐI CÙNG"
        Me.BarButtonItemLastPopUp2.Glyph = CType(resources.GetObject("BarButtonItemLastPopUp2.Glyph"), System.Drawing.Image)
        Me.BarButtonItemLastPopUp2.Id = 11
        Me.BarButtonItemLastPopUp2.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Down), System.Windows.Forms.Keys))
        Me.BarButtonItemLastPopUp2.Name = "BarButtonItemLastPopUp2"
        '
        'BarButtonItemThoatPopUp2
        '
        Me.BarButtonItemThoatPopUp2.Caption = "THOÁT"
        Me.BarButtonItemThoatPopUp2.Glyph = CType(resources.GetObject("BarButtonItemThoatPopUp2.Glyph"), System.Drawing.Image)
        Me.BarButtonItemThoatPopUp2.Id = 15
        Me.BarButtonItemThoatPopUp2.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys))
        Me.BarButtonItemThoatPopUp2.Name = "BarButtonItemThoatPopUp2"
        '
        'BarEditItemPopup1_1
        '
        Me.BarEditItemPopup1_1.Caption = "BarEditItemPopup1_1"
        Me.BarEditItemPopup1_1.Edit = Me.RepositoryItemTextEdit3
        Me.BarEditItemPopup1_1.Id = 18
        Me.BarEditItemPopup1_1.Name = "BarEditItemPopup1_1"
        Me.BarEditItemPopup1_1.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'BarEditItemPopup1_2
        '
        Me.BarEditItemPopup1_2.Caption = "BarEditItemPopup1_2"
        Me.BarEditItemPopup1_2.Edit = Me.RepositoryItemTextEdit4
        Me.BarEditItemPopup1_2.Id = 19
        Me.BarEditItemPopup1_2.Name = "BarEditItemPopup1_2"
        Me.BarEditItemPopup1_2.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'RepositoryItemTextEdit4
        '
        Me.RepositoryItemTextEdit4.AutoHeight = False
        Me.RepositoryItemTextEdit4.Name = "RepositoryItemTextEdit4"
        '
        'BarStaticItemPopup1
        '
        Me.BarStaticItemPopup1.Caption = "BarStaticItemPopup1"
        Me.BarStaticItemPopup1.Id = 20
        Me.BarStaticItemPopup1.Name = "BarStaticItemPopup1"
        Me.BarStaticItemPopup1.TextAlignment = System.Drawing.StringAlignment.Near
        Me.BarStaticItemPopup1.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'IGridControlChiTiet06
        '
        Me.IGridControlChiTiet06.ExternalRepository = Me.PersistentRepository1
        Me.IGridControlChiTiet06.Location = New System.Drawing.Point(11, 114)
        Me.IGridControlChiTiet06.MainView = Me.IGridViewChiTiet06
        Me.IGridControlChiTiet06.MenuManager = Me.RibbonControl
        Me.IGridControlChiTiet06.Name = "IGridControlChiTiet06"
        Me.IGridControlChiTiet06.ShowGroupSummaryEditorItem = True
        Me.IGridControlChiTiet06.Size = New System.Drawing.Size(415, 433)
        Me.IGridControlChiTiet06.TabIndex = 10
        Me.IGridControlChiTiet06.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.IGridViewChiTiet06})
        '
        'IGridViewChiTiet06
        '
        Me.IGridViewChiTiet06.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewChiTiet06.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewChiTiet06.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewChiTiet06.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewChiTiet06.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewChiTiet06.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewChiTiet06.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewChiTiet06.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.controlValue1ChiTiet06, Me.controlValue2ChiTiet06, Me.controlValue3ChiTiet06, Me.controlValue4ChiTiet06, Me.colEx1ChiTiet06, Me.colEx2ChiTiet06, Me.colEx3ChiTiet06, Me.colEx4ChiTiet06, Me.colEx5ChiTiet06, Me.colEx6ChiTiet06, Me.colEx7ChiTiet06, Me.colEx8ChiTiet06})
        Me.IGridViewChiTiet06.GridControl = Me.IGridControlChiTiet06
        Me.IGridViewChiTiet06.IndicatorWidth = 55
        Me.IGridViewChiTiet06.Name = "IGridViewChiTiet06"
        Me.IGridViewChiTiet06.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewChiTiet06.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewChiTiet06.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewChiTiet06.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewChiTiet06.OptionsView.ShowFooter = True
        Me.IGridViewChiTiet06.OptionsView.ShowGroupPanel = False
        '
        'controlValue1ChiTiet06
        '
        Me.controlValue1ChiTiet06.Caption = "controlValue1ChiTiet06"
        Me.controlValue1ChiTiet06.Name = "controlValue1ChiTiet06"
        '
        'controlValue2ChiTiet06
        '
        Me.controlValue2ChiTiet06.Caption = "controlValue2ChiTiet06"
        Me.controlValue2ChiTiet06.Name = "controlValue2ChiTiet06"
        '
        'controlValue3ChiTiet06
        '
        Me.controlValue3ChiTiet06.Caption = "controlValue3ChiTiet06"
        Me.controlValue3ChiTiet06.Name = "controlValue3ChiTiet06"
        '
        'controlValue4ChiTiet06
        '
        Me.controlValue4ChiTiet06.Caption = "controlValue4ChiTiet06"
        Me.controlValue4ChiTiet06.Name = "controlValue4ChiTiet06"
        '
        'colEx1ChiTiet06
        '
        Me.colEx1ChiTiet06.Caption = "colEx1ChiTiet06"
        Me.colEx1ChiTiet06.Name = "colEx1ChiTiet06"
        '
        'colEx2ChiTiet06
        '
        Me.colEx2ChiTiet06.Caption = "colEx2ChiTiet06"
        Me.colEx2ChiTiet06.Name = "colEx2ChiTiet06"
        '
        'colEx3ChiTiet06
        '
        Me.colEx3ChiTiet06.Caption = "colEx3ChiTiet06"
        Me.colEx3ChiTiet06.Name = "colEx3ChiTiet06"
        '
        'colEx4ChiTiet06
        '
        Me.colEx4ChiTiet06.Caption = "colEx4ChiTiet06"
        Me.colEx4ChiTiet06.Name = "colEx4ChiTiet06"
        '
        'colEx5ChiTiet06
        '
        Me.colEx5ChiTiet06.Caption = "colEx5ChiTiet06"
        Me.colEx5ChiTiet06.Name = "colEx5ChiTiet06"
        '
        'colEx6ChiTiet06
        '
        Me.colEx6ChiTiet06.Caption = "colEx6ChiTiet06"
        Me.colEx6ChiTiet06.Name = "colEx6ChiTiet06"
        '
        'colEx7ChiTiet06
        '
        Me.colEx7ChiTiet06.Caption = "colEx7ChiTiet06"
        Me.colEx7ChiTiet06.Name = "colEx7ChiTiet06"
        '
        'colEx8ChiTiet06
        '
        Me.colEx8ChiTiet06.Caption = "colEx8ChiTiet06"
        Me.colEx8ChiTiet06.Name = "colEx8ChiTiet06"
        '
        'IGridControlChiTiet05
        '
        Me.IGridControlChiTiet05.ExternalRepository = Me.PersistentRepository1
        Me.IGridControlChiTiet05.Location = New System.Drawing.Point(11, 114)
        Me.IGridControlChiTiet05.MainView = Me.IGridViewChiTiet05
        Me.IGridControlChiTiet05.MenuManager = Me.RibbonControl
        Me.IGridControlChiTiet05.Name = "IGridControlChiTiet05"
        Me.IGridControlChiTiet05.ShowGroupSummaryEditorItem = True
        Me.IGridControlChiTiet05.Size = New System.Drawing.Size(415, 433)
        Me.IGridControlChiTiet05.TabIndex = 9
        Me.IGridControlChiTiet05.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.IGridViewChiTiet05})
        '
        'IGridViewChiTiet05
        '
        Me.IGridViewChiTiet05.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewChiTiet05.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewChiTiet05.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewChiTiet05.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewChiTiet05.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewChiTiet05.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewChiTiet05.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewChiTiet05.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.controlValue1Chitiet05, Me.controlValue2Chitiet05, Me.controlValue3Chitiet05, Me.controlValue4Chitiet05, Me.colEx1ChiTiet05, Me.colEx2ChiTiet05, Me.colEx3ChiTiet05, Me.colEx4ChiTiet05, Me.colEx5ChiTiet05, Me.colEx6ChiTiet05, Me.colEx7ChiTiet05, Me.colEx8ChiTiet05})
        Me.IGridViewChiTiet05.GridControl = Me.IGridControlChiTiet05
        Me.IGridViewChiTiet05.IndicatorWidth = 55
        Me.IGridViewChiTiet05.Name = "IGridViewChiTiet05"
        Me.IGridViewChiTiet05.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewChiTiet05.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewChiTiet05.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewChiTiet05.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewChiTiet05.OptionsView.ShowFooter = True
        Me.IGridViewChiTiet05.OptionsView.ShowGroupPanel = False
        '
        'controlValue1Chitiet05
        '
        Me.controlValue1Chitiet05.Caption = "controlValue1Chitiet05"
        Me.controlValue1Chitiet05.Name = "controlValue1Chitiet05"
        '
        'controlValue2Chitiet05
        '
        Me.controlValue2Chitiet05.Caption = "controlValue2Chitiet05"
        Me.controlValue2Chitiet05.Name = "controlValue2Chitiet05"
        '
        'controlValue3Chitiet05
        '
        Me.controlValue3Chitiet05.Caption = "controlValue3Chitiet05"
        Me.controlValue3Chitiet05.Name = "controlValue3Chitiet05"
        '
        'controlValue4Chitiet05
        '
        Me.controlValue4Chitiet05.Caption = "controlValue4Chitiet05"
        Me.controlValue4Chitiet05.Name = "controlValue4Chitiet05"
        '
        'colEx1ChiTiet05
        '
        Me.colEx1ChiTiet05.Caption = "colEx1ChiTiet05"
        Me.colEx1ChiTiet05.Name = "colEx1ChiTiet05"
        '
        'colEx2ChiTiet05
        '
        Me.colEx2ChiTiet05.Caption = "colEx2ChiTiet05"
        Me.colEx2ChiTiet05.Name = "colEx2ChiTiet05"
        '
        'colEx3ChiTiet05
        '
        Me.colEx3ChiTiet05.Caption = "colEx3ChiTiet05"
        Me.colEx3ChiTiet05.Name = "colEx3ChiTiet05"
        '
        'colEx4ChiTiet05
        '
        Me.colEx4ChiTiet05.Caption = "colEx4ChiTiet05"
        Me.colEx4ChiTiet05.Name = "colEx4ChiTiet05"
        '
        'colEx5ChiTiet05
        '
        Me.colEx5ChiTiet05.Caption = "colEx5ChiTiet05"
        Me.colEx5ChiTiet05.Name = "colEx5ChiTiet05"
        '
        'colEx6ChiTiet05
        '
        Me.colEx6ChiTiet05.Caption = "colEx6ChiTiet05"
        Me.colEx6ChiTiet05.Name = "colEx6ChiTiet05"
        '
        'colEx7ChiTiet05
        '
        Me.colEx7ChiTiet05.Caption = "colEx7ChiTiet05"
        Me.colEx7ChiTiet05.Name = "colEx7ChiTiet05"
        '
        'colEx8ChiTiet05
        '
        Me.colEx8ChiTiet05.Caption = "colEx8ChiTiet05"
        Me.colEx8ChiTiet05.Name = "colEx8ChiTiet05"
        '
        'IGridControlChiTiet04
        '
        Me.IGridControlChiTiet04.ExternalRepository = Me.PersistentRepository1
        Me.IGridControlChiTiet04.Location = New System.Drawing.Point(11, 114)
        Me.IGridControlChiTiet04.MainView = Me.IGridViewChiTiet04
        Me.IGridControlChiTiet04.MenuManager = Me.RibbonControl
        Me.IGridControlChiTiet04.Name = "IGridControlChiTiet04"
        Me.IGridControlChiTiet04.ShowGroupSummaryEditorItem = True
        Me.IGridControlChiTiet04.Size = New System.Drawing.Size(415, 433)
        Me.IGridControlChiTiet04.TabIndex = 8
        Me.IGridControlChiTiet04.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.IGridViewChiTiet04})
        '
        'IGridViewChiTiet04
        '
        Me.IGridViewChiTiet04.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewChiTiet04.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewChiTiet04.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewChiTiet04.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewChiTiet04.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewChiTiet04.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewChiTiet04.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewChiTiet04.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.controlValue1Chitiet04, Me.controlValue2Chitiet04, Me.controlValue3Chitiet04, Me.controlValue4Chitiet04, Me.colEx1ChiTiet04, Me.colEx2ChiTiet04, Me.colEx3ChiTiet04, Me.colEx4ChiTiet04, Me.colEx5ChiTiet04, Me.colEx6ChiTiet04, Me.colEx7ChiTiet04, Me.colEx8ChiTiet04})
        Me.IGridViewChiTiet04.GridControl = Me.IGridControlChiTiet04
        Me.IGridViewChiTiet04.IndicatorWidth = 55
        Me.IGridViewChiTiet04.Name = "IGridViewChiTiet04"
        Me.IGridViewChiTiet04.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewChiTiet04.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewChiTiet04.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewChiTiet04.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewChiTiet04.OptionsView.ShowFooter = True
        Me.IGridViewChiTiet04.OptionsView.ShowGroupPanel = False
        '
        'controlValue1Chitiet04
        '
        Me.controlValue1Chitiet04.Caption = "controlValue1Chitiet04"
        Me.controlValue1Chitiet04.Name = "controlValue1Chitiet04"
        '
        'controlValue2Chitiet04
        '
        Me.controlValue2Chitiet04.Caption = "controlValue2Chitiet04"
        Me.controlValue2Chitiet04.Name = "controlValue2Chitiet04"
        '
        'controlValue3Chitiet04
        '
        Me.controlValue3Chitiet04.Caption = "controlValue3Chitiet04"
        Me.controlValue3Chitiet04.Name = "controlValue3Chitiet04"
        '
        'controlValue4Chitiet04
        '
        Me.controlValue4Chitiet04.Caption = "controlValue4Chitiet04"
        Me.controlValue4Chitiet04.Name = "controlValue4Chitiet04"
        '
        'colEx1ChiTiet04
        '
        Me.colEx1ChiTiet04.Caption = "colEx1ChiTiet04"
        Me.colEx1ChiTiet04.Name = "colEx1ChiTiet04"
        '
        'colEx2ChiTiet04
        '
        Me.colEx2ChiTiet04.Caption = "colEx2ChiTiet04"
        Me.colEx2ChiTiet04.Name = "colEx2ChiTiet04"
        '
        'colEx3ChiTiet04
        '
        Me.colEx3ChiTiet04.Caption = "colEx3ChiTiet04"
        Me.colEx3ChiTiet04.Name = "colEx3ChiTiet04"
        '
        'colEx4ChiTiet04
        '
        Me.colEx4ChiTiet04.Caption = "colEx4ChiTiet04"
        Me.colEx4ChiTiet04.Name = "colEx4ChiTiet04"
        '
        'colEx5ChiTiet04
        '
        Me.colEx5ChiTiet04.Caption = "colEx5ChiTiet04"
        Me.colEx5ChiTiet04.Name = "colEx5ChiTiet04"
        '
        'colEx6ChiTiet04
        '
        Me.colEx6ChiTiet04.Caption = "colEx6ChiTiet04"
        Me.colEx6ChiTiet04.Name = "colEx6ChiTiet04"
        '
        'colEx7ChiTiet04
        '
        Me.colEx7ChiTiet04.Caption = "colEx7ChiTiet04"
        Me.colEx7ChiTiet04.Name = "colEx7ChiTiet04"
        '
        'colEx8ChiTiet04
        '
        Me.colEx8ChiTiet04.Caption = "colEx8ChiTiet04"
        Me.colEx8ChiTiet04.Name = "colEx8ChiTiet04"
        '
        'IGridControlChiTiet03
        '
        Me.IGridControlChiTiet03.ExternalRepository = Me.PersistentRepository1
        Me.IGridControlChiTiet03.Location = New System.Drawing.Point(11, 114)
        Me.IGridControlChiTiet03.MainView = Me.IGridViewChiTiet03
        Me.IGridControlChiTiet03.MenuManager = Me.RibbonControl
        Me.IGridControlChiTiet03.Name = "IGridControlChiTiet03"
        Me.IGridControlChiTiet03.ShowGroupSummaryEditorItem = True
        Me.IGridControlChiTiet03.Size = New System.Drawing.Size(415, 433)
        Me.IGridControlChiTiet03.TabIndex = 7
        Me.IGridControlChiTiet03.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.IGridViewChiTiet03})
        '
        'IGridViewChiTiet03
        '
        Me.IGridViewChiTiet03.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewChiTiet03.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewChiTiet03.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewChiTiet03.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewChiTiet03.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewChiTiet03.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewChiTiet03.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewChiTiet03.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.controlValue1Chitiet03, Me.controlValue2Chitiet03, Me.controlValue3Chitiet03, Me.controlValue4Chitiet03, Me.colEx1ChiTiet03, Me.colEx2ChiTiet03, Me.colEx3ChiTiet03, Me.colEx4ChiTiet03, Me.colEx5ChiTiet03, Me.colEx6ChiTiet03, Me.colEx7ChiTiet03, Me.colEx8ChiTiet03})
        Me.IGridViewChiTiet03.GridControl = Me.IGridControlChiTiet03
        Me.IGridViewChiTiet03.IndicatorWidth = 55
        Me.IGridViewChiTiet03.Name = "IGridViewChiTiet03"
        Me.IGridViewChiTiet03.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewChiTiet03.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewChiTiet03.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewChiTiet03.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewChiTiet03.OptionsView.ShowFooter = True
        Me.IGridViewChiTiet03.OptionsView.ShowGroupPanel = False
        '
        'controlValue1Chitiet03
        '
        Me.controlValue1Chitiet03.Caption = "controlValue1Chitiet03"
        Me.controlValue1Chitiet03.Name = "controlValue1Chitiet03"
        '
        'controlValue2Chitiet03
        '
        Me.controlValue2Chitiet03.Caption = "controlValue2Chitiet03"
        Me.controlValue2Chitiet03.Name = "controlValue2Chitiet03"
        '
        'controlValue3Chitiet03
        '
        Me.controlValue3Chitiet03.Caption = "controlValue3Chitiet03"
        Me.controlValue3Chitiet03.Name = "controlValue3Chitiet03"
        '
        'controlValue4Chitiet03
        '
        Me.controlValue4Chitiet03.Caption = "controlValue4Chitiet03"
        Me.controlValue4Chitiet03.Name = "controlValue4Chitiet03"
        '
        'colEx1ChiTiet03
        '
        Me.colEx1ChiTiet03.Caption = "colEx1ChiTiet03"
        Me.colEx1ChiTiet03.Name = "colEx1ChiTiet03"
        '
        'colEx2ChiTiet03
        '
        Me.colEx2ChiTiet03.Caption = "colEx2ChiTiet03"
        Me.colEx2ChiTiet03.Name = "colEx2ChiTiet03"
        '
        'colEx3ChiTiet03
        '
        Me.colEx3ChiTiet03.Caption = "colEx3ChiTiet03"
        Me.colEx3ChiTiet03.Name = "colEx3ChiTiet03"
        '
        'colEx4ChiTiet03
        '
        Me.colEx4ChiTiet03.Caption = "colEx4ChiTiet03"
        Me.colEx4ChiTiet03.Name = "colEx4ChiTiet03"
        '
        'colEx5ChiTiet03
        '
        Me.colEx5ChiTiet03.Caption = "colEx5ChiTiet03"
        Me.colEx5ChiTiet03.Name = "colEx5ChiTiet03"
        '
        'colEx6ChiTiet03
        '
        Me.colEx6ChiTiet03.Caption = "colEx6ChiTiet03"
        Me.colEx6ChiTiet03.Name = "colEx6ChiTiet03"
        '
        'colEx7ChiTiet03
        '
        Me.colEx7ChiTiet03.Caption = "colEx7ChiTiet03"
        Me.colEx7ChiTiet03.Name = "colEx7ChiTiet03"
        '
        'colEx8ChiTiet03
        '
        Me.colEx8ChiTiet03.Caption = "colEx8ChiTiet03"
        Me.colEx8ChiTiet03.Name = "colEx8ChiTiet03"
        '
        'IGridControlChiTiet02
        '
        Me.IGridControlChiTiet02.ExternalRepository = Me.PersistentRepository1
        Me.IGridControlChiTiet02.Location = New System.Drawing.Point(11, 114)
        Me.IGridControlChiTiet02.MainView = Me.IGridViewChiTiet02
        Me.IGridControlChiTiet02.MenuManager = Me.RibbonControl
        Me.IGridControlChiTiet02.Name = "IGridControlChiTiet02"
        Me.IGridControlChiTiet02.ShowGroupSummaryEditorItem = True
        Me.IGridControlChiTiet02.Size = New System.Drawing.Size(415, 433)
        Me.IGridControlChiTiet02.TabIndex = 6
        Me.IGridControlChiTiet02.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.IGridViewChiTiet02})
        '
        'IGridViewChiTiet02
        '
        Me.IGridViewChiTiet02.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
    End Sub
End Class
End Namespace
