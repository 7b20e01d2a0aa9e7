Namespace DaldaRel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
    Inherits DaldaRel.IFormDoi

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.RepositoryItemCheckEdit87 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.RepositoryItemCheckEdit93 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.RepositoryItemCheckEdit94 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.RepositoryItemCheckEdit70 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.RepositoryItemCheckEdit76 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.RepositoryItemCheckEdit77 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.RepositoryItemCheckEdit53 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.RepositoryItemCheckEdit59 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.RepositoryItemCheckEdit60 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.RepositoryItemCheckEdit42 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.RepositoryItemCheckEdit48 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.RepositoryItemCheckEdit49 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.RepositoryItemCheckEdit26 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.RepositoryItemCheckEdit33 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.RepositoryItemCheckEdit10 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.RepositoryItemCheckEdit16 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.ObtetraDataSet = New DaldaRel.obtetraDataSet
        Me.ChaBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ChaTableAdapter = New DaldaRel.obtetraDataSetTableAdapters.chaTableAdapter
        Me.TableAdapterManager = New DaldaRel.obtetraDataSetTableAdapters.TableAdapterManager
        Me.ConTableAdapter = New DaldaRel.obtetraDataSetTableAdapters.conTableAdapter
        Me.FKconchaBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.colgia = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemPopupContainerEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
        Me.colid = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colma = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemPopupContainerEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
        Me.colngay = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colten = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colgia1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colid1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colma1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colngay1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colten1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colma2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colten2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colngay2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colgia2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colid2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.MaITextEdit = New DaldaRel.DaldaRels.ITextEdit
        Me.TenITextEdit = New DaldaRel.DaldaRels.ITextEdit
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.XtraUserControl11 = New DaldaRel.XtraUserControl1
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLink7 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.FKconchaBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.colid3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colma3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colngay3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colten3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.FKconcopyma2858E14BBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Con_copyTableAdapter = New DaldaRel.obtetraDataSetTableAdapters.con_copyTableAdapter
        Me.colgia_1 = New DevExpress.XtraGrid.Columns.GridColumn
        CType(Me.DxValidationProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupThongTin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupChiTiet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedControlGroupChiTiet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedControlGroupDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupDs1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupDs2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupDs3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupDs4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupDs5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupDs6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupDs7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl2.SuspendLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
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
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ApplicationMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridViewChiTiet01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridControlPopUp2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridViewPopUp2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridControlPopUp1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridViewPopUp1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl2.SuspendLayout()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl1.SuspendLayout()
        CType(Me.PrintableComponentLink1.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLink2.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLink3.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLink4.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLink5.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLink6.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkDs01.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkPop1.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkDs02.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkPop2.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkDs03.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkDs04.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkDs05.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkDs06.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkDs07.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridControlDsThamChieu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridViewDsThamChieu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridControlDsThamChieu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridViewDsThamChieu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkDsThamChieu1.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkDsThamChieu2.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupDsThamChieu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupDsThamChieu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridControlDsTC5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridViewDsThamChieu5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridControlDsTC4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridViewDsThamChieu4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridControlDsTC3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridViewDsThamChieu3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit_N0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit_P0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit87, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit93, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit94, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit70, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit76, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit77, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ObtetraDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChaBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FKconchaBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPopupContainerEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaITextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TenITextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLink7.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FKconchaBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FKconcopyma2858E14BBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DxValidationProvider1
        '
        Me.DxValidationProvider1.ValidationMode = DevExpress.XtraEditors.DXErrorProvider.ValidationMode.Manual
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(631, 558)
        '
        'LayoutControlGroupThongTin
        '
        Me.LayoutControlGroupThongTin.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroupThongTin.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroupThongTin.Size = New System.Drawing.Size(629, 59)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(287, 22)
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(621, 32)
        '
        'LayoutControlGroupChiTiet
        '
        Me.LayoutControlGroupChiTiet.Location = New System.Drawing.Point(0, 59)
        Me.LayoutControlGroupChiTiet.Size = New System.Drawing.Size(629, 497)
        '
        'TabbedControlGroupChiTiet
        '
        Me.TabbedControlGroupChiTiet.Location = New System.Drawing.Point(0, 36)
        Me.TabbedControlGroupChiTiet.SelectedTabPage = Me.LayoutControlGroup02
        Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 1
        Me.TabbedControlGroupChiTiet.Size = New System.Drawing.Size(621, 434)
        '
        'LayoutControlGroup06
        '
        Me.LayoutControlGroup06.Size = New System.Drawing.Size(613, 404)
        '
        'LayoutControlGroup01
        '
        Me.LayoutControlGroup01.Size = New System.Drawing.Size(613, 404)
        '
        'LayoutControlGroup02
        '
        Me.LayoutControlGroup02.Size = New System.Drawing.Size(613, 404)
        '
        'LayoutControlGroup03
        '
        Me.LayoutControlGroup03.Size = New System.Drawing.Size(613, 404)
        '
        'LayoutControlGroup04
        '
        Me.LayoutControlGroup04.Size = New System.Drawing.Size(613, 404)
        '
        'LayoutControlGroup05
        '
        Me.LayoutControlGroup05.Size = New System.Drawing.Size(613, 404)
        '
        'LayoutControlGroupDanhSach
        '
        Me.LayoutControlGroupDanhSach.Location = New System.Drawing.Point(0, 79)
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Size = New System.Drawing.Size(996, 558)
        '
        'BarButtonItemTaoMoiChiTiet
        '
        Me.BarButtonItemTaoMoiChiTiet.Enabled = False
        '
        'BarButtonItemXoaChiTiet
        '
        Me.BarButtonItemXoaChiTiet.Enabled = False
        '
        'BarButtonItemHuyThayDoiChiTiet
        '
        Me.BarButtonItemHuyThayDoiChiTiet.Enabled = False
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Size = New System.Drawing.Size(621, 36)
        '
        'LayoutControlGroupDs1
        '
        Me.LayoutControlGroupDs1.Size = New System.Drawing.Size(342, 499)
        '
        'LayoutControlGroupDs2
        '
        Me.LayoutControlGroupDs2.Size = New System.Drawing.Size(342, 499)
        '
        'LayoutControlGroupDs3
        '
        Me.LayoutControlGroupDs3.Size = New System.Drawing.Size(342, 499)
        '
        'LayoutControlGroupDs4
        '
        Me.LayoutControlGroupDs4.Size = New System.Drawing.Size(342, 499)
        '
        'LayoutControlGroupDs5
        '
        Me.LayoutControlGroupDs5.Size = New System.Drawing.Size(342, 499)
        '
        'LayoutControlGroupDs6
        '
        Me.LayoutControlGroupDs6.Size = New System.Drawing.Size(342, 499)
        '
        'LayoutControlGroupDs7
        '
        Me.LayoutControlGroupDs7.Size = New System.Drawing.Size(342, 499)
        '
        'LayoutControl2
        '
        Me.LayoutControl2.Controls.Add(Me.XtraUserControl11)
        Me.LayoutControl2.Controls.Add(Me.XtraScrollableControl1)
        Me.LayoutControl2.OptionsView.HighlightFocusedItem = True
        Me.LayoutControl2.Size = New System.Drawing.Size(360, 558)
        Me.LayoutControl2.Controls.SetChildIndex(Me.IGridControlDsTC3, 0)
        Me.LayoutControl2.Controls.SetChildIndex(Me.IGridControlDsTC4, 0)
        Me.LayoutControl2.Controls.SetChildIndex(Me.IGridControlDsTC5, 0)
        Me.LayoutControl2.Controls.SetChildIndex(Me.IGridControlDs01, 0)
        Me.LayoutControl2.Controls.SetChildIndex(Me.IGridControlDs02, 0)
        Me.LayoutControl2.Controls.SetChildIndex(Me.IGridControlDs03, 0)
        Me.LayoutControl2.Controls.SetChildIndex(Me.IGridControlDs04, 0)
        Me.LayoutControl2.Controls.SetChildIndex(Me.IGridControlDs05, 0)
        Me.LayoutControl2.Controls.SetChildIndex(Me.IGridControlDs06, 0)
        Me.LayoutControl2.Controls.SetChildIndex(Me.IGridControlDs07, 0)
        Me.LayoutControl2.Controls.SetChildIndex(Me.IGridControlDsThamChieu1, 0)
        Me.LayoutControl2.Controls.SetChildIndex(Me.IGridControlDsThamChieu2, 0)
        Me.LayoutControl2.Controls.SetChildIndex(Me.XtraScrollableControl1, 0)
        Me.LayoutControl2.Controls.SetChildIndex(Me.XtraUserControl11, 0)
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.TenITextEdit)
        Me.LayoutControl1.Controls.Add(Me.MaITextEdit)
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(370, 163, 250, 350)
        Me.LayoutControl1.OptionsFocus.AllowFocusGroups = False
        Me.LayoutControl1.OptionsFocus.AllowFocusTabbedGroups = False
        Me.LayoutControl1.OptionsView.HighlightFocusedItem = True
        Me.LayoutControl1.Size = New System.Drawing.Size(631, 558)
        Me.LayoutControl1.Controls.SetChildIndex(Me.IGridControlChiTiet01, 0)
        Me.LayoutControl1.Controls.SetChildIndex(Me.IGridControlChiTiet02, 0)
        Me.LayoutControl1.Controls.SetChildIndex(Me.IGridControlChiTiet03, 0)
        Me.LayoutControl1.Controls.SetChildIndex(Me.IGridControlChiTiet04, 0)
        Me.LayoutControl1.Controls.SetChildIndex(Me.IGridControlChiTiet05, 0)
        Me.LayoutControl1.Controls.SetChildIndex(Me.IGridControlChiTiet06, 0)
        Me.LayoutControl1.Controls.SetChildIndex(Me.PopupContainerControl2, 0)
        Me.LayoutControl1.Controls.SetChildIndex(Me.MaITextEdit, 0)
        Me.LayoutControl1.Controls.SetChildIndex(Me.TenITextEdit, 0)
        '
        'IGridControlDs07
        '
        Me.IGridControlDs07.Location = New System.Drawing.Point(11, 131)
        Me.IGridControlDs07.Size = New System.Drawing.Size(338, 495)
        '
        'IGridViewDs07
        '
        Me.IGridViewDs07.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs07.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewDs07.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewDs07.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewDs07.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs07.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs07.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewDs07.OptionsBehavior.Editable = False
        Me.IGridViewDs07.OptionsFind.AlwaysVisible = True
        Me.IGridViewDs07.OptionsFind.FindDelay = 100
        Me.IGridViewDs07.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewDs07.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewDs07.OptionsView.ColumnAutoWidth = False
        Me.IGridViewDs07.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewDs07.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewDs07.OptionsView.ShowDetailButtons = False
        Me.IGridViewDs07.OptionsView.ShowFooter = True
        '
        'IGridControlDs06
        '
        Me.IGridControlDs06.Location = New System.Drawing.Point(11, 131)
        Me.IGridControlDs06.Size = New System.Drawing.Size(338, 495)
        '
        'IGridViewDs06
        '
        Me.IGridViewDs06.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs06.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewDs06.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewDs06.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewDs06.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs06.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs06.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewDs06.OptionsBehavior.Editable = False
        Me.IGridViewDs06.OptionsFind.AlwaysVisible = True
        Me.IGridViewDs06.OptionsFind.FindDelay = 100
        Me.IGridViewDs06.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewDs06.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewDs06.OptionsView.ColumnAutoWidth = False
        Me.IGridViewDs06.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewDs06.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewDs06.OptionsView.ShowDetailButtons = False
        Me.IGridViewDs06.OptionsView.ShowFooter = True
        '
        'IGridControlDs05
        '
        Me.IGridControlDs05.Location = New System.Drawing.Point(11, 131)
        Me.IGridControlDs05.Size = New System.Drawing.Size(338, 495)
        '
        'IGridViewDs05
        '
        Me.IGridViewDs05.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs05.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewDs05.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewDs05.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewDs05.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs05.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs05.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewDs05.OptionsBehavior.Editable = False
        Me.IGridViewDs05.OptionsFind.AlwaysVisible = True
        Me.IGridViewDs05.OptionsFind.FindDelay = 100
        Me.IGridViewDs05.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewDs05.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewDs05.OptionsView.ColumnAutoWidth = False
        Me.IGridViewDs05.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewDs05.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewDs05.OptionsView.ShowDetailButtons = False
        Me.IGridViewDs05.OptionsView.ShowFooter = True
        '
        'IGridControlDs04
        '
        Me.IGridControlDs04.Location = New System.Drawing.Point(11, 131)
        Me.IGridControlDs04.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit87, Me.RepositoryItemCheckEdit70, Me.RepositoryItemCheckEdit53, Me.RepositoryItemCheckEdit42, Me.RepositoryItemCheckEdit26, Me.RepositoryItemCheckEdit10})
        Me.IGridControlDs04.Size = New System.Drawing.Size(338, 495)
        '
        'IGridViewDs04
        '
        Me.IGridViewDs04.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs04.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewDs04.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewDs04.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewDs04.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs04.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs04.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewDs04.OptionsFind.AlwaysVisible = True
        Me.IGridViewDs04.OptionsFind.FindDelay = 100
        Me.IGridViewDs04.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewDs04.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewDs04.OptionsView.ColumnAutoWidth = False
        Me.IGridViewDs04.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewDs04.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewDs04.OptionsView.ShowDetailButtons = False
        Me.IGridViewDs04.OptionsView.ShowFooter = True
        '
        'IGridControlDs03
        '
        Me.IGridControlDs03.Location = New System.Drawing.Point(11, 131)
        Me.IGridControlDs03.Size = New System.Drawing.Size(338, 495)
        '
        'IGridViewDs03
        '
        Me.IGridViewDs03.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs03.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewDs03.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewDs03.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewDs03.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs03.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs03.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewDs03.OptionsBehavior.Editable = False
        Me.IGridViewDs03.OptionsFind.AlwaysVisible = True
        Me.IGridViewDs03.OptionsFind.FindDelay = 100
        Me.IGridViewDs03.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewDs03.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewDs03.OptionsView.ColumnAutoWidth = False
        Me.IGridViewDs03.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewDs03.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewDs03.OptionsView.ShowDetailButtons = False
        Me.IGridViewDs03.OptionsView.ShowFooter = True
        '
        'IGridControlDs02
        '
        Me.IGridControlDs02.Location = New System.Drawing.Point(11, 131)
        Me.IGridControlDs02.Size = New System.Drawing.Size(338, 495)
        '
        'IGridViewDs02
        '
        Me.IGridViewDs02.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs02.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewDs02.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewDs02.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewDs02.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs02.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs02.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewDs02.OptionsBehavior.Editable = False
        Me.IGridViewDs02.OptionsFind.AlwaysVisible = True
        Me.IGridViewDs02.OptionsFind.FindDelay = 100
        Me.IGridViewDs02.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewDs02.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewDs02.OptionsView.ColumnAutoWidth = False
        Me.IGridViewDs02.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewDs02.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewDs02.OptionsView.ShowDetailButtons = False
        Me.IGridViewDs02.OptionsView.ShowFooter = True
        '
        'IGridControlDs01
        '
        Me.IGridControlDs01.DataSource = Me.ChaBindingSource
        Me.IGridControlDs01.Location = New System.Drawing.Point(11, 131)
        Me.IGridControlDs01.Size = New System.Drawing.Size(338, 495)
        '
        'IGridViewDs01
        '
        Me.IGridViewDs01.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs01.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewDs01.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewDs01.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewDs01.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs01.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewDs01.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewDs01.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colma2, Me.colten2, Me.colngay2, Me.colgia2, Me.colid2})
        Me.IGridViewDs01.OptionsBehavior.Editable = False
        Me.IGridViewDs01.OptionsFind.AlwaysVisible = True
        Me.IGridViewDs01.OptionsFind.FindDelay = 100
        Me.IGridViewDs01.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewDs01.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewDs01.OptionsView.ColumnAutoWidth = False
        Me.IGridViewDs01.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewDs01.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewDs01.OptionsView.ShowDetailButtons = False
        Me.IGridViewDs01.OptionsView.ShowFooter = True
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Size = New System.Drawing.Size(342, 499)
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Size = New System.Drawing.Size(342, 499)
        '
        'LayoutControlItem17
        '
        Me.LayoutControlItem17.Size = New System.Drawing.Size(342, 499)
        '
        'LayoutControlItem18
        '
        Me.LayoutControlItem18.Size = New System.Drawing.Size(342, 499)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Size = New System.Drawing.Size(342, 499)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Size = New System.Drawing.Size(342, 499)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Size = New System.Drawing.Size(342, 499)
        '
        'IGridControlChiTiet06
        '
        Me.IGridControlChiTiet06.Location = New System.Drawing.Point(11, 147)
        Me.IGridControlChiTiet06.Size = New System.Drawing.Size(609, 400)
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
        Me.IGridViewChiTiet06.OptionsBehavior.Editable = False
        Me.IGridViewChiTiet06.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewChiTiet06.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewChiTiet06.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewChiTiet06.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewChiTiet06.OptionsView.ShowFooter = True
        Me.IGridViewChiTiet06.OptionsView.ShowGroupPanel = False
        '
        'IGridControlChiTiet05
        '
        Me.IGridControlChiTiet05.Location = New System.Drawing.Point(11, 147)
        Me.IGridControlChiTiet05.Size = New System.Drawing.Size(609, 400)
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
        Me.IGridViewChiTiet05.OptionsBehavior.Editable = False
        Me.IGridViewChiTiet05.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewChiTiet05.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewChiTiet05.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewChiTiet05.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewChiTiet05.OptionsView.ShowFooter = True
        Me.IGridViewChiTiet05.OptionsView.ShowGroupPanel = False
        '
        'IGridControlChiTiet04
        '
        Me.IGridControlChiTiet04.Location = New System.Drawing.Point(11, 147)
        Me.IGridControlChiTiet04.Size = New System.Drawing.Size(609, 400)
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
        Me.IGridViewChiTiet04.OptionsBehavior.Editable = False
        Me.IGridViewChiTiet04.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewChiTiet04.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewChiTiet04.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewChiTiet04.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewChiTiet04.OptionsView.ShowFooter = True
        Me.IGridViewChiTiet04.OptionsView.ShowGroupPanel = False
        '
        'IGridControlChiTiet03
        '
        Me.IGridControlChiTiet03.Location = New System.Drawing.Point(11, 147)
        Me.IGridControlChiTiet03.Size = New System.Drawing.Size(609, 400)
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
        Me.IGridViewChiTiet03.OptionsBehavior.Editable = False
        Me.IGridViewChiTiet03.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewChiTiet03.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewChiTiet03.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewChiTiet03.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewChiTiet03.OptionsView.ShowFooter = True
        Me.IGridViewChiTiet03.OptionsView.ShowGroupPanel = False
        '
        'IGridControlChiTiet02
        '
        Me.IGridControlChiTiet02.DataSource = Me.FKconcopyma2858E14BBindingSource
        Me.IGridControlChiTiet02.Location = New System.Drawing.Point(11, 147)
        Me.IGridControlChiTiet02.Size = New System.Drawing.Size(609, 400)
        '
        'IGridViewChiTiet02
        '
        Me.IGridViewChiTiet02.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewChiTiet02.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewChiTiet02.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewChiTiet02.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewChiTiet02.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewChiTiet02.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewChiTiet02.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewChiTiet02.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colid3, Me.colma3, Me.colngay3, Me.colten3, Me.colgia_1})
        Me.IGridViewChiTiet02.OptionsBehavior.Editable = False
        Me.IGridViewChiTiet02.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewChiTiet02.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewChiTiet02.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewChiTiet02.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewChiTiet02.OptionsView.ShowFooter = True
        Me.IGridViewChiTiet02.OptionsView.ShowGroupPanel = False
        '
        'IGridControlChiTiet01
        '
        Me.IGridControlChiTiet01.DataSource = Me.FKconchaBindingSource
        Me.IGridControlChiTiet01.Location = New System.Drawing.Point(11, 147)
        Me.IGridControlChiTiet01.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPopupContainerEdit2})
        Me.IGridControlChiTiet01.Size = New System.Drawing.Size(609, 400)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Size = New System.Drawing.Size(613, 404)
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Size = New System.Drawing.Size(613, 404)
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Size = New System.Drawing.Size(613, 404)
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Size = New System.Drawing.Size(613, 404)
        '
        'LayoutControlItem19
        '
        Me.LayoutControlItem19.Size = New System.Drawing.Size(613, 404)
        '
        'LayoutControlItem20
        '
        Me.LayoutControlItem20.Size = New System.Drawing.Size(613, 404)
        '
        'controlValue1Chitiet01
        '
        Me.controlValue1Chitiet01.FieldName = "controlValue1Chitiet01"
        Me.controlValue1Chitiet01.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'controlValue2Chitiet01
        '
        Me.controlValue2Chitiet01.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'controlValue3Chitiet01
        '
        Me.controlValue3Chitiet01.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'controlValue4Chitiet01
        '
        Me.controlValue4Chitiet01.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx1ChiTiet01
        '
        Me.colEx1ChiTiet01.FieldName = "colEx1ChiTiet01"
        Me.colEx1ChiTiet01.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Me.colEx1ChiTiet01.UnboundExpression = "[gia] * [id] * 10"
        Me.colEx1ChiTiet01.UnboundType = DevExpress.Data.UnboundColumnType.Decimal
        '
        'colEx2ChiTiet01
        '
        Me.colEx2ChiTiet01.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx3ChiTiet01
        '
        Me.colEx3ChiTiet01.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx4ChiTiet01
        '
        Me.colEx4ChiTiet01.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx5ChiTiet01
        '
        Me.colEx5ChiTiet01.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx6ChiTiet01
        '
        Me.colEx6ChiTiet01.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx7ChiTiet01
        '
        Me.colEx7ChiTiet01.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx8ChiTiet01
        '
        Me.colEx8ChiTiet01.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'IGridViewChiTiet01
        '
        Me.IGridViewChiTiet01.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewChiTiet01.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewChiTiet01.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewChiTiet01.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewChiTiet01.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewChiTiet01.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewChiTiet01.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewChiTiet01.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colgia, Me.colid, Me.colma, Me.colngay, Me.colten})
        Me.IGridViewChiTiet01.OptionsBehavior.Editable = False
        Me.IGridViewChiTiet01.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewChiTiet01.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewChiTiet01.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewChiTiet01.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewChiTiet01.OptionsView.ShowFooter = True
        Me.IGridViewChiTiet01.OptionsView.ShowGroupPanel = False
        '
        'controlValue1Chitiet02
        '
        Me.controlValue1Chitiet02.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'controlValue2Chitiet02
        '
        Me.controlValue2Chitiet02.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'controlValue3Chitiet02
        '
        Me.controlValue3Chitiet02.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'controlValue4Chitiet02
        '
        Me.controlValue4Chitiet02.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx1ChiTiet02
        '
        Me.colEx1ChiTiet02.FieldName = "colEx1ChiTiet02"
        Me.colEx1ChiTiet02.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Me.colEx1ChiTiet02.UnboundExpression = "[gia_1] * [id] *  99"
        Me.colEx1ChiTiet02.UnboundType = DevExpress.Data.UnboundColumnType.Decimal
        '
        'colEx2ChiTiet02
        '
        Me.colEx2ChiTiet02.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx3ChiTiet02
        '
        Me.colEx3ChiTiet02.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx4ChiTiet02
        '
        Me.colEx4ChiTiet02.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx5ChiTiet02
        '
        Me.colEx5ChiTiet02.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx6ChiTiet02
        '
        Me.colEx6ChiTiet02.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx7ChiTiet02
        '
        Me.colEx7ChiTiet02.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx8ChiTiet02
        '
        Me.colEx8ChiTiet02.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'controlValue1ChiTiet06
        '
        Me.controlValue1ChiTiet06.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'controlValue2ChiTiet06
        '
        Me.controlValue2ChiTiet06.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'controlValue3ChiTiet06
        '
        Me.controlValue3ChiTiet06.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'controlValue4ChiTiet06
        '
        Me.controlValue4ChiTiet06.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx1ChiTiet06
        '
        Me.colEx1ChiTiet06.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx2ChiTiet06
        '
        Me.colEx2ChiTiet06.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx3ChiTiet06
        '
        Me.colEx3ChiTiet06.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx4ChiTiet06
        '
        Me.colEx4ChiTiet06.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx5ChiTiet06
        '
        Me.colEx5ChiTiet06.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx6ChiTiet06
        '
        Me.colEx6ChiTiet06.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx7ChiTiet06
        '
        Me.colEx7ChiTiet06.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx8ChiTiet06
        '
        Me.colEx8ChiTiet06.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'controlValue1Chitiet05
        '
        Me.controlValue1Chitiet05.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'controlValue2Chitiet05
        '
        Me.controlValue2Chitiet05.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'controlValue3Chitiet05
        '
        Me.controlValue3Chitiet05.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'controlValue4Chitiet05
        '
        Me.controlValue4Chitiet05.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx1ChiTiet05
        '
        Me.colEx1ChiTiet05.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx2ChiTiet05
        '
        Me.colEx2ChiTiet05.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx3ChiTiet05
        '
        Me.colEx3ChiTiet05.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx4ChiTiet05
        '
        Me.colEx4ChiTiet05.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx5ChiTiet05
        '
        Me.colEx5ChiTiet05.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx6ChiTiet05
        '
        Me.colEx6ChiTiet05.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx7ChiTiet05
        '
        Me.colEx7ChiTiet05.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx8ChiTiet05
        '
        Me.colEx8ChiTiet05.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'controlValue1Chitiet04
        '
        Me.controlValue1Chitiet04.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'controlValue2Chitiet04
        '
        Me.controlValue2Chitiet04.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'controlValue3Chitiet04
        '
        Me.controlValue3Chitiet04.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'controlValue4Chitiet04
        '
        Me.controlValue4Chitiet04.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx1ChiTiet04
        '
        Me.colEx1ChiTiet04.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx2ChiTiet04
        '
        Me.colEx2ChiTiet04.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx3ChiTiet04
        '
        Me.colEx3ChiTiet04.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx4ChiTiet04
        '
        Me.colEx4ChiTiet04.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx5ChiTiet04
        '
        Me.colEx5ChiTiet04.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx6ChiTiet04
        '
        Me.colEx6ChiTiet04.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx7ChiTiet04
        '
        Me.colEx7ChiTiet04.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx8ChiTiet04
        '
        Me.colEx8ChiTiet04.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'controlValue1Chitiet03
        '
        Me.controlValue1Chitiet03.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'controlValue2Chitiet03
        '
        Me.controlValue2Chitiet03.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'controlValue3Chitiet03
        '
        Me.controlValue3Chitiet03.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'controlValue4Chitiet03
        '
        Me.controlValue4Chitiet03.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx1ChiTiet03
        '
        Me.colEx1ChiTiet03.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx2ChiTiet03
        '
        Me.colEx2ChiTiet03.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx3ChiTiet03
        '
        Me.colEx3ChiTiet03.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx4ChiTiet03
        '
        Me.colEx4ChiTiet03.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx5ChiTiet03
        '
        Me.colEx5ChiTiet03.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx6ChiTiet03
        '
        Me.colEx6ChiTiet03.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx7ChiTiet03
        '
        Me.colEx7ChiTiet03.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'colEx8ChiTiet03
        '
        Me.colEx8ChiTiet03.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        '
        'PersistentRepository1
        '
        Me.PersistentRepository1.Items.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit_N0, Me.RepositoryItemTextEdit_P0, Me.RepositoryItemPopupContainerEdit1})
        '
        'IGridControlPopUp2
        '
        Me.IGridControlPopUp2.DataSource = Me.FKconchaBindingSource
        Me.IGridControlPopUp2.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit93, Me.RepositoryItemCheckEdit76, Me.RepositoryItemCheckEdit59, Me.RepositoryItemCheckEdit48, Me.RepositoryItemCheckEdit16})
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
        Me.IGridViewPopUp2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colgia1, Me.colid1, Me.colma1, Me.colngay1, Me.colten1})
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
        'IGridControlPopUp1
        '
        Me.IGridControlPopUp1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit94, Me.RepositoryItemCheckEdit77, Me.RepositoryItemCheckEdit60, Me.RepositoryItemCheckEdit49, Me.RepositoryItemCheckEdit33})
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
        'PopupContainerControl2
        '
        Me.PopupContainerControl2.Location = New System.Drawing.Point(384, 186)
        '
        'BarButtonItemXoa
        '
        Me.BarButtonItemXoa.Enabled = False
        '
        'BarButtonItemHuyThayDoi
        '
        Me.BarButtonItemHuyThayDoi.Enabled = False
        '
        'BarButtonItemLuu
        '
        Me.BarButtonItemLuu.Enabled = False
        '
        'PrintableComponentLink1
        '
        Me.PrintableComponentLink1.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLink1.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'PrintableComponentLink2
        '
        Me.PrintableComponentLink2.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLink2.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'PrintableComponentLink3
        '
        Me.PrintableComponentLink3.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLink3.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'PrintableComponentLink4
        '
        Me.PrintableComponentLink4.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLink4.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'PrintableComponentLink5
        '
        Me.PrintableComponentLink5.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLink5.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'PrintableComponentLink6
        '
        Me.PrintableComponentLink6.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLink6.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'PrintableComponentLinkDs01
        '
        Me.PrintableComponentLinkDs01.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkDs01.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'PrintableComponentLinkPop1
        '
        Me.PrintableComponentLinkPop1.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkPop1.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'PrintableComponentLinkDs02
        '
        Me.PrintableComponentLinkDs02.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkDs02.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'PrintableComponentLinkPop2
        '
        Me.PrintableComponentLinkPop2.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkPop2.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'PrintableComponentLinkDs03
        '
        Me.PrintableComponentLinkDs03.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkDs03.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'PrintableComponentLinkDs04
        '
        Me.PrintableComponentLinkDs04.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkDs04.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'PrintableComponentLinkDs05
        '
        Me.PrintableComponentLinkDs05.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkDs05.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'PrintableComponentLinkDs06
        '
        Me.PrintableComponentLinkDs06.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkDs06.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'PrintableComponentLinkDs07
        '
        Me.PrintableComponentLinkDs07.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkDs07.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'IGridControlDsThamChieu2
        '
        Me.IGridControlDsThamChieu2.Location = New System.Drawing.Point(11, 131)
        Me.IGridControlDsThamChieu2.Size = New System.Drawing.Size(338, 495)
        '
        'IGridViewDsThamChieu2
        '
        Me.IGridViewDsThamChieu2.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu2.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu2.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewDsThamChieu2.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu2.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu2.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu2.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu2.OptionsBehavior.Editable = False
        Me.IGridViewDsThamChieu2.OptionsFind.AlwaysVisible = True
        Me.IGridViewDsThamChieu2.OptionsFind.FindDelay = 100
        Me.IGridViewDsThamChieu2.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewDsThamChieu2.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewDsThamChieu2.OptionsView.ColumnAutoWidth = False
        Me.IGridViewDsThamChieu2.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewDsThamChieu2.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewDsThamChieu2.OptionsView.ShowDetailButtons = False
        Me.IGridViewDsThamChieu2.OptionsView.ShowFooter = True
        '
        'IGridControlDsThamChieu1
        '
        Me.IGridControlDsThamChieu1.Location = New System.Drawing.Point(11, 131)
        Me.IGridControlDsThamChieu1.Size = New System.Drawing.Size(338, 495)
        '
        'IGridViewDsThamChieu1
        '
        Me.IGridViewDsThamChieu1.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu1.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu1.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewDsThamChieu1.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu1.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu1.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu1.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu1.OptionsBehavior.Editable = False
        Me.IGridViewDsThamChieu1.OptionsFind.AlwaysVisible = True
        Me.IGridViewDsThamChieu1.OptionsFind.FindDelay = 100
        Me.IGridViewDsThamChieu1.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewDsThamChieu1.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewDsThamChieu1.OptionsView.ColumnAutoWidth = False
        Me.IGridViewDsThamChieu1.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewDsThamChieu1.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewDsThamChieu1.OptionsView.ShowDetailButtons = False
        Me.IGridViewDsThamChieu1.OptionsView.ShowFooter = True
        '
        'PrintableComponentLinkDsThamChieu1
        '
        Me.PrintableComponentLinkDsThamChieu1.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkDsThamChieu1.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'PrintableComponentLinkDsThamChieu2
        '
        Me.PrintableComponentLinkDsThamChieu2.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkDsThamChieu2.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'LayoutControlGroupDsThamChieu1
        '
        Me.LayoutControlGroupDsThamChieu1.Size = New System.Drawing.Size(342, 499)
        '
        'LayoutControlGroupDsThamChieu2
        '
        Me.LayoutControlGroupDsThamChieu2.Size = New System.Drawing.Size(342, 499)
        '
        'IGridControlDsTC5
        '
        Me.IGridControlDsTC5.Location = New System.Drawing.Point(11, 131)
        Me.IGridControlDsTC5.Size = New System.Drawing.Size(338, 495)
        '
        'IGridViewDsThamChieu5
        '
        Me.IGridViewDsThamChieu5.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu5.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu5.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewDsThamChieu5.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu5.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu5.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu5.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu5.OptionsBehavior.Editable = False
        Me.IGridViewDsThamChieu5.OptionsFind.AlwaysVisible = True
        Me.IGridViewDsThamChieu5.OptionsFind.FindDelay = 100
        Me.IGridViewDsThamChieu5.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewDsThamChieu5.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewDsThamChieu5.OptionsView.ColumnAutoWidth = False
        Me.IGridViewDsThamChieu5.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewDsThamChieu5.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewDsThamChieu5.OptionsView.ShowDetailButtons = False
        Me.IGridViewDsThamChieu5.OptionsView.ShowFooter = True
        '
        'IGridControlDsTC4
        '
        Me.IGridControlDsTC4.Location = New System.Drawing.Point(11, 131)
        Me.IGridControlDsTC4.Size = New System.Drawing.Size(338, 495)
        '
        'IGridViewDsThamChieu4
        '
        Me.IGridViewDsThamChieu4.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu4.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu4.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewDsThamChieu4.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu4.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu4.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu4.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu4.OptionsBehavior.Editable = False
        Me.IGridViewDsThamChieu4.OptionsFind.AlwaysVisible = True
        Me.IGridViewDsThamChieu4.OptionsFind.FindDelay = 100
        Me.IGridViewDsThamChieu4.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewDsThamChieu4.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewDsThamChieu4.OptionsView.ColumnAutoWidth = False
        Me.IGridViewDsThamChieu4.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewDsThamChieu4.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewDsThamChieu4.OptionsView.ShowDetailButtons = False
        Me.IGridViewDsThamChieu4.OptionsView.ShowFooter = True
        '
        'IGridControlDsTC3
        '
        Me.IGridControlDsTC3.Location = New System.Drawing.Point(11, 131)
        Me.IGridControlDsTC3.Size = New System.Drawing.Size(338, 495)
        '
        'IGridViewDsThamChieu3
        '
        Me.IGridViewDsThamChieu3.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu3.Appearance.FocusedRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu3.Appearance.OddRow.BackColor = System.Drawing.Color.LightCyan
        Me.IGridViewDsThamChieu3.Appearance.OddRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu3.Appearance.SelectedRow.BackColor = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu3.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.RoyalBlue
        Me.IGridViewDsThamChieu3.Appearance.SelectedRow.Options.UseBackColor = True
        Me.IGridViewDsThamChieu3.OptionsBehavior.Editable = False
        Me.IGridViewDsThamChieu3.OptionsFind.AlwaysVisible = True
        Me.IGridViewDsThamChieu3.OptionsFind.FindDelay = 100
        Me.IGridViewDsThamChieu3.OptionsNavigation.AutoFocusNewRow = True
        Me.IGridViewDsThamChieu3.OptionsNavigation.EnterMoveNextColumn = True
        Me.IGridViewDsThamChieu3.OptionsView.ColumnAutoWidth = False
        Me.IGridViewDsThamChieu3.OptionsView.EnableAppearanceOddRow = True
        Me.IGridViewDsThamChieu3.OptionsView.ShowAutoFilterRow = True
        Me.IGridViewDsThamChieu3.OptionsView.ShowDetailButtons = False
        Me.IGridViewDsThamChieu3.OptionsView.ShowFooter = True
        '
        'RepositoryItemTextEdit_N0
        '
        Me.RepositoryItemTextEdit_N0.Mask.EditMask = "N0"
        Me.RepositoryItemTextEdit_N0.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit_N0.Mask.UseMaskAsDisplayFormat = True
        '
        'RepositoryItemTextEdit_P0
        '
        Me.RepositoryItemTextEdit_P0.Mask.EditMask = "P0"
        Me.RepositoryItemTextEdit_P0.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit_P0.Mask.UseMaskAsDisplayFormat = True
        '
        'RepositoryItemCheckEdit87
        '
        Me.RepositoryItemCheckEdit87.AutoHeight = False
        Me.RepositoryItemCheckEdit87.Name = "RepositoryItemCheckEdit87"
        '
        'RepositoryItemCheckEdit93
        '
        Me.RepositoryItemCheckEdit93.AutoHeight = False
        Me.RepositoryItemCheckEdit93.Name = "RepositoryItemCheckEdit93"
        '
        'RepositoryItemCheckEdit94
        '
        Me.RepositoryItemCheckEdit94.AutoHeight = False
        Me.RepositoryItemCheckEdit94.Name = "RepositoryItemCheckEdit94"
        '
        'RepositoryItemCheckEdit70
        '
        Me.RepositoryItemCheckEdit70.AutoHeight = False
        Me.RepositoryItemCheckEdit70.Name = "RepositoryItemCheckEdit70"
        '
        'RepositoryItemCheckEdit76
        '
        Me.RepositoryItemCheckEdit76.AutoHeight = False
        Me.RepositoryItemCheckEdit76.Name = "RepositoryItemCheckEdit76"
        '
        'RepositoryItemCheckEdit77
        '
        Me.RepositoryItemCheckEdit77.AutoHeight = False
        Me.RepositoryItemCheckEdit77.Name = "RepositoryItemCheckEdit77"
        '
        'RepositoryItemCheckEdit53
        '
        Me.RepositoryItemCheckEdit53.AutoHeight = False
        Me.RepositoryItemCheckEdit53.Name = "RepositoryItemCheckEdit53"
        '
        'RepositoryItemCheckEdit59
        '
        Me.RepositoryItemCheckEdit59.AutoHeight = False
        Me.RepositoryItemCheckEdit59.Name = "RepositoryItemCheckEdit59"
        '
        'RepositoryItemCheckEdit60
        '
        Me.RepositoryItemCheckEdit60.AutoHeight = False
        Me.RepositoryItemCheckEdit60.Name = "RepositoryItemCheckEdit60"
        '
        'RepositoryItemCheckEdit42
        '
        Me.RepositoryItemCheckEdit42.AutoHeight = False
        Me.RepositoryItemCheckEdit42.Name = "RepositoryItemCheckEdit42"
        '
        'RepositoryItemCheckEdit48
        '
        Me.RepositoryItemCheckEdit48.AutoHeight = False
        Me.RepositoryItemCheckEdit48.Name = "RepositoryItemCheckEdit48"
        '
        'RepositoryItemCheckEdit49
        '
        Me.RepositoryItemCheckEdit49.AutoHeight = False
        Me.RepositoryItemCheckEdit49.Name = "RepositoryItemCheckEdit49"
        '
        'RepositoryItemCheckEdit26
        '
        Me.RepositoryItemCheckEdit26.AutoHeight = False
        Me.RepositoryItemCheckEdit26.Name = "RepositoryItemCheckEdit26"
        '
        'RepositoryItemCheckEdit33
        '
        Me.RepositoryItemCheckEdit33.AutoHeight = False
        Me.RepositoryItemCheckEdit33.Name = "RepositoryItemCheckEdit33"
        '
        'RepositoryItemCheckEdit10
        '
        Me.RepositoryItemCheckEdit10.AutoHeight = False
        Me.RepositoryItemCheckEdit10.Name = "RepositoryItemCheckEdit10"
        '
        'RepositoryItemCheckEdit16
        '
        Me.RepositoryItemCheckEdit16.AutoHeight = False
        Me.RepositoryItemCheckEdit16.Name = "RepositoryItemCheckEdit16"
        '
        'ObtetraDataSet
        '
        Me.ObtetraDataSet.DataSetName = "obtetraDataSet"
        Me.ObtetraDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ChaBindingSource
        '
        Me.ChaBindingSource.DataMember = "cha"
        Me.ChaBindingSource.DataSource = Me.ObtetraDataSet
        '
        'ChaTableAdapter
        '
        Me.ChaTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.chaTableAdapter = Me.ChaTableAdapter
        Me.TableAdapterManager.con_copyTableAdapter = Me.Con_copyTableAdapter
        Me.TableAdapterManager.conTableAdapter = Me.ConTableAdapter
        Me.TableAdapterManager.dmkhachhangTableAdapter = Nothing
        Me.TableAdapterManager.UpdateOrder = DaldaRel.obtetraDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'ConTableAdapter
        '
        Me.ConTableAdapter.ClearBeforeFill = True
        '
        'FKconchaBindingSource
        '
        Me.FKconchaBindingSource.DataMember = "FK_con_cha"
        Me.FKconchaBindingSource.DataSource = Me.ChaBindingSource
        '
        'colgia
        '
        Me.colgia.FieldName = "gia"
        Me.colgia.Name = "colgia"
        Me.colgia.Visible = True
        Me.colgia.VisibleIndex = 0
        '
        'RepositoryItemPopupContainerEdit2
        '
        Me.RepositoryItemPopupContainerEdit2.AutoHeight = False
        Me.RepositoryItemPopupContainerEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemPopupContainerEdit2.Name = "RepositoryItemPopupContainerEdit2"
        Me.RepositoryItemPopupContainerEdit2.PopupControl = Me.PopupContainerControl1
        '
        'colid
        '
        Me.colid.FieldName = "id"
        Me.colid.Name = "colid"
        Me.colid.Visible = True
        Me.colid.VisibleIndex = 1
        '
        'colma
        '
        Me.colma.ColumnEdit = Me.RepositoryItemPopupContainerEdit1
        Me.colma.FieldName = "ma"
        Me.colma.Name = "colma"
        Me.colma.Visible = True
        Me.colma.VisibleIndex = 2
        '
        'RepositoryItemPopupContainerEdit1
        '
        Me.RepositoryItemPopupContainerEdit1.AutoHeight = False
        Me.RepositoryItemPopupContainerEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemPopupContainerEdit1.Name = "RepositoryItemPopupContainerEdit1"
        '
        'colngay
        '
        Me.colngay.FieldName = "ngay"
        Me.colngay.Name = "colngay"
        Me.colngay.Visible = True
        Me.colngay.VisibleIndex = 3
        '
        'colten
        '
        Me.colten.FieldName = "ten"
        Me.colten.Name = "colten"
        Me.colten.Visible = True
        Me.colten.VisibleIndex = 4
        '
        'colgia1
        '
        Me.colgia1.FieldName = "gia"
        Me.colgia1.Name = "colgia1"
        Me.colgia1.Visible = True
        Me.colgia1.VisibleIndex = 0
        '
        'colid1
        '
        Me.colid1.FieldName = "id"
        Me.colid1.Name = "colid1"
        Me.colid1.Visible = True
        Me.colid1.VisibleIndex = 1
        '
        'colma1
        '
        Me.colma1.ColumnEdit = Me.RepositoryItemCheckEdit16
        Me.colma1.FieldName = "ma"
        Me.colma1.Name = "colma1"
        Me.colma1.Visible = True
        Me.colma1.VisibleIndex = 2
        '
        'colngay1
        '
        Me.colngay1.FieldName = "ngay"
        Me.colngay1.Name = "colngay1"
        Me.colngay1.Visible = True
        Me.colngay1.VisibleIndex = 3
        '
        'colten1
        '
        Me.colten1.FieldName = "ten"
        Me.colten1.Name = "colten1"
        Me.colten1.Visible = True
        Me.colten1.VisibleIndex = 4
        '
        'colma2
        '
        Me.colma2.FieldName = "ma"
        Me.colma2.Name = "colma2"
        Me.colma2.Visible = True
        Me.colma2.VisibleIndex = 0
        '
        'colten2
        '
        Me.colten2.FieldName = "ten"
        Me.colten2.Name = "colten2"
        Me.colten2.Visible = True
        Me.colten2.VisibleIndex = 1
        '
        'colngay2
        '
        Me.colngay2.FieldName = "ngay"
        Me.colngay2.Name = "colngay2"
        Me.colngay2.Visible = True
        Me.colngay2.VisibleIndex = 2
        '
        'colgia2
        '
        Me.colgia2.FieldName = "gia"
        Me.colgia2.Name = "colgia2"
        Me.colgia2.Visible = True
        Me.colgia2.VisibleIndex = 3
        '
        'colid2
        '
        Me.colid2.FieldName = "id"
        Me.colid2.Name = "colid2"
        Me.colid2.OptionsColumn.ReadOnly = True
        Me.colid2.Visible = True
        Me.colid2.VisibleIndex = 4
        '
        'MaITextEdit
        '
        Me.MaITextEdit.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", Me.ChaBindingSource, "ma", True))
        Me.MaITextEdit.EnterMoveNextControl = True
        Me.MaITextEdit.Location = New System.Drawing.Point(33, 26)
        Me.MaITextEdit.Name = "MaITextEdit"
        Me.MaITextEdit.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.MaITextEdit.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.MaITextEdit.Size = New System.Drawing.Size(257, 18)
        Me.MaITextEdit.StyleController = Me.LayoutControl1
        Me.MaITextEdit.TabIndex = 15
        '
        'TenITextEdit
        '
        Me.TenITextEdit.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", Me.ChaBindingSource, "ten", True))
        Me.TenITextEdit.EnterMoveNextControl = True
        Me.TenITextEdit.Location = New System.Drawing.Point(320, 26)
        Me.TenITextEdit.Name = "TenITextEdit"
        Me.TenITextEdit.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.TenITextEdit.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.TenITextEdit.Size = New System.Drawing.Size(301, 18)
        Me.TenITextEdit.StyleController = Me.LayoutControl1
        Me.TenITextEdit.TabIndex = 16
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(103, 535)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(257, 20)
        Me.XtraScrollableControl1.TabIndex = 11
        '
        'XtraUserControl11
        '
        Me.XtraUserControl11.Location = New System.Drawing.Point(3, 3)
        Me.XtraUserControl11.Margin = New System.Windows.Forms.Padding(0)
        Me.XtraUserControl11.Name = "XtraUserControl11"
        Me.XtraUserControl11.Size = New System.Drawing.Size(357, 75)
        Me.XtraUserControl11.TabIndex = 12
        '
        'PrintingSystem1
        '
        Me.PrintingSystem1.Links.AddRange(New Object() {Me.PrintableComponentLink7})
        '
        'PrintableComponentLink7
        '
        Me.PrintableComponentLink7.Component = Me.IGridControlChiTiet01
        Me.PrintableComponentLink7.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLink7.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLink7.ImageCollection.InsertImage(My.Resources.Resources.nhap_nhanh, "nhap_nhanh", GetType(My.Resources.Resources), 0)
        Me.PrintableComponentLink7.ImageCollection.Images.SetKeyName(0, "nhap_nhanh")
        Me.PrintableComponentLink7.PrintingSystem = Me.PrintingSystem1
        Me.PrintableComponentLink7.PrintingSystemBase = Me.PrintingSystem1
        '
        'FKconchaBindingSource1
        '
        Me.FKconchaBindingSource1.DataMember = "FK_con_cha"
        Me.FKconchaBindingSource1.DataSource = Me.ChaBindingSource
        '
        'colid3
        '
        Me.colid3.FieldName = "id"
        Me.colid3.Name = "colid3"
        Me.colid3.Visible = True
        Me.colid3.VisibleIndex = 0
        '
        'colma3
        '
        Me.colma3.FieldName = "ma"
        Me.colma3.Name = "colma3"
        Me.colma3.Visible = True
        Me.colma3.VisibleIndex = 1
        '
        'colngay3
        '
        Me.colngay3.FieldName = "ngay"
        Me.colngay3.Name = "colngay3"
        Me.colngay3.Visible = True
        Me.colngay3.VisibleIndex = 2
        '
        'colten3
        '
        Me.colten3.FieldName = "ten"
        Me.colten3.Name = "colten3"
        Me.colten3.Visible = True
        Me.colten3.VisibleIndex = 3
        '
        'FKconcopyma2858E14BBindingSource
        '
        Me.FKconcopyma2858E14BBindingSource.DataMember = "FK__con_copy__ma__2858E14B"
        Me.FKconcopyma2858E14BBindingSource.DataSource = Me.ChaBindingSource
        '
        'Con_copyTableAdapter
        '
        Me.Con_copyTableAdapter.ClearBeforeFill = True
        '
        'colgia_1
        '
        Me.colgia_1.FieldName = "gia_1"
        Me.colgia_1.Name = "colgia_1"
        Me.colgia_1.Visible = True
        Me.colgia_1.VisibleIndex = 4
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(996, 607)
        Me.Name = "Form2"
        CType(Me.DxValidationProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupThongTin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupChiTiet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroupChiTiet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroupDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupDs1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupDs2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupDs3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupDs4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupDs5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupDs6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupDs7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl2.ResumeLayout(False)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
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
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ApplicationMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridViewChiTiet01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridControlPopUp2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridViewPopUp2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridControlPopUp1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridViewPopUp1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl2.ResumeLayout(False)
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl1.ResumeLayout(False)
        CType(Me.PrintableComponentLink1.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLink2.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLink3.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLink4.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLink5.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLink6.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkDs01.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkPop1.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkDs02.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkPop2.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkDs03.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkDs04.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkDs05.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkDs06.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkDs07.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridControlDsThamChieu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridViewDsThamChieu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridControlDsThamChieu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridViewDsThamChieu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkDsThamChieu1.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkDsThamChieu2.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupDsThamChieu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupDsThamChieu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridControlDsTC5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridViewDsThamChieu5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridControlDsTC4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridViewDsThamChieu4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridControlDsTC3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridViewDsThamChieu3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit_N0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit_P0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit87, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit93, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit94, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit70, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit76, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit77, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ObtetraDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChaBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FKconchaBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPopupContainerEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaITextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TenITextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLink7.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FKconchaBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FKconcopyma2858E14BBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ObtetraDataSet As DaldaRel.obtetraDataSet
    Friend WithEvents ChaBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ChaTableAdapter As DaldaRel.obtetraDataSetTableAdapters.chaTableAdapter
    Friend WithEvents TableAdapterManager As DaldaRel.obtetraDataSetTableAdapters.TableAdapterManager
    Friend WithEvents ConTableAdapter As DaldaRel.obtetraDataSetTableAdapters.conTableAdapter
    Friend WithEvents FKconchaBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colgia As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colid As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colma As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colngay As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colten As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemPopupContainerEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents colgia1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colid1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colma1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colngay1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colten1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit10 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit16 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit26 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit33 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit42 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit48 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit49 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit53 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit59 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit60 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit70 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents colma2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colten2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colngay2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colgia2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colid2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit76 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit77 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit87 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit93 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit94 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemPopupContainerEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents MaITextEdit As DaldaRel.DaldaRels.ITextEdit
    Friend WithEvents TenITextEdit As DaldaRel.DaldaRels.ITextEdit
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents XtraUserControl11 As DaldaRel.XtraUserControl1
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLink7 As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents FKconchaBindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents colid3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colma3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colngay3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colten3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents FKconcopyma2858E14BBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Con_copyTableAdapter As DaldaRel.obtetraDataSetTableAdapters.con_copyTableAdapter
    Friend WithEvents colgia_1 As DevExpress.XtraGrid.Columns.GridColumn

End Class
End Namespace
