Imports DaldaRel.DaldaRels
Imports DaldaRel.General
Imports DaldaRel.Ultilities

Namespace DaldaRel
Public Class Form2
    Inherits IFormDoi

#Region "Custom"

    Private x As New xtrausercontrol2
    Public Sub New()
        ' The base constructor has already run, so its grid views exist before
        ' InitializeComponent.
        IGridViewDs01.setColumnCheck()
        IGridViewChiTiet01.setColumnCheck()
        IGridViewPopUp1.setColumnCheck()

        ' This call is required by the designer.
        InitializeComponent()
        ' Mono's BindingSource drops a DataMember set before its DataSource during BeginInit.
        FKconchaBindingSource.DataMember = "FK_con_cha"
        FKconcopyma2858E14BBindingSource.DataMember = "FK__con_copy__ma__2858E14B"
        ' The designer left the master fields without layout items, so view mode (Editor.setReadonly) never locked them.
        LayoutControlGroupThongTin.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {
            New DevExpress.XtraLayout.LayoutControlItem With {.Control = MaITextEdit, .TextVisible = False, .Size = New Size(287, 22)},
            New DevExpress.XtraLayout.LayoutControlItem With {.Control = TenITextEdit, .TextVisible = False, .Location = New Point(287, 0), .Size = New Size(334, 22)}})

        ' Add any initialization after the InitializeComponent() call.
        setSoTabThamChieu(0)
        setSoTab(2)
        setObj(ObtetraDataSet, Me.ObtetraDataSet.cha, ChaBindingSource, TableAdapterManager, ChaTableAdapter, MaITextEdit, TenITextEdit)
        setTab1(Me.ObtetraDataSet.con, Me.FKconchaBindingSource, Me.ConTableAdapter)
        setTab2(Me.ObtetraDataSet.con_copy, Me.FKconcopyma2858E14BBindingSource, Me.Con_copyTableAdapter)

        setColumnsChangeTab1(New ArrayList From {"gia"})
        setColumnsChangeTab2(New ArrayList From {"gia_1"})

        ' Extra column is [gia] * [id] * 10 as Decimal, e.g. gia 2 and id 3 give 60; the second
        ' tab uses [gia_1] * [id] * 99 instead.
        setColumnValueTab1(Me.colEx1ChiTiet01, Me.colgia)
        setColumnValueTab2(Me.colEx1ChiTiet02, Me.colgia_1)


    End Sub

    Private Sub BarButtonItemBaoCao_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemBaoCao.ItemClick
        PrintableComponentLink7.ShowRibbonPreview(DevExpress.LookAndFeel.UserLookAndFeel.Default)
    End Sub

    ' Mono remakes the detail lists only when the master row moves; .NET also when its ma changes, so new detail rows take the ma as typed.
    Private Sub MaITextEdit_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles MaITextEdit.Validated
        ChaBindingSource.CurrencyManager.Refresh()
    End Sub

#End Region

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Con_copyTableAdapter.Fill(Me.ObtetraDataSet.con_copy)
        Me.ChaTableAdapter.Fill(Me.ObtetraDataSet.cha)
        Me.ConTableAdapter.Fill(Me.ObtetraDataSet.con)
        setHeaderFooter("", "")
    End Sub
End Class
End Namespace
