Namespace DaldaRel
Partial Class IFormDoi
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IFormDoi))
        Me.IGridViewChiTiet02.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewChiTiet02.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewChiTiet02.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewChiTiet02.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewChiTiet02.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewChiTiet02.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewChiTiet02.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.controlValue1Chitiet02, Me.controlValue2Chitiet02, Me.controlValue3Chitiet02, Me.controlValue4Chitiet02, Me.colEx1ChiTiet02, Me.colEx2ChiTiet02, Me.colEx3ChiTiet02, Me.colEx4ChiTiet02, Me.colEx5ChiTiet02, Me.colEx6ChiTiet02, Me.colEx7ChiTiet02, Me.colEx8ChiTiet02})
        Me.IGridViewChiTiet02.GridControl = Me.IGridControlChiTiet02
        Me.IGridViewChiTiet02.IndicatorWidth = 55
        Me.IGridViewChiTiet02.Name = "IGridViewChiTiet02"
        Me.IGridViewChiTiet02.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewChiTiet02.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewChiTiet02.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewChiTiet02.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewChiTiet02.OptionsView.ShowFooter = True
        Me.IGridViewChiTiet02.OptionsView.ShowGroupPanel = False
        Me.controlValue1Chitiet02.Caption = "controlValue1Chitiet02"
        Me.controlValue1Chitiet02.Name = "controlValue1Chitiet02"
        Me.controlValue2Chitiet02.Caption = "controlValue2Chitiet02"
        Me.controlValue2Chitiet02.Name = "controlValue2Chitiet02"
        Me.controlValue3Chitiet02.Caption = "controlValue3Chitiet02"
        Me.controlValue3Chitiet02.Name = "controlValue3Chitiet02"
        Me.controlValue4Chitiet02.Caption = "controlValue4Chitiet02"
        Me.controlValue4Chitiet02.Name = "controlValue4Chitiet02"
        Me.colEx1ChiTiet02.Caption = "colEx1ChiTiet02"
        Me.colEx1ChiTiet02.Name = "colEx1ChiTiet02"
        Me.colEx2ChiTiet02.Caption = "colEx2ChiTiet02"
        Me.colEx2ChiTiet02.Name = "colEx2ChiTiet02"
        Me.colEx3ChiTiet02.Caption = "colEx3ChiTiet02"
        Me.colEx3ChiTiet02.Name = "colEx3ChiTiet02"
        Me.colEx4ChiTiet02.Caption = "colEx4ChiTiet02"
        Me.colEx4ChiTiet02.Name = "colEx4ChiTiet02"
        Me.colEx5ChiTiet02.Caption = "colEx5ChiTiet02"
        Me.colEx5ChiTiet02.Name = "colEx5ChiTiet02"
        Me.colEx6ChiTiet02.Caption = "colEx6ChiTiet02"
        Me.colEx6ChiTiet02.Name = "colEx6ChiTiet02"
        Me.colEx7ChiTiet02.Caption = "colEx7ChiTiet02"
        Me.colEx7ChiTiet02.Name = "colEx7ChiTiet02"
        Me.colEx8ChiTiet02.Caption = "colEx8ChiTiet02"
        Me.colEx8ChiTiet02.Name = "colEx8ChiTiet02"
        Me.IGridControlChiTiet01.ExternalRepository = Me.PersistentRepository1
        Me.IGridControlChiTiet01.Location = New System.Drawing.Point(11, 114)
        Me.IGridControlChiTiet01.MainView = Me.IGridViewChiTiet01
        Me.IGridControlChiTiet01.Name = "IGridControlChiTiet01"
        Me.IGridControlChiTiet01.ShowGroupSummaryEditorItem = True
        Me.IGridControlChiTiet01.Size = New System.Drawing.Size(415, 433)
        Me.IGridControlChiTiet01.TabIndex = 5
        Me.IGridControlChiTiet01.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.IGridViewChiTiet01})
        Me.IGridViewChiTiet01.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewChiTiet01.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewChiTiet01.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewChiTiet01.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewChiTiet01.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewChiTiet01.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewChiTiet01.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewChiTiet01.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.controlValue1Chitiet01, Me.controlValue2Chitiet01, Me.controlValue3Chitiet01, Me.controlValue4Chitiet01, Me.colEx1ChiTiet01, Me.colEx2ChiTiet01, Me.colEx3ChiTiet01, Me.colEx4ChiTiet01, Me.colEx5ChiTiet01, Me.colEx6ChiTiet01, Me.colEx7ChiTiet01, Me.colEx8ChiTiet01})
        Me.IGridViewChiTiet01.GridControl = Me.IGridControlChiTiet01
        Me.IGridViewChiTiet01.IndicatorWidth = 55
        Me.IGridViewChiTiet01.Name = "IGridViewChiTiet01"
        Me.IGridViewChiTiet01.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewChiTiet01.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewChiTiet01.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewChiTiet01.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewChiTiet01.OptionsView.ShowFooter = True
        Me.IGridViewChiTiet01.OptionsView.ShowGroupPanel = False
        Me.controlValue1Chitiet01.Caption = "controlValue1Chitiet01"
        Me.controlValue1Chitiet01.Name = "controlValue1Chitiet01"
        Me.controlValue2Chitiet01.Caption = "controlValue2Chitiet01"
        Me.controlValue2Chitiet01.Name = "controlValue2Chitiet01"
        Me.controlValue3Chitiet01.Caption = "controlValue3Chitiet01"
        Me.controlValue3Chitiet01.Name = "controlValue3Chitiet01"
        Me.controlValue4Chitiet01.Caption = "controlValue4Chitiet01"
        Me.controlValue4Chitiet01.Name = "controlValue4Chitiet01"
        Me.colEx1ChiTiet01.Caption = "colEx1ChiTiet01"
        Me.colEx1ChiTiet01.Name = "colEx1ChiTiet01"
        Me.colEx2ChiTiet01.Caption = "colEx2ChiTiet01"
        Me.colEx2ChiTiet01.Name = "colEx2ChiTiet01"
        Me.colEx3ChiTiet01.Caption = "colEx3ChiTiet01"
        Me.colEx3ChiTiet01.Name = "colEx3ChiTiet01"
        Me.colEx4ChiTiet01.Caption = "colEx4ChiTiet01"
        Me.colEx4ChiTiet01.Name = "colEx4ChiTiet01"
        Me.colEx5ChiTiet01.Caption = "colEx5ChiTiet01"
        Me.colEx5ChiTiet01.Name = "colEx5ChiTiet01"
        Me.colEx6ChiTiet01.Caption = "colEx6ChiTiet01"
        Me.colEx6ChiTiet01.Name = "colEx6ChiTiet01"
        Me.colEx7ChiTiet01.Caption = "colEx7ChiTiet01"
        Me.colEx7ChiTiet01.Name = "colEx7ChiTiet01"
        Me.colEx8ChiTiet01.Caption = "colEx8ChiTiet01"
        Me.colEx8ChiTiet01.Name = "colEx8ChiTiet01"
        Me.RibbonControl1.Dock = System.Windows.Forms.DockStyle.None
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.ExpandCollapseItem.Name = ""
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.BarButtonItemTaoMoiChiTiet, Me.BarButtonItemFirstChiTiet, Me.BarButtonItemPreviousChiTiet, Me.BarButtonItemNextChiTiet, Me.BarButtonItemLastChiTiet, Me.BarButtonItemXoaChiTiet, Me.BarButtonItemHuyThayDoiChiTiet, Me.BarButtonGroupTaoMoiChiTiet, Me.BarButtonGroupXoaChiTiet, Me.BarButtonGroupHuyThayDoiChiTiet, Me.BarStaticItemTaoMoiChiTiet, Me.BarStaticItemXoaChiTiet, Me.BarStaticItemHuyThayDoiChiTiet, Me.BarButtonGroupDieuHuongChiTiet})
        Me.RibbonControl1.Location = New System.Drawing.Point(7, 63)
        Me.RibbonControl1.MaxItemId = 25
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Show
        Me.RibbonControl1.Size = New System.Drawing.Size(423, 25)
        Me.RibbonControl1.Toolbar.ItemLinks.Add(Me.BarButtonGroupTaoMoiChiTiet, True)
        Me.RibbonControl1.Toolbar.ItemLinks.Add(Me.BarButtonGroupXoaChiTiet, True)
        Me.RibbonControl1.Toolbar.ItemLinks.Add(Me.BarButtonGroupHuyThayDoiChiTiet, True)
        Me.RibbonControl1.Toolbar.ItemLinks.Add(Me.BarButtonGroupDieuHuongChiTiet, True)
        Me.BarButtonItemTaoMoiChiTiet.Caption = "TẠO MỚI CHI TIẾT"
        Me.BarButtonItemTaoMoiChiTiet.Glyph = CType(resources.GetObject("BarButtonItemTaoMoiChiTiet.Glyph"), System.Drawing.Image)
        Me.BarButtonItemTaoMoiChiTiet.Id = 1
        Me.BarButtonItemTaoMoiChiTiet.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType(System.Windows.Forms.Keys.N Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control, System.Windows.Forms.Keys))
        Me.BarButtonItemTaoMoiChiTiet.Name = "BarButtonItemTaoMoiChiTiet"
        Me.BarButtonItemFirstChiTiet.Caption = "DÒNG ĐẦU TIÊN CHI TIẾT"
        Me.BarButtonItemFirstChiTiet.Glyph = CType(resources.GetObject("BarButtonItemFirstChiTiet.Glyph"), System.Drawing.Image)
        Me.BarButtonItemFirstChiTiet.Id = 8
        Me.BarButtonItemFirstChiTiet.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType(System.Windows.Forms.Keys.Up Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control, System.Windows.Forms.Keys))
        Me.BarButtonItemFirstChiTiet.Name = "BarButtonItemFirstChiTiet"
        Me.BarButtonItemPreviousChiTiet.Caption = "DÒNG TRƯỚC CHI TIẾT"
        Me.BarButtonItemPreviousChiTiet.Glyph = CType(resources.GetObject("BarButtonItemPreviousChiTiet.Glyph"), System.Drawing.Image)
        Me.BarButtonItemPreviousChiTiet.Id = 9
        Me.BarButtonItemPreviousChiTiet.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType(System.Windows.Forms.Keys.Left Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control, System.Windows.Forms.Keys))
        Me.BarButtonItemPreviousChiTiet.Name = "BarButtonItemPreviousChiTiet"
        Me.BarButtonItemNextChiTiet.Caption = "DÒNG TIẾP THEO CHI TIẾT"
        Me.BarButtonItemNextChiTiet.Glyph = CType(resources.GetObject("BarButtonItemNextChiTiet.Glyph"), System.Drawing.Image)
        Me.BarButtonItemNextChiTiet.Id = 10
        Me.BarButtonItemNextChiTiet.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType(System.Windows.Forms.Keys.Right Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control, System.Windows.Forms.Keys))
        Me.BarButtonItemNextChiTiet.Name = "BarButtonItemNextChiTiet"
        Me.BarButtonItemLastChiTiet.Caption = "DÒNG CUỐI CÙNG CHI TIẾt"
        Me.BarButtonItemLastChiTiet.Glyph = CType(resources.GetObject("BarButtonItemLastChiTiet.Glyph"), System.Drawing.Image)
        Me.BarButtonItemLastChiTiet.Id = 11
        Me.BarButtonItemLastChiTiet.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType(System.Windows.Forms.Keys.Down Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control, System.Windows.Forms.Keys))
        Me.BarButtonItemLastChiTiet.Name = "BarButtonItemLastChiTiet"
        Me.BarButtonItemXoaChiTiet.Caption = "XÓA CHI TIẾT"
        Me.BarButtonItemXoaChiTiet.Glyph = CType(resources.GetObject("BarButtonItemXoaChiTiet.Glyph"), System.Drawing.Image)
        Me.BarButtonItemXoaChiTiet.Id = 15
        Me.BarButtonItemXoaChiTiet.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType(System.Windows.Forms.Keys.D Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control, System.Windows.Forms.Keys))
        Me.BarButtonItemXoaChiTiet.Name = "BarButtonItemXoaChiTiet"
        Me.BarButtonItemHuyThayDoiChiTiet.Caption = "HỦY THAY ĐỔI CHI TIẾT"
        Me.BarButtonItemHuyThayDoiChiTiet.Glyph = CType(resources.GetObject("BarButtonItemHuyThayDoiChiTiet.Glyph"), System.Drawing.Image)
        Me.BarButtonItemHuyThayDoiChiTiet.Id = 16
        Me.BarButtonItemHuyThayDoiChiTiet.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType(System.Windows.Forms.Keys.U Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control, System.Windows.Forms.Keys))
        Me.BarButtonItemHuyThayDoiChiTiet.Name = "BarButtonItemHuyThayDoiChiTiet"
        Me.BarButtonGroupTaoMoiChiTiet.Id = 18
        Me.BarButtonGroupTaoMoiChiTiet.ItemLinks.Add(Me.BarButtonItemTaoMoiChiTiet)
        Me.BarButtonGroupTaoMoiChiTiet.ItemLinks.Add(Me.BarStaticItemTaoMoiChiTiet)
        Me.BarButtonGroupTaoMoiChiTiet.Name = "BarButtonGroupTaoMoiChiTiet"
        Me.BarStaticItemTaoMoiChiTiet.Caption = "TẠO MỚI CHI TIẾT"
        Me.BarStaticItemTaoMoiChiTiet.Id = 21
        Me.BarStaticItemTaoMoiChiTiet.Name = "BarStaticItemTaoMoiChiTiet"
        Me.BarStaticItemTaoMoiChiTiet.ShowImageInToolbar = False
        Me.BarStaticItemTaoMoiChiTiet.TextAlignment = System.Drawing.StringAlignment.Near
        Me.BarButtonGroupXoaChiTiet.Id = 19
        Me.BarButtonGroupXoaChiTiet.ItemLinks.Add(Me.BarButtonItemXoaChiTiet)
        Me.BarButtonGroupXoaChiTiet.ItemLinks.Add(Me.BarStaticItemXoaChiTiet)
        Me.BarButtonGroupXoaChiTiet.Name = "BarButtonGroupXoaChiTiet"
        Me.BarStaticItemXoaChiTiet.Caption = "XÓA CHI TIẾT"
        Me.BarStaticItemXoaChiTiet.Id = 22
        Me.BarStaticItemXoaChiTiet.Name = "BarStaticItemXoaChiTiet"
        Me.BarStaticItemXoaChiTiet.ShowImageInToolbar = False
        Me.BarStaticItemXoaChiTiet.TextAlignment = System.Drawing.StringAlignment.Near
        Me.BarButtonGroupHuyThayDoiChiTiet.Id = 20
        Me.BarButtonGroupHuyThayDoiChiTiet.ItemLinks.Add(Me.BarButtonItemHuyThayDoiChiTiet)
        Me.BarButtonGroupHuyThayDoiChiTiet.ItemLinks.Add(Me.BarStaticItemHuyThayDoiChiTiet)
        Me.BarButtonGroupHuyThayDoiChiTiet.Name = "BarButtonGroupHuyThayDoiChiTiet"
        Me.BarStaticItemHuyThayDoiChiTiet.Caption = "HỦY THAY ĐỔI CHI TIẾT"
        Me.BarStaticItemHuyThayDoiChiTiet.Id = 23
        Me.BarStaticItemHuyThayDoiChiTiet.Name = "BarStaticItemHuyThayDoiChiTiet"
        Me.BarStaticItemHuyThayDoiChiTiet.ShowImageInToolbar = False
        Me.BarStaticItemHuyThayDoiChiTiet.TextAlignment = System.Drawing.StringAlignment.Near
        Me.BarButtonGroupDieuHuongChiTiet.Id = 24
        Me.BarButtonGroupDieuHuongChiTiet.ItemLinks.Add(Me.BarButtonItemFirstChiTiet)
        Me.BarButtonGroupDieuHuongChiTiet.ItemLinks.Add(Me.BarButtonItemPreviousChiTiet)
        Me.BarButtonGroupDieuHuongChiTiet.ItemLinks.Add(Me.BarButtonItemNextChiTiet)
        Me.BarButtonGroupDieuHuongChiTiet.ItemLinks.Add(Me.BarButtonItemLastChiTiet)
        Me.BarButtonGroupDieuHuongChiTiet.Name = "BarButtonGroupDieuHuongChiTiet"
        Me.LayoutControlGroup1.CustomizationFormText = "Root"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroupThongTin, Me.LayoutControlGroupChiTiet})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(437, 558)
        Me.LayoutControlGroup1.Text = "Root"
        Me.LayoutControlGroup1.TextVisible = False
        Me.LayoutControlGroupThongTin.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroupThongTin.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroupThongTin.CustomizationFormText = "Thông tin"
        Me.LayoutControlGroupThongTin.ExpandButtonVisible = True
        Me.LayoutControlGroupThongTin.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem1})
        Me.LayoutControlGroupThongTin.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroupThongTin.Name = "LayoutControlGroupThongTin"
        Me.LayoutControlGroupThongTin.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.LayoutControlGroupThongTin.Size = New System.Drawing.Size(435, 37)
        Me.LayoutControlGroupThongTin.Text = "Thông tin"
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 0)
        Me.EmptySpaceItem1.MaxSize = New System.Drawing.Size(427, 10)
        Me.EmptySpaceItem1.MinSize = New System.Drawing.Size(427, 10)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(427, 10)
        Me.EmptySpaceItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem1.Text = "EmptySpaceItem1"
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlGroupChiTiet.CustomizationFormText = "Chi tiết"
        Me.LayoutControlGroupChiTiet.ExpandButtonVisible = True
        Me.LayoutControlGroupChiTiet.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.TabbedControlGroupChiTiet, Me.LayoutControlItem14})
        Me.LayoutControlGroupChiTiet.Location = New System.Drawing.Point(0, 37)
        Me.LayoutControlGroupChiTiet.Name = "LayoutControlGroupChiTiet"
        Me.LayoutControlGroupChiTiet.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.LayoutControlGroupChiTiet.Size = New System.Drawing.Size(435, 519)
        Me.LayoutControlGroupChiTiet.Text = "Chi tiết"
        Me.TabbedControlGroupChiTiet.CustomizationFormText = "TabbedControlGroup1"
        Me.TabbedControlGroupChiTiet.Location = New System.Drawing.Point(0, 25)
        Me.TabbedControlGroupChiTiet.Name = "TabbedControlGroupChiTiet"
        Me.TabbedControlGroupChiTiet.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.TabbedControlGroupChiTiet.SelectedTabPage = Me.LayoutControlGroup01
        Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 0
        Me.TabbedControlGroupChiTiet.Size = New System.Drawing.Size(427, 467)
        Me.TabbedControlGroupChiTiet.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup01, Me.LayoutControlGroup02, Me.LayoutControlGroup03, Me.LayoutControlGroup04, Me.LayoutControlGroup05, Me.LayoutControlGroup06})
        Me.TabbedControlGroupChiTiet.Text = "TabbedControlGroupChiTiet"
        Me.LayoutControlGroup01.CustomizationFormText = "LayoutControlGroup3"
        Me.LayoutControlGroup01.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem10})
        Me.LayoutControlGroup01.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup01.Name = "LayoutControlGroup01"
        Me.LayoutControlGroup01.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.LayoutControlGroup01.Size = New System.Drawing.Size(419, 437)
        Me.LayoutControlGroup01.Text = "Tab1"
        Me.LayoutControlItem10.Control = Me.IGridControlChiTiet01
        Me.LayoutControlItem10.CustomizationFormText = "LayoutControlItem10"
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(419, 437)
        Me.LayoutControlItem10.Text = "LayoutControlItem10"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextToControlDistance = 0
        Me.LayoutControlItem10.TextVisible = False
        Me.LayoutControlGroup02.CustomizationFormText = "LayoutControlGroup5"
        Me.LayoutControlGroup02.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem11})
        Me.LayoutControlGroup02.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup02.Name = "LayoutControlGroup02"
        Me.LayoutControlGroup02.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.LayoutControlGroup02.Size = New System.Drawing.Size(419, 437)
        Me.LayoutControlGroup02.Text = "Tab2"
        Me.LayoutControlItem11.Control = Me.IGridControlChiTiet02
        Me.LayoutControlItem11.CustomizationFormText = "LayoutControlItem11"
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(419, 437)
        Me.LayoutControlItem11.Text = "LayoutControlItem11"
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextToControlDistance = 0
        Me.LayoutControlItem11.TextVisible = False
        Me.LayoutControlGroup03.CustomizationFormText = "LayoutControlGroup6"
        Me.LayoutControlGroup03.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem12})
        Me.LayoutControlGroup03.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup03.Name = "LayoutControlGroup03"
        Me.LayoutControlGroup03.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.LayoutControlGroup03.Size = New System.Drawing.Size(419, 437)
        Me.LayoutControlGroup03.Text = "Tab3"
        Me.LayoutControlItem12.Control = Me.IGridControlChiTiet03
        Me.LayoutControlItem12.CustomizationFormText = "LayoutControlItem12"
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(419, 437)
        Me.LayoutControlItem12.Text = "LayoutControlItem12"
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextToControlDistance = 0
        Me.LayoutControlItem12.TextVisible = False
        Me.LayoutControlGroup04.CustomizationFormText = "LayoutControlGroup7"
        Me.LayoutControlGroup04.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem13})
        Me.LayoutControlGroup04.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup04.Name = "LayoutControlGroup04"
        Me.LayoutControlGroup04.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.LayoutControlGroup04.Size = New System.Drawing.Size(419, 437)
        Me.LayoutControlGroup04.Text = "Tab4"
        Me.LayoutControlItem13.Control = Me.IGridControlChiTiet04
        Me.LayoutControlItem13.CustomizationFormText = "LayoutControlItem13"
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(419, 437)
        Me.LayoutControlItem13.Text = "LayoutControlItem13"
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem13.TextToControlDistance = 0
        Me.LayoutControlItem13.TextVisible = False
        Me.LayoutControlGroup05.CustomizationFormText = "LayoutControlGroup8"
        Me.LayoutControlGroup05.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem19})
        Me.LayoutControlGroup05.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup05.Name = "LayoutControlGroup05"
        Me.LayoutControlGroup05.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.LayoutControlGroup05.Size = New System.Drawing.Size(419, 437)
        Me.LayoutControlGroup05.Text = "Tab5"
        Me.LayoutControlItem19.Control = Me.IGridControlChiTiet05
        Me.LayoutControlItem19.CustomizationFormText = "LayoutControlItem19"
        Me.LayoutControlItem19.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem19.Name = "LayoutControlItem19"
        Me.LayoutControlItem19.Size = New System.Drawing.Size(419, 437)
        Me.LayoutControlItem19.Text = "LayoutControlItem19"
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem19.TextToControlDistance = 0
        Me.LayoutControlItem19.TextVisible = False
        Me.LayoutControlGroup06.CustomizationFormText = "LayoutControlGroup9"
        Me.LayoutControlGroup06.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem20})
        Me.LayoutControlGroup06.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup06.Name = "LayoutControlGroup06"
        Me.LayoutControlGroup06.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.LayoutControlGroup06.Size = New System.Drawing.Size(419, 437)
        Me.LayoutControlGroup06.Text = "Tab6"
        Me.LayoutControlItem20.Control = Me.IGridControlChiTiet06
        Me.LayoutControlItem20.CustomizationFormText = "LayoutControlItem20"
        Me.LayoutControlItem20.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem20.Name = "LayoutControlItem20"
        Me.LayoutControlItem20.Size = New System.Drawing.Size(419, 437)
        Me.LayoutControlItem20.Text = "LayoutControlItem20"
        Me.LayoutControlItem20.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem20.TextToControlDistance = 0
        Me.LayoutControlItem20.TextVisible = False
        Me.LayoutControlItem14.Control = Me.RibbonControl1
        Me.LayoutControlItem14.CustomizationFormText = "LayoutControlItem14"
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(427, 25)
        Me.LayoutControlItem14.Text = "LayoutControlItem14"
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem14.TextToControlDistance = 0
        Me.LayoutControlItem14.TextVisible = False
        Me.printingSystem1.Links.AddRange(New Object() {Me.PrintableComponentLink1, Me.PrintableComponentLink2, Me.PrintableComponentLink3, Me.PrintableComponentLink4, Me.PrintableComponentLink5, Me.PrintableComponentLink6, Me.PrintableComponentLinkDs01, Me.PrintableComponentLinkDs02, Me.PrintableComponentLinkDs03, Me.PrintableComponentLinkDs04, Me.PrintableComponentLinkDs05, Me.PrintableComponentLinkDs06, Me.PrintableComponentLinkDs07, Me.PrintableComponentLinkPop1, Me.PrintableComponentLinkPop2, Me.PrintableComponentLinkDsThamChieu1, Me.PrintableComponentLinkDsThamChieu2})
        Me.PrintableComponentLink1.Component = Me.IGridControlChiTiet01
        Me.PrintableComponentLink1.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLink1.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLink1.PageHeaderFooter = New DevExpress.XtraPrinting.PageHeaderFooter(New DevExpress.XtraPrinting.PageHeaderArea(New String() {}, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), DevExpress.XtraPrinting.BrickAlignment.Near), Nothing)
        Me.PrintableComponentLink1.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PrintableComponentLink1.PrintingSystem = Me.printingSystem1
        Me.PrintableComponentLink1.PrintingSystemBase = Me.printingSystem1
        Me.PrintableComponentLink2.Component = Me.IGridControlChiTiet02
        Me.PrintableComponentLink2.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLink2.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLink2.PageHeaderFooter = New DevExpress.XtraPrinting.PageHeaderFooter(New DevExpress.XtraPrinting.PageHeaderArea(New String() {}, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), DevExpress.XtraPrinting.BrickAlignment.Near), Nothing)
        Me.PrintableComponentLink2.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PrintableComponentLink2.PrintingSystem = Me.printingSystem1
        Me.PrintableComponentLink2.PrintingSystemBase = Me.printingSystem1
        Me.PrintableComponentLink3.Component = Me.IGridControlChiTiet03
        Me.PrintableComponentLink3.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLink3.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLink3.PageHeaderFooter = New DevExpress.XtraPrinting.PageHeaderFooter(New DevExpress.XtraPrinting.PageHeaderArea(New String() {}, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), DevExpress.XtraPrinting.BrickAlignment.Near), Nothing)
        Me.PrintableComponentLink3.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PrintableComponentLink3.PrintingSystem = Me.printingSystem1
        Me.PrintableComponentLink3.PrintingSystemBase = Me.printingSystem1
        Me.PrintableComponentLink4.Component = Me.IGridControlChiTiet04
        Me.PrintableComponentLink4.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLink4.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLink4.PageHeaderFooter = New DevExpress.XtraPrinting.PageHeaderFooter(New DevExpress.XtraPrinting.PageHeaderArea(New String() {}, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), DevExpress.XtraPrinting.BrickAlignment.Near), Nothing)
        Me.PrintableComponentLink4.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PrintableComponentLink4.PrintingSystem = Me.printingSystem1
        Me.PrintableComponentLink4.PrintingSystemBase = Me.printingSystem1
        Me.PrintableComponentLink5.Component = Me.IGridControlChiTiet05
        Me.PrintableComponentLink5.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLink5.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLink5.PageHeaderFooter = New DevExpress.XtraPrinting.PageHeaderFooter(New DevExpress.XtraPrinting.PageHeaderArea(New String() {}, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), DevExpress.XtraPrinting.BrickAlignment.Near), Nothing)
        Me.PrintableComponentLink5.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PrintableComponentLink5.PrintingSystem = Me.printingSystem1
        Me.PrintableComponentLink5.PrintingSystemBase = Me.printingSystem1
        Me.PrintableComponentLink6.Component = Me.IGridControlChiTiet06
        Me.PrintableComponentLink6.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLink6.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLink6.PageHeaderFooter = New DevExpress.XtraPrinting.PageHeaderFooter(New DevExpress.XtraPrinting.PageHeaderArea(New String() {}, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), DevExpress.XtraPrinting.BrickAlignment.Near), Nothing)
        Me.PrintableComponentLink6.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PrintableComponentLink6.PrintingSystem = Me.printingSystem1
        Me.PrintableComponentLink6.PrintingSystemBase = Me.printingSystem1
        Me.PrintableComponentLinkDs01.Component = Me.IGridControlDs01
        Me.PrintableComponentLinkDs01.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkDs01.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkDs01.PageHeaderFooter = New DevExpress.XtraPrinting.PageHeaderFooter(New DevExpress.XtraPrinting.PageHeaderArea(New String() {}, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), DevExpress.XtraPrinting.BrickAlignment.Near), Nothing)
        Me.PrintableComponentLinkDs01.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PrintableComponentLinkDs01.PrintingSystem = Me.printingSystem1
        Me.PrintableComponentLinkDs01.PrintingSystemBase = Me.printingSystem1
        Me.PrintableComponentLinkDs02.Component = Me.IGridControlDs02
        Me.PrintableComponentLinkDs02.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkDs02.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkDs02.PageHeaderFooter = New DevExpress.XtraPrinting.PageHeaderFooter(New DevExpress.XtraPrinting.PageHeaderArea(New String() {}, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), DevExpress.XtraPrinting.BrickAlignment.Near), Nothing)
        Me.PrintableComponentLinkDs02.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PrintableComponentLinkDs02.PrintingSystem = Me.printingSystem1
        Me.PrintableComponentLinkDs02.PrintingSystemBase = Me.printingSystem1
        Me.PrintableComponentLinkDs03.Component = Me.IGridControlDs03
        Me.PrintableComponentLinkDs03.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkDs03.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkDs03.PageHeaderFooter = New DevExpress.XtraPrinting.PageHeaderFooter(New DevExpress.XtraPrinting.PageHeaderArea(New String() {}, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), DevExpress.XtraPrinting.BrickAlignment.Near), Nothing)
        Me.PrintableComponentLinkDs03.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PrintableComponentLinkDs03.PrintingSystem = Me.printingSystem1
        Me.PrintableComponentLinkDs03.PrintingSystemBase = Me.printingSystem1
        Me.PrintableComponentLinkDs04.Component = Me.IGridControlDs04
        Me.PrintableComponentLinkDs04.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkDs04.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkDs04.PageHeaderFooter = New DevExpress.XtraPrinting.PageHeaderFooter(New DevExpress.XtraPrinting.PageHeaderArea(New String() {}, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), DevExpress.XtraPrinting.BrickAlignment.Near), Nothing)
        Me.PrintableComponentLinkDs04.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PrintableComponentLinkDs04.PrintingSystem = Me.printingSystem1
        Me.PrintableComponentLinkDs04.PrintingSystemBase = Me.printingSystem1
        Me.PrintableComponentLinkDs05.Component = Me.IGridControlDs05
        Me.PrintableComponentLinkDs05.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkDs05.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkDs05.PageHeaderFooter = New DevExpress.XtraPrinting.PageHeaderFooter(New DevExpress.XtraPrinting.PageHeaderArea(New String() {}, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), DevExpress.XtraPrinting.BrickAlignment.Near), Nothing)
        Me.PrintableComponentLinkDs05.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PrintableComponentLinkDs05.PrintingSystem = Me.printingSystem1
        Me.PrintableComponentLinkDs05.PrintingSystemBase = Me.printingSystem1
        Me.PrintableComponentLinkDs06.Component = Me.IGridControlDs06
        Me.PrintableComponentLinkDs06.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkDs06.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkDs06.PageHeaderFooter = New DevExpress.XtraPrinting.PageHeaderFooter(New DevExpress.XtraPrinting.PageHeaderArea(New String() {}, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), DevExpress.XtraPrinting.BrickAlignment.Near), Nothing)
        Me.PrintableComponentLinkDs06.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PrintableComponentLinkDs06.PrintingSystem = Me.printingSystem1
        Me.PrintableComponentLinkDs06.PrintingSystemBase = Me.printingSystem1
        Me.PrintableComponentLinkDs07.Component = Me.IGridControlDs07
        Me.PrintableComponentLinkDs07.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkDs07.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkDs07.PageHeaderFooter = New DevExpress.XtraPrinting.PageHeaderFooter(New DevExpress.XtraPrinting.PageHeaderArea(New String() {}, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), DevExpress.XtraPrinting.BrickAlignment.Near), Nothing)
        Me.PrintableComponentLinkDs07.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PrintableComponentLinkDs07.PrintingSystem = Me.printingSystem1
        Me.PrintableComponentLinkDs07.PrintingSystemBase = Me.printingSystem1
    End Sub

End Class
End Namespace
