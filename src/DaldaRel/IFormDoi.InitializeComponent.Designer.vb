Namespace DaldaRel
Partial Class IFormDoi
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Protected Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IFormDoi))
        Me.RibbonControl = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BarButtonItemTaoMoi = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemSua = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemXoa = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemLamTuoi = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemBaoCao = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemHuyThayDoi = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemFirst = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemPrevious = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemNext = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemLast = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemThoat = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemLuu = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonGroupTaoMoi = New DevExpress.XtraBars.BarButtonGroup()
        Me.BarStaticItemTaoMoi = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonGroupLuu = New DevExpress.XtraBars.BarButtonGroup()
        Me.BarStaticItemLuu = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonGroupSua = New DevExpress.XtraBars.BarButtonGroup()
        Me.BarStaticItemSua = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonGroupXoa = New DevExpress.XtraBars.BarButtonGroup()
        Me.BarStaticItemXoa = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonGroupLamTuoi = New DevExpress.XtraBars.BarButtonGroup()
        Me.BarStaticItemLamTuoi = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonGroupBaoCao = New DevExpress.XtraBars.BarButtonGroup()
        Me.BarStaticItemBaoCao = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItemHuyThayDoi = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItemTroGiup = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonGroupHuyThayDoi = New DevExpress.XtraBars.BarButtonGroup()
        Me.BarButtonGroupTroGiup = New DevExpress.XtraBars.BarButtonGroup()
        Me.BarButtonGroupThoat = New DevExpress.XtraBars.BarButtonGroup()
        Me.BarStaticItemThoat = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonGroupDieuHuong = New DevExpress.XtraBars.BarButtonGroup()
        Me.DxValidationProvider1 = New DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider(Me.components)
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.LayoutControl2 = New DevExpress.XtraLayout.LayoutControl()
        Me.IGridControlDsTC5 = New DaldaRel.IGridControl()
        Me.PersistentRepository1 = New DevExpress.XtraEditors.Repository.PersistentRepository(Me.components)
        Me.RepositoryItemTextEdit_N0 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit_P0 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.IGridViewDsThamChieu5 = New DaldaRel.IGridView()
        Me.IGridControlDsTC4 = New DaldaRel.IGridControl()
        Me.IGridViewDsThamChieu4 = New DaldaRel.IGridView()
        Me.IGridControlDsTC3 = New DaldaRel.IGridControl()
        Me.IGridViewDsThamChieu3 = New DaldaRel.IGridView()
        Me.IGridControlDsThamChieu2 = New DaldaRel.IGridControl()
        Me.IGridViewDsThamChieu2 = New DaldaRel.IGridView()
        Me.IGridControlDsThamChieu1 = New DaldaRel.IGridControl()
        Me.IGridViewDsThamChieu1 = New DaldaRel.IGridView()
        Me.IGridControlDs07 = New DaldaRel.IGridControl()
        Me.IGridViewDs07 = New DaldaRel.IGridView()
        Me.IGridControlDs06 = New DaldaRel.IGridControl()
        Me.IGridViewDs06 = New DaldaRel.IGridView()
        Me.IGridControlDs05 = New DaldaRel.IGridControl()
        Me.IGridViewDs05 = New DaldaRel.IGridView()
        Me.IGridControlDs04 = New DaldaRel.IGridControl()
        Me.IGridViewDs04 = New DaldaRel.IGridView()
        Me.IGridControlDs03 = New DaldaRel.IGridControl()
        Me.IGridViewDs03 = New DaldaRel.IGridView()
        Me.IGridControlDs02 = New DaldaRel.IGridControl()
        Me.IGridViewDs02 = New DaldaRel.IGridView()
        Me.IGridControlDs01 = New DaldaRel.IGridControl()
        Me.IGridViewDs01 = New DaldaRel.IGridView()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroupDanhSach = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.TabbedControlGroupDanhSach = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.LayoutControlGroupDs1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroupDsThamChieu1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroupDsThamChieu2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroupDsThamChieu3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroupDsThamChieu4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroupDsThamChieu5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroupDs2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroupDs3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem17 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroupDs4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem18 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroupDs5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroupDs6 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroupDs7 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.PopupContainerControl2 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.IGridControlPopUp1 = New DaldaRel.IGridControl()
        Me.IGridViewPopUp1 = New DaldaRel.IGridView()
        Me.RibbonControl2 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BarButtonItemLuuPopUp1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemDauPopUp1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemPreviousPopUp1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemNextPopUp1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemLastPopUp1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemThoatPopUp1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarEditItemPopUp2_2 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BarEditItemPopUp2_1 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.IGridControlPopUp2 = New DaldaRel.IGridControl()
        Me.IGridViewPopUp2 = New DaldaRel.IGridView()
        Me.RibbonControl3 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BarButtonItemLuuPopUp2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemFirstPopUp2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemPreviousPopUp2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemNextPopUp2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemLastPopUp2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemThoatPopUp2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarEditItemPopup1_1 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BarEditItemPopup1_2 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemTextEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BarStaticItemPopup1 = New DevExpress.XtraBars.BarStaticItem()
        Me.IGridControlChiTiet06 = New DaldaRel.IGridControl()
        Me.IGridViewChiTiet06 = New DaldaRel.IGridView()
        Me.controlValue1ChiTiet06 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.controlValue2ChiTiet06 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.controlValue3ChiTiet06 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.controlValue4ChiTiet06 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx1ChiTiet06 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx2ChiTiet06 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx3ChiTiet06 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx4ChiTiet06 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx5ChiTiet06 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx6ChiTiet06 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx7ChiTiet06 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx8ChiTiet06 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.IGridControlChiTiet05 = New DaldaRel.IGridControl()
        Me.IGridViewChiTiet05 = New DaldaRel.IGridView()
        Me.controlValue1Chitiet05 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.controlValue2Chitiet05 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.controlValue3Chitiet05 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.controlValue4Chitiet05 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx1ChiTiet05 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx2ChiTiet05 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx3ChiTiet05 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx4ChiTiet05 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx5ChiTiet05 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx6ChiTiet05 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx7ChiTiet05 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx8ChiTiet05 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.IGridControlChiTiet04 = New DaldaRel.IGridControl()
        Me.IGridViewChiTiet04 = New DaldaRel.IGridView()
        Me.controlValue1Chitiet04 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.controlValue2Chitiet04 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.controlValue3Chitiet04 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.controlValue4Chitiet04 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx1ChiTiet04 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx2ChiTiet04 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx3ChiTiet04 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx4ChiTiet04 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx5ChiTiet04 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx6ChiTiet04 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx7ChiTiet04 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx8ChiTiet04 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.IGridControlChiTiet03 = New DaldaRel.IGridControl()
        Me.IGridViewChiTiet03 = New DaldaRel.IGridView()
        Me.controlValue1Chitiet03 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.controlValue2Chitiet03 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.controlValue3Chitiet03 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.controlValue4Chitiet03 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx1ChiTiet03 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx2ChiTiet03 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx3ChiTiet03 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx4ChiTiet03 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx5ChiTiet03 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx6ChiTiet03 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx7ChiTiet03 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx8ChiTiet03 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.IGridControlChiTiet02 = New DaldaRel.IGridControl()
        Me.IGridViewChiTiet02 = New DaldaRel.IGridView()
        Me.controlValue1Chitiet02 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.controlValue2Chitiet02 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.controlValue3Chitiet02 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.controlValue4Chitiet02 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx1ChiTiet02 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx2ChiTiet02 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx3ChiTiet02 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx4ChiTiet02 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx5ChiTiet02 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx6ChiTiet02 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx7ChiTiet02 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx8ChiTiet02 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.IGridControlChiTiet01 = New DaldaRel.IGridControl()
        Me.IGridViewChiTiet01 = New DaldaRel.IGridView()
        Me.controlValue1Chitiet01 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.controlValue2Chitiet01 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.controlValue3Chitiet01 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.controlValue4Chitiet01 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx1ChiTiet01 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx2ChiTiet01 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx3ChiTiet01 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx4ChiTiet01 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx5ChiTiet01 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx6ChiTiet01 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx7ChiTiet01 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEx8ChiTiet01 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BarButtonItemTaoMoiChiTiet = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemFirstChiTiet = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemPreviousChiTiet = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemNextChiTiet = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemLastChiTiet = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemXoaChiTiet = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemHuyThayDoiChiTiet = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonGroupTaoMoiChiTiet = New DevExpress.XtraBars.BarButtonGroup()
        Me.BarStaticItemTaoMoiChiTiet = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonGroupXoaChiTiet = New DevExpress.XtraBars.BarButtonGroup()
        Me.BarStaticItemXoaChiTiet = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonGroupHuyThayDoiChiTiet = New DevExpress.XtraBars.BarButtonGroup()
        Me.BarStaticItemHuyThayDoiChiTiet = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonGroupDieuHuongChiTiet = New DevExpress.XtraBars.BarButtonGroup()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroupThongTin = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlGroupChiTiet = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.TabbedControlGroupChiTiet = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.LayoutControlGroup01 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup02 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup03 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup04 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup05 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem19 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup06 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem20 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.printingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLink1 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.PrintableComponentLink2 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.PrintableComponentLink3 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.PrintableComponentLink4 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.PrintableComponentLink5 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.PrintableComponentLink6 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.PrintableComponentLinkDs01 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.PrintableComponentLinkDs02 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.PrintableComponentLinkDs03 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.PrintableComponentLinkDs04 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.PrintableComponentLinkDs05 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.PrintableComponentLinkDs06 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.PrintableComponentLinkDs07 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.PrintableComponentLinkPop1 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.PrintableComponentLinkPop2 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.PrintableComponentLinkDsThamChieu1 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.PrintableComponentLinkDsThamChieu2 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.ApplicationMenu1 = New DevExpress.XtraBars.Ribbon.ApplicationMenu(Me.components)
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DxValidationProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl2.SuspendLayout()
        CType(Me.IGridControlDsTC5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit_N0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit_P0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridViewDsThamChieu5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridControlDsTC4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridViewDsThamChieu4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridControlDsTC3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridViewDsThamChieu3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridControlDsThamChieu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridViewDsThamChieu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridControlDsThamChieu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridViewDsThamChieu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridControlDs07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridViewDs07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridControlDs06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridViewDs06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridControlDs05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridViewDs05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridControlDs04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridViewDs04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridControlDs03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridViewDs03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridControlDs02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridViewDs02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridControlDs01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridViewDs01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedControlGroupDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupDs1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupDsThamChieu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupDsThamChieu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupDsThamChieu3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupDsThamChieu4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupDsThamChieu5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupDs2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupDs3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupDs4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupDs5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupDs6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupDs7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.PopupContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl2.SuspendLayout()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl1.SuspendLayout()
        CType(Me.IGridControlPopUp1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridViewPopUp1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridControlPopUp2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridViewPopUp2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridControlChiTiet06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridViewChiTiet06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridControlChiTiet05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridViewChiTiet05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridControlChiTiet04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridViewChiTiet04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridControlChiTiet03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridViewChiTiet03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridControlChiTiet02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridViewChiTiet02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridControlChiTiet01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridViewChiTiet01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupThongTin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupChiTiet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedControlGroupChiTiet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLink1.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLink2.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLink3.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLink4.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLink5.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLink6.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkDs01.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkDs02.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkDs03.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkDs04.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkDs05.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkDs06.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkDs07.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkPop1.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkPop2.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkDsThamChieu1.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkDsThamChieu2.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ApplicationMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonControl
        '
        Me.RibbonControl.ExpandCollapseItem.Id = 0
        Me.RibbonControl.ExpandCollapseItem.Name = ""
        Me.RibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl.ExpandCollapseItem, Me.BarButtonItemTaoMoi, Me.BarButtonItemSua, Me.BarButtonItemXoa, Me.BarButtonItemLamTuoi, Me.BarButtonItemBaoCao, Me.BarButtonItemHuyThayDoi, Me.BarButtonItemFirst, Me.BarButtonItemPrevious, Me.BarButtonItemNext, Me.BarButtonItemLast, Me.BarButtonItemHelp, Me.BarButtonItemThoat, Me.BarButtonItemLuu, Me.BarButtonGroupTaoMoi, Me.BarButtonGroupLuu, Me.BarButtonGroupSua, Me.BarButtonGroupXoa, Me.BarButtonGroupLamTuoi, Me.BarButtonGroupBaoCao, Me.BarStaticItemTaoMoi, Me.BarStaticItemLuu, Me.BarStaticItemSua, Me.BarStaticItemXoa, Me.BarStaticItemLamTuoi, Me.BarStaticItemBaoCao, Me.BarStaticItemHuyThayDoi, Me.BarStaticItemTroGiup, Me.BarButtonGroupHuyThayDoi, Me.BarButtonGroupTroGiup, Me.BarButtonGroupThoat, Me.BarStaticItemThoat, Me.BarButtonGroupDieuHuong})
        Me.RibbonControl.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl.MaxItemId = 39
        Me.RibbonControl.Name = "RibbonControl"
        Me.RibbonControl.Size = New System.Drawing.Size(802, 49)
        Me.RibbonControl.Toolbar.ItemLinks.Add(Me.BarButtonGroupTaoMoi, True)
        Me.RibbonControl.Toolbar.ItemLinks.Add(Me.BarButtonGroupLuu, True)
        Me.RibbonControl.Toolbar.ItemLinks.Add(Me.BarButtonGroupSua, True)
        Me.RibbonControl.Toolbar.ItemLinks.Add(Me.BarButtonGroupXoa, True)
        Me.RibbonControl.Toolbar.ItemLinks.Add(Me.BarButtonGroupLamTuoi, True)
        Me.RibbonControl.Toolbar.ItemLinks.Add(Me.BarButtonGroupBaoCao, True)
        Me.RibbonControl.Toolbar.ItemLinks.Add(Me.BarButtonGroupHuyThayDoi, True)
        Me.RibbonControl.Toolbar.ItemLinks.Add(Me.BarButtonGroupDieuHuong, True)
        Me.RibbonControl.Toolbar.ItemLinks.Add(Me.BarButtonGroupTroGiup, True)
        Me.RibbonControl.Toolbar.ItemLinks.Add(Me.BarButtonGroupThoat, True)
        '
        'BarButtonItemTaoMoi
        '
        Me.BarButtonItemTaoMoi.Caption = "TẠO MỚI"
        Me.BarButtonItemTaoMoi.Glyph = CType(resources.GetObject("BarButtonItemTaoMoi.Glyph"), System.Drawing.Image)
        Me.BarButtonItemTaoMoi.Id = 1
        Me.BarButtonItemTaoMoi.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys))
        Me.BarButtonItemTaoMoi.Name = "BarButtonItemTaoMoi"
        '
        'BarButtonItemSua
        '
        Me.BarButtonItemSua.Caption = "SỬA"
        Me.BarButtonItemSua.Glyph = CType(resources.GetObject("BarButtonItemSua.Glyph"), System.Drawing.Image)
        Me.BarButtonItemSua.Id = 3
        Me.BarButtonItemSua.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys))
        Me.BarButtonItemSua.Name = "BarButtonItemSua"
        '
        'BarButtonItemXoa
        '
        Me.BarButtonItemXoa.Caption = "XÓA"
        Me.BarButtonItemXoa.Glyph = CType(resources.GetObject("BarButtonItemXoa.Glyph"), System.Drawing.Image)
        Me.BarButtonItemXoa.Id = 4
        Me.BarButtonItemXoa.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys))
        Me.BarButtonItemXoa.Name = "BarButtonItemXoa"
        '
        'BarButtonItemLamTuoi
        '
        Me.BarButtonItemLamTuoi.Caption = "LÀM TƯƠI"
        Me.BarButtonItemLamTuoi.Glyph = CType(resources.GetObject("BarButtonItemLamTuoi.Glyph"), System.Drawing.Image)
        Me.BarButtonItemLamTuoi.Id = 5
        Me.BarButtonItemLamTuoi.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys))
        Me.BarButtonItemLamTuoi.Name = "BarButtonItemLamTuoi"
        '
        'BarButtonItemBaoCao
        '
        Me.BarButtonItemBaoCao.ActAsDropDown = True
        Me.BarButtonItemBaoCao.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.BarButtonItemBaoCao.Caption = "BÁO CÁO"
        Me.BarButtonItemBaoCao.Glyph = CType(resources.GetObject("BarButtonItemBaoCao.Glyph"), System.Drawing.Image)
        Me.BarButtonItemBaoCao.Id = 6
        Me.BarButtonItemBaoCao.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys))
        Me.BarButtonItemBaoCao.Name = "BarButtonItemBaoCao"
        '
        'BarButtonItemHuyThayDoi
        '
        Me.BarButtonItemHuyThayDoi.Caption = "HỦY THAY ĐỔI"
        Me.BarButtonItemHuyThayDoi.Glyph = CType(resources.GetObject("BarButtonItemHuyThayDoi.Glyph"), System.Drawing.Image)
        Me.BarButtonItemHuyThayDoi.Id = 7
        Me.BarButtonItemHuyThayDoi.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys))
        Me.BarButtonItemHuyThayDoi.Name = "BarButtonItemHuyThayDoi"
        '
        'BarButtonItemFirst
        '
        Me.BarButtonItemFirst.Caption = "ĐẦU"
        Me.BarButtonItemFirst.Glyph = CType(resources.GetObject("BarButtonItemFirst.Glyph"), System.Drawing.Image)
        Me.BarButtonItemFirst.Id = 8
        Me.BarButtonItemFirst.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Up), System.Windows.Forms.Keys))
        Me.BarButtonItemFirst.Name = "BarButtonItemFirst"
        '
        'BarButtonItemPrevious
        '
        Me.BarButtonItemPrevious.Caption = "TRƯỚC"
        Me.BarButtonItemPrevious.Glyph = CType(resources.GetObject("BarButtonItemPrevious.Glyph"), System.Drawing.Image)
        Me.BarButtonItemPrevious.Id = 9
        Me.BarButtonItemPrevious.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys))
        Me.BarButtonItemPrevious.Name = "BarButtonItemPrevious"
        '
        'BarButtonItemNext
        '
        Me.BarButtonItemNext.Caption = "SAU"
        Me.BarButtonItemNext.Glyph = CType(resources.GetObject("BarButtonItemNext.Glyph"), System.Drawing.Image)
        Me.BarButtonItemNext.Id = 10
        Me.BarButtonItemNext.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys))
        Me.BarButtonItemNext.Name = "BarButtonItemNext"
        '
        'BarButtonItemLast
        '
        Me.BarButtonItemLast.Caption = "CUỐI"
        Me.BarButtonItemLast.Glyph = CType(resources.GetObject("BarButtonItemLast.Glyph"), System.Drawing.Image)
        Me.BarButtonItemLast.Id = 11
        Me.BarButtonItemLast.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Down), System.Windows.Forms.Keys))
        Me.BarButtonItemLast.Name = "BarButtonItemLast"
        '
        'BarButtonItemHelp
        '
        Me.BarButtonItemHelp.ActAsDropDown = True
        Me.BarButtonItemHelp.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.BarButtonItemHelp.Caption = "TRỢ GIÚP"
        Me.BarButtonItemHelp.Glyph = CType(resources.GetObject("BarButtonItemHelp.Glyph"), System.Drawing.Image)
        Me.BarButtonItemHelp.Id = 12
        Me.BarButtonItemHelp.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys))
        Me.BarButtonItemHelp.Name = "BarButtonItemHelp"
        '
        'BarButtonItemThoat
        '
        Me.BarButtonItemThoat.Caption = "THOÁT"
        Me.BarButtonItemThoat.Glyph = CType(resources.GetObject("BarButtonItemThoat.Glyph"), System.Drawing.Image)
        Me.BarButtonItemThoat.Id = 13
        Me.BarButtonItemThoat.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys))
        Me.BarButtonItemThoat.Name = "BarButtonItemThoat"
        '
        'BarButtonItemLuu
        '
        Me.BarButtonItemLuu.Caption = "LƯU"
        Me.BarButtonItemLuu.Glyph = CType(resources.GetObject("BarButtonItemLuu.Glyph"), System.Drawing.Image)
        Me.BarButtonItemLuu.Id = 19
        Me.BarButtonItemLuu.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys))
        Me.BarButtonItemLuu.Name = "BarButtonItemLuu"
        '
        'BarButtonGroupTaoMoi
        '
        Me.BarButtonGroupTaoMoi.Id = 20
        Me.BarButtonGroupTaoMoi.ItemLinks.Add(Me.BarButtonItemTaoMoi)
        Me.BarButtonGroupTaoMoi.ItemLinks.Add(Me.BarStaticItemTaoMoi)
        Me.BarButtonGroupTaoMoi.Name = "BarButtonGroupTaoMoi"
        '
        'BarStaticItemTaoMoi
        '
        Me.BarStaticItemTaoMoi.Caption = "TẠO MỚI"
        Me.BarStaticItemTaoMoi.Id = 26
        Me.BarStaticItemTaoMoi.Name = "BarStaticItemTaoMoi"
        Me.BarStaticItemTaoMoi.ShowImageInToolbar = False
        Me.BarStaticItemTaoMoi.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarButtonGroupLuu
        '
        Me.BarButtonGroupLuu.Id = 21
        Me.BarButtonGroupLuu.ItemLinks.Add(Me.BarButtonItemLuu)
        Me.BarButtonGroupLuu.ItemLinks.Add(Me.BarStaticItemLuu)
        Me.BarButtonGroupLuu.Name = "BarButtonGroupLuu"
        '
        'BarStaticItemLuu
        '
        Me.BarStaticItemLuu.Caption = "LƯU"
        Me.BarStaticItemLuu.Id = 27
        Me.BarStaticItemLuu.Name = "BarStaticItemLuu"
        Me.BarStaticItemLuu.ShowImageInToolbar = False
        Me.BarStaticItemLuu.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarButtonGroupSua
        '
        Me.BarButtonGroupSua.Id = 22
        Me.BarButtonGroupSua.ItemLinks.Add(Me.BarButtonItemSua)
        Me.BarButtonGroupSua.ItemLinks.Add(Me.BarStaticItemSua)
        Me.BarButtonGroupSua.Name = "BarButtonGroupSua"
        '
        'BarStaticItemSua
        '
        Me.BarStaticItemSua.Caption = "SỬA"
        Me.BarStaticItemSua.Id = 28
        Me.BarStaticItemSua.Name = "BarStaticItemSua"
        Me.BarStaticItemSua.ShowImageInToolbar = False
        Me.BarStaticItemSua.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarButtonGroupXoa
        '
        Me.BarButtonGroupXoa.Id = 23
        Me.BarButtonGroupXoa.ItemLinks.Add(Me.BarButtonItemXoa)
        Me.BarButtonGroupXoa.ItemLinks.Add(Me.BarStaticItemXoa)
        Me.BarButtonGroupXoa.Name = "BarButtonGroupXoa"
        '
        'BarStaticItemXoa
        '
        Me.BarStaticItemXoa.Caption = "XÓA"
        Me.BarStaticItemXoa.Id = 29
        Me.BarStaticItemXoa.Name = "BarStaticItemXoa"
        Me.BarStaticItemXoa.ShowImageInToolbar = False
        Me.BarStaticItemXoa.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarButtonGroupLamTuoi
        '
        Me.BarButtonGroupLamTuoi.Id = 24
        Me.BarButtonGroupLamTuoi.ItemLinks.Add(Me.BarButtonItemLamTuoi)
        Me.BarButtonGroupLamTuoi.ItemLinks.Add(Me.BarStaticItemLamTuoi)
        Me.BarButtonGroupLamTuoi.Name = "BarButtonGroupLamTuoi"
        '
        'BarStaticItemLamTuoi
        '
        Me.BarStaticItemLamTuoi.Caption = "LÀM TƯƠI"
        Me.BarStaticItemLamTuoi.Id = 30
        Me.BarStaticItemLamTuoi.Name = "BarStaticItemLamTuoi"
        Me.BarStaticItemLamTuoi.ShowImageInToolbar = False
        Me.BarStaticItemLamTuoi.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarButtonGroupBaoCao
        '
        Me.BarButtonGroupBaoCao.Id = 25
        Me.BarButtonGroupBaoCao.ItemLinks.Add(Me.BarButtonItemBaoCao)
        Me.BarButtonGroupBaoCao.ItemLinks.Add(Me.BarStaticItemBaoCao)
        Me.BarButtonGroupBaoCao.Name = "BarButtonGroupBaoCao"
        '
        'BarStaticItemBaoCao
        '
        Me.BarStaticItemBaoCao.Caption = "BÁO CÁO"
        Me.BarStaticItemBaoCao.Id = 31
        Me.BarStaticItemBaoCao.Name = "BarStaticItemBaoCao"
        Me.BarStaticItemBaoCao.ShowImageInToolbar = False
        Me.BarStaticItemBaoCao.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarStaticItemHuyThayDoi
        '
        Me.BarStaticItemHuyThayDoi.Caption = "HỦY THAY ĐỔI"
        Me.BarStaticItemHuyThayDoi.Id = 32
        Me.BarStaticItemHuyThayDoi.Name = "BarStaticItemHuyThayDoi"
        Me.BarStaticItemHuyThayDoi.ShowImageInToolbar = False
        Me.BarStaticItemHuyThayDoi.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarStaticItemTroGiup
        '
        Me.BarStaticItemTroGiup.Caption = "TRỢ GIÚP"
        Me.BarStaticItemTroGiup.Id = 33
        Me.BarStaticItemTroGiup.Name = "BarStaticItemTroGiup"
        Me.BarStaticItemTroGiup.ShowImageInToolbar = False
        Me.BarStaticItemTroGiup.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarButtonGroupHuyThayDoi
        '
        Me.BarButtonGroupHuyThayDoi.Id = 34
        Me.BarButtonGroupHuyThayDoi.ItemLinks.Add(Me.BarButtonItemHuyThayDoi)
        Me.BarButtonGroupHuyThayDoi.ItemLinks.Add(Me.BarStaticItemHuyThayDoi)
        Me.BarButtonGroupHuyThayDoi.Name = "BarButtonGroupHuyThayDoi"
        '
        'BarButtonGroupTroGiup
        '
        Me.BarButtonGroupTroGiup.Id = 35
        Me.BarButtonGroupTroGiup.ItemLinks.Add(Me.BarButtonItemHelp)
        Me.BarButtonGroupTroGiup.ItemLinks.Add(Me.BarStaticItemTroGiup)
        Me.BarButtonGroupTroGiup.Name = "BarButtonGroupTroGiup"
        '
        'BarButtonGroupThoat
        '
        Me.BarButtonGroupThoat.Id = 36
        Me.BarButtonGroupThoat.ItemLinks.Add(Me.BarButtonItemThoat)
        Me.BarButtonGroupThoat.ItemLinks.Add(Me.BarStaticItemThoat)
        Me.BarButtonGroupThoat.Name = "BarButtonGroupThoat"
        '
        'BarStaticItemThoat
        '
        Me.BarStaticItemThoat.Caption = "THOÁT"
        Me.BarStaticItemThoat.Id = 37
        Me.BarStaticItemThoat.Name = "BarStaticItemThoat"
        Me.BarStaticItemThoat.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarButtonGroupDieuHuong
        '
        Me.BarButtonGroupDieuHuong.Id = 38
        Me.BarButtonGroupDieuHuong.ItemLinks.Add(Me.BarButtonItemFirst)
        Me.BarButtonGroupDieuHuong.ItemLinks.Add(Me.BarButtonItemPrevious)
        Me.BarButtonGroupDieuHuong.ItemLinks.Add(Me.BarButtonItemNext)
        Me.BarButtonGroupDieuHuong.ItemLinks.Add(Me.BarButtonItemLast)
        Me.BarButtonGroupDieuHuong.Name = "BarButtonGroupDieuHuong"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 49)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LayoutControl2)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.LayoutControl1)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(802, 558)
        Me.SplitContainerControl1.SplitterPosition = 360
        Me.SplitContainerControl1.TabIndex = 5
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'LayoutControl2
        '
        Me.LayoutControl2.Controls.Add(Me.IGridControlDsTC5)
        Me.LayoutControl2.Controls.Add(Me.IGridControlDsTC4)
        Me.LayoutControl2.Controls.Add(Me.IGridControlDsTC3)
        Me.LayoutControl2.Controls.Add(Me.IGridControlDsThamChieu2)
        Me.LayoutControl2.Controls.Add(Me.IGridControlDsThamChieu1)
        Me.LayoutControl2.Controls.Add(Me.IGridControlDs07)
        Me.LayoutControl2.Controls.Add(Me.IGridControlDs06)
        Me.LayoutControl2.Controls.Add(Me.IGridControlDs05)
        Me.LayoutControl2.Controls.Add(Me.IGridControlDs04)
        Me.LayoutControl2.Controls.Add(Me.IGridControlDs03)
        Me.LayoutControl2.Controls.Add(Me.IGridControlDs02)
        Me.LayoutControl2.Controls.Add(Me.IGridControlDs01)
        Me.LayoutControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl2.Name = "LayoutControl2"
        Me.LayoutControl2.OptionsView.HighlightFocusedItem = True
        Me.LayoutControl2.Root = Me.LayoutControlGroup2
        Me.LayoutControl2.Size = New System.Drawing.Size(360, 558)
        Me.LayoutControl2.TabIndex = 0
        Me.LayoutControl2.Text = "LayoutControl2"
        '
        'IGridControlDsTC5
        '
        Me.IGridControlDsTC5.ExternalRepository = Me.PersistentRepository1
        Me.IGridControlDsTC5.Location = New System.Drawing.Point(11, 52)
        Me.IGridControlDsTC5.MainView = Me.IGridViewDsThamChieu5
        Me.IGridControlDsTC5.MenuManager = Me.RibbonControl
        Me.IGridControlDsTC5.Name = "IGridControlDsTC5"
        Me.IGridControlDsTC5.ShowGroupSummaryEditorItem = True
        Me.IGridControlDsTC5.Size = New System.Drawing.Size(338, 495)
        Me.IGridControlDsTC5.TabIndex = 8
        Me.IGridControlDsTC5.TabStop = False
        Me.IGridControlDsTC5.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.IGridViewDsThamChieu5})
        '
        'PersistentRepository1
        '
        Me.PersistentRepository1.Items.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit_N0, Me.RepositoryItemTextEdit_P0})
        '
        'RepositoryItemTextEdit_N0
        '
        Me.RepositoryItemTextEdit_N0.AutoHeight = False
        Me.RepositoryItemTextEdit_N0.Mask.EditMask = "N0"
        Me.RepositoryItemTextEdit_N0.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit_N0.Mask.UseMaskAsDisplayFormat = True
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
End Namespace
