Namespace DaldaRel
Partial Class IFormDoi
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Protected WithEvents IGridControlPopUp1 As DaldaRel.IGridControl
    Protected WithEvents IGridViewPopUp1 As DaldaRel.IGridView
    Friend WithEvents RibbonControl2 As DevExpress.XtraBars.Ribbon.RibbonControl
    Protected WithEvents BarButtonItemLuuPopUp1 As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents BarButtonItemDauPopUp1 As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents BarButtonItemPreviousPopUp1 As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents BarButtonItemNextPopUp1 As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents BarButtonItemLastPopUp1 As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents BarButtonItemThoatPopUp1 As DevExpress.XtraBars.BarButtonItem
    Protected WithEvents PopupContainerControl2 As DevExpress.XtraEditors.PopupContainerControl
    Protected WithEvents PopupContainerControl1 As DevExpress.XtraEditors.PopupContainerControl
    Protected Friend WithEvents BarButtonItemBaoCao As DevExpress.XtraBars.BarButtonItem
    Protected Friend WithEvents BarButtonItemHelp As DevExpress.XtraBars.BarButtonItem
    Protected Friend WithEvents BarButtonItemTaoMoi As DevExpress.XtraBars.BarButtonItem
    Protected Friend WithEvents BarButtonItemSua As DevExpress.XtraBars.BarButtonItem
    Protected Friend WithEvents BarButtonItemXoa As DevExpress.XtraBars.BarButtonItem
    Protected Friend WithEvents BarButtonItemLamTuoi As DevExpress.XtraBars.BarButtonItem
    Protected Friend WithEvents BarButtonItemHuyThayDoi As DevExpress.XtraBars.BarButtonItem
    Protected Friend WithEvents BarButtonItemFirst As DevExpress.XtraBars.BarButtonItem
    Protected Friend WithEvents BarButtonItemPrevious As DevExpress.XtraBars.BarButtonItem
    Protected Friend WithEvents BarButtonItemNext As DevExpress.XtraBars.BarButtonItem
    Protected Friend WithEvents BarButtonItemLast As DevExpress.XtraBars.BarButtonItem
    Protected Friend WithEvents BarButtonItemThoat As DevExpress.XtraBars.BarButtonItem
    Protected Friend WithEvents BarButtonItemLuu As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonControl As DevExpress.XtraBars.Ribbon.RibbonControl
    Private WithEvents printingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Protected WithEvents PrintableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink
    Protected WithEvents PrintableComponentLink2 As DevExpress.XtraPrinting.PrintableComponentLink
    Protected WithEvents PrintableComponentLink3 As DevExpress.XtraPrinting.PrintableComponentLink
    Protected WithEvents PrintableComponentLink4 As DevExpress.XtraPrinting.PrintableComponentLink
    Protected WithEvents PrintableComponentLink5 As DevExpress.XtraPrinting.PrintableComponentLink
    Protected WithEvents PrintableComponentLink6 As DevExpress.XtraPrinting.PrintableComponentLink
    Protected WithEvents PrintableComponentLinkDs01 As DevExpress.XtraPrinting.PrintableComponentLink
    Protected WithEvents PrintableComponentLinkPop1 As DevExpress.XtraPrinting.PrintableComponentLink
    Protected WithEvents PrintableComponentLinkDs02 As DevExpress.XtraPrinting.PrintableComponentLink
    Protected WithEvents PrintableComponentLinkPop2 As DevExpress.XtraPrinting.PrintableComponentLink
    Protected WithEvents PrintableComponentLinkDs03 As DevExpress.XtraPrinting.PrintableComponentLink
    Protected WithEvents PrintableComponentLinkDs04 As DevExpress.XtraPrinting.PrintableComponentLink
    Protected WithEvents PrintableComponentLinkDs05 As DevExpress.XtraPrinting.PrintableComponentLink
    Protected WithEvents PrintableComponentLinkDs06 As DevExpress.XtraPrinting.PrintableComponentLink
    Protected WithEvents PrintableComponentLinkDs07 As DevExpress.XtraPrinting.PrintableComponentLink
    Protected WithEvents IGridControlDsThamChieu2 As DaldaRel.IGridControl
    Protected WithEvents IGridViewDsThamChieu2 As DaldaRel.IGridView
    Protected WithEvents IGridControlDsThamChieu1 As DaldaRel.IGridControl
    Protected WithEvents IGridViewDsThamChieu1 As DaldaRel.IGridView
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Protected WithEvents PrintableComponentLinkDsThamChieu1 As DevExpress.XtraPrinting.PrintableComponentLink
    Protected WithEvents PrintableComponentLinkDsThamChieu2 As DevExpress.XtraPrinting.PrintableComponentLink
    Protected WithEvents LayoutControlGroupDsThamChieu1 As DevExpress.XtraLayout.LayoutControlGroup
End Class
End Namespace
