Namespace DaldaRel
Partial Class IFormDoi
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IFormDoi))
        '
        'PrintableComponentLinkPop1
        '
        Me.PrintableComponentLinkPop1.Component = Me.IGridControlPopUp1
        Me.PrintableComponentLinkPop1.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkPop1.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkPop1.PageHeaderFooter = New DevExpress.XtraPrinting.PageHeaderFooter(New DevExpress.XtraPrinting.PageHeaderArea(New String(-1) {}, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), DevExpress.XtraPrinting.BrickAlignment.Far), Nothing)
        Me.PrintableComponentLinkPop1.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PrintableComponentLinkPop1.PrintingSystem = Me.PrintingSystem1
        Me.PrintableComponentLinkPop1.PrintingSystemBase = Me.PrintingSystem1
        '
        'PrintableComponentLinkPop2
        '
        Me.PrintableComponentLinkPop2.Component = Me.IGridControlPopUp2
        Me.PrintableComponentLinkPop2.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkPop2.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkPop2.PageHeaderFooter = New DevExpress.XtraPrinting.PageHeaderFooter(New DevExpress.XtraPrinting.PageHeaderArea(New String(-1) {}, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), DevExpress.XtraPrinting.BrickAlignment.Far), Nothing)
        Me.PrintableComponentLinkPop2.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PrintableComponentLinkPop2.PrintingSystem = Me.PrintingSystem1
        Me.PrintableComponentLinkPop2.PrintingSystemBase = Me.PrintingSystem1
        '
        'PrintableComponentLinkDsThamChieu1
        '
        Me.PrintableComponentLinkDsThamChieu1.Component = Me.IGridControlDsThamChieu1
        Me.PrintableComponentLinkDsThamChieu1.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkDsThamChieu1.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkDsThamChieu1.PageHeaderFooter = New DevExpress.XtraPrinting.PageHeaderFooter(New DevExpress.XtraPrinting.PageHeaderArea(New String(-1) {}, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), DevExpress.XtraPrinting.BrickAlignment.Far), Nothing)
        Me.PrintableComponentLinkDsThamChieu1.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PrintableComponentLinkDsThamChieu1.PrintingSystem = Me.PrintingSystem1
        Me.PrintableComponentLinkDsThamChieu1.PrintingSystemBase = Me.PrintingSystem1
        '
        'PrintableComponentLinkDsThamChieu2
        '
        Me.PrintableComponentLinkDsThamChieu2.Component = Me.IGridControlDsThamChieu2
        Me.PrintableComponentLinkDsThamChieu2.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkDsThamChieu2.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkDsThamChieu2.PageHeaderFooter = New DevExpress.XtraPrinting.PageHeaderFooter(New DevExpress.XtraPrinting.PageHeaderArea(New String(-1) {}, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), DevExpress.XtraPrinting.BrickAlignment.Far), Nothing)
        Me.PrintableComponentLinkDsThamChieu2.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PrintableComponentLinkDsThamChieu2.PrintingSystem = Me.PrintingSystem1
        Me.PrintableComponentLinkDsThamChieu2.PrintingSystemBase = Me.PrintingSystem1
        '
        'ApplicationMenu1
        '
        Me.ApplicationMenu1.Name = "ApplicationMenu1"
        Me.ApplicationMenu1.Ribbon = Me.RibbonControl
        '
        'IFormDoi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(802, 607)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.RibbonControl)
        Me.Name = "IFormDoi"
        Me.Ribbon = Me.RibbonControl
        Me.Text = "FormDoi"
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DxValidationProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl2.ResumeLayout(False)
        CType(Me.IGridControlDsTC5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit_N0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit_P0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridViewDsThamChieu5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridControlDsTC4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridViewDsThamChieu4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridControlDsTC3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridViewDsThamChieu3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridControlDsThamChieu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridViewDsThamChieu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridControlDsThamChieu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridViewDsThamChieu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridControlDs07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridViewDs07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridControlDs06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridViewDs06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridControlDs05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridViewDs05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridControlDs04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridViewDs04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridControlDs03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridViewDs03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridControlDs02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridViewDs02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridControlDs01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridViewDs01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroupDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupDs1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupDsThamChieu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupDsThamChieu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupDsThamChieu3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupDsThamChieu4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupDsThamChieu5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupDs2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupDs3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupDs4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupDs5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupDs6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupDs7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.PopupContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl2.ResumeLayout(False)
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl1.ResumeLayout(False)
        CType(Me.IGridControlPopUp1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridViewPopUp1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridControlPopUp2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridViewPopUp2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridControlChiTiet06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridViewChiTiet06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridControlChiTiet05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridViewChiTiet05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridControlChiTiet04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridViewChiTiet04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridControlChiTiet03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridViewChiTiet03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridControlChiTiet02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridViewChiTiet02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridControlChiTiet01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridViewChiTiet01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupThongTin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupChiTiet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroupChiTiet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLink1.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLink2.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLink3.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLink4.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLink5.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLink6.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkDs01.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkDs02.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkDs03.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkDs04.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkDs05.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkDs06.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkDs07.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkPop1.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkPop2.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkDsThamChieu1.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkDsThamChieu2.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ApplicationMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
