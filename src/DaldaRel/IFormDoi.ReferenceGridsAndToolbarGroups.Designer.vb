Namespace DaldaRel
Partial Class IFormDoi
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Protected WithEvents LayoutControlGroupDsThamChieu2 As DevExpress.XtraLayout.LayoutControlGroup
    Protected WithEvents BarEditItemPopUp2_2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Protected WithEvents BarEditItemPopUp2_1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Protected WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents RepositoryItemTextEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Protected WithEvents BarEditItemPopup1_1 As DevExpress.XtraBars.BarEditItem
    Protected WithEvents BarEditItemPopup1_2 As DevExpress.XtraBars.BarEditItem
    Protected WithEvents BarStaticItemPopup1 As DevExpress.XtraBars.BarStaticItem

    Friend WithEvents LayoutControlGroupDsThamChieu5 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroupDsThamChieu3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroupDsThamChieu4 As DevExpress.XtraLayout.LayoutControlGroup
    Protected WithEvents IGridControlDsTC5 As DaldaRel.IGridControl
    Protected WithEvents IGridViewDsThamChieu5 As DaldaRel.IGridView
    Protected WithEvents IGridControlDsTC4 As DaldaRel.IGridControl
    Protected WithEvents IGridViewDsThamChieu4 As DaldaRel.IGridView
    Protected WithEvents IGridControlDsTC3 As DaldaRel.IGridControl
    Protected WithEvents IGridViewDsThamChieu3 As DaldaRel.IGridView
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Protected WithEvents RepositoryItemTextEdit_N0 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Protected WithEvents RepositoryItemTextEdit_P0 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BarButtonGroupTaoMoi As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BarStaticItemTaoMoi As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonGroupLuu As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BarStaticItemLuu As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonGroupSua As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BarStaticItemSua As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonGroupXoa As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BarStaticItemXoa As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonGroupLamTuoi As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BarStaticItemLamTuoi As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonGroupBaoCao As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BarStaticItemBaoCao As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItemHuyThayDoi As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItemTroGiup As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonGroupHuyThayDoi As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BarButtonGroupTroGiup As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BarButtonGroupThoat As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BarStaticItemThoat As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonGroupDieuHuong As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BarButtonGroupTaoMoiChiTiet As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BarStaticItemTaoMoiChiTiet As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonGroupXoaChiTiet As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BarStaticItemXoaChiTiet As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonGroupHuyThayDoiChiTiet As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BarStaticItemHuyThayDoiChiTiet As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonGroupDieuHuongChiTiet As DevExpress.XtraBars.BarButtonGroup
End Class
End Namespace
