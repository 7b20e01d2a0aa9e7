Imports System.ComponentModel
Namespace DaldaRel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XtraUserControl1
    Inherits DevExpress.XtraEditors.XtraUserControl


    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.ISearchLookupEdit1 = New DaldaRel.DaldaRels.ISearchLookupEdit()
        Me.DmkhachhangBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ObtetraDataSet = New DaldaRel.obtetraDataSet()
        Me.ISearchLookupEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colma = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colten = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colmataikhoan = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.coldiachi = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colmaduong = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colmaphuong = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colmaquan = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colphanloai = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colloaikh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colghichu = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colmanhomkh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colmachinhanh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.coldienthoai = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colmasothue = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.coltentat = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colmatinh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.coltenkhuynhiemchi = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.coldaidien1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colchucvu1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.coldienthoai1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.coldaidien2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colchucvu2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.coldienthoai2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colmaquocgia = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colmakhuvuc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colmakhcaptren = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colhanmuctindung = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colhanthanhtoan = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colloaihinhkd = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colngayphatsinhgd = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colngaythanhlap = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colnganhnghekd = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colfax = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colmacu = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colbanggia = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colchietkhau = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colgiamgia = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.coldiachigiaohang = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colloaivitri = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colloaietc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colchinhanh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.coltinhtrang = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colid = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.IDateEdit2 = New DaldaRel.DaldaRels.IDateEdit()
        Me.IDateEdit1 = New DaldaRel.DaldaRels.IDateEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DmkhachhangTableAdapter = New DaldaRel.obtetraDataSetTableAdapters.dmkhachhangTableAdapter()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.ISearchLookupEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DmkhachhangBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ObtetraDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ISearchLookupEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IDateEdit2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IDateEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IDateEdit1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IDateEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.ISearchLookupEdit1)
        Me.LayoutControl1.Controls.Add(Me.IDateEdit2)
        Me.LayoutControl1.Controls.Add(Me.IDateEdit1)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(380, 123, 250, 350)
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(399, 70)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'ISearchLookupEdit1
        '
        Me.ISearchLookupEdit1.EnterMoveNextControl = True
        Me.ISearchLookupEdit1.Location = New System.Drawing.Point(54, 23)
        Me.ISearchLookupEdit1.Name = "ISearchLookupEdit1"
        Me.ISearchLookupEdit1.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.ISearchLookupEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ISearchLookupEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ISearchLookupEdit1.Properties.DataSource = Me.DmkhachhangBindingSource
        Me.ISearchLookupEdit1.Properties.DisplayMember = "ten"
        Me.ISearchLookupEdit1.Properties.ValueMember = "ma"
        Me.ISearchLookupEdit1.Properties.View = Me.ISearchLookupEdit1View
        Me.ISearchLookupEdit1.Size = New System.Drawing.Size(341, 18)
        Me.ISearchLookupEdit1.StyleController = Me.LayoutControl1
        Me.ISearchLookupEdit1.TabIndex = 6
        '
        'DmkhachhangBindingSource
        '
        Me.DmkhachhangBindingSource.DataMember = "dmkhachhang"
        Me.DmkhachhangBindingSource.DataSource = Me.ObtetraDataSet
        '
        'ObtetraDataSet
        '
        Me.ObtetraDataSet.DataSetName = "obtetraDataSet"
        Me.ObtetraDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ISearchLookupEdit1View
        '
        Me.ISearchLookupEdit1View.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colma, Me.colten, Me.colmataikhoan, Me.coldiachi, Me.colmaduong, Me.colmaphuong, Me.colmaquan, Me.colphanloai, Me.colloaikh, Me.colghichu, Me.colmanhomkh, Me.colmachinhanh, Me.coldienthoai, Me.colmasothue, Me.coltentat, Me.colmatinh, Me.coltenkhuynhiemchi, Me.coldaidien1, Me.colchucvu1, Me.coldienthoai1, Me.coldaidien2, Me.colchucvu2, Me.coldienthoai2, Me.colmaquocgia, Me.colmakhuvuc, Me.colmakhcaptren, Me.colhanmuctindung, Me.colhanthanhtoan, Me.colloaihinhkd, Me.colngayphatsinhgd, Me.colngaythanhlap, Me.colnganhnghekd, Me.colfax, Me.colmacu, Me.colbanggia, Me.colchietkhau, Me.colgiamgia, Me.coldiachigiaohang, Me.colloaivitri, Me.colloaietc, Me.colchinhanh, Me.coltinhtrang, Me.colid})
        Me.ISearchLookupEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.ISearchLookupEdit1View.Name = "ISearchLookupEdit1View"
        Me.ISearchLookupEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.ISearchLookupEdit1View.OptionsView.ShowGroupPanel = False
        '
        'colma
        '
        Me.colma.FieldName = "ma"
        Me.colma.Name = "colma"
        Me.colma.Visible = True
        Me.colma.VisibleIndex = 0
        '
        'colten
        '
        Me.colten.FieldName = "ten"
        Me.colten.Name = "colten"
        Me.colten.Visible = True
        Me.colten.VisibleIndex = 1
        '
        'colmataikhoan
        '
        Me.colmataikhoan.FieldName = "mataikhoan"
        Me.colmataikhoan.Name = "colmataikhoan"
        Me.colmataikhoan.Visible = True
        Me.colmataikhoan.VisibleIndex = 2
        '
        'coldiachi
        '
        Me.coldiachi.FieldName = "diachi"
        Me.coldiachi.Name = "coldiachi"
        Me.coldiachi.Visible = True
        Me.coldiachi.VisibleIndex = 3
        '
        'colmaduong
        '
        Me.colmaduong.FieldName = "maduong"
        Me.colmaduong.Name = "colmaduong"
        Me.colmaduong.Visible = True
        Me.colmaduong.VisibleIndex = 4
        '
        'colmaphuong
        '
        Me.colmaphuong.FieldName = "maphuong"
        Me.colmaphuong.Name = "colmaphuong"
        Me.colmaphuong.Visible = True
        Me.colmaphuong.VisibleIndex = 5
        '
        'colmaquan
        '
        Me.colmaquan.FieldName = "maquan"
        Me.colmaquan.Name = "colmaquan"
        Me.colmaquan.Visible = True
        Me.colmaquan.VisibleIndex = 6
        '
        'colphanloai
        '
        Me.colphanloai.FieldName = "phanloai"
        Me.colphanloai.Name = "colphanloai"
        Me.colphanloai.Visible = True
        Me.colphanloai.VisibleIndex = 7
        '
        'colloaikh
        '
        Me.colloaikh.FieldName = "loaikh"
        Me.colloaikh.Name = "colloaikh"
        Me.colloaikh.Visible = True
        Me.colloaikh.VisibleIndex = 8
        '
        'colghichu
        '
        Me.colghichu.FieldName = "ghichu"
        Me.colghichu.Name = "colghichu"
        Me.colghichu.Visible = True
        Me.colghichu.VisibleIndex = 9
        '
        'colmanhomkh
        '
        Me.colmanhomkh.FieldName = "manhomkh"
        Me.colmanhomkh.Name = "colmanhomkh"
        Me.colmanhomkh.Visible = True
        Me.colmanhomkh.VisibleIndex = 10
        '
        'colmachinhanh
        '
        Me.colmachinhanh.FieldName = "machinhanh"
        Me.colmachinhanh.Name = "colmachinhanh"
        Me.colmachinhanh.Visible = True
        Me.colmachinhanh.VisibleIndex = 11
        '
        'coldienthoai
        '
        Me.coldienthoai.FieldName = "dienthoai"
        Me.coldienthoai.Name = "coldienthoai"
        Me.coldienthoai.Visible = True
        Me.coldienthoai.VisibleIndex = 12
        '
        'colmasothue
        '
        Me.colmasothue.FieldName = "masothue"
        Me.colmasothue.Name = "colmasothue"
        Me.colmasothue.Visible = True
        Me.colmasothue.VisibleIndex = 13
        '
        'coltentat
        '
        Me.coltentat.FieldName = "tentat"
        Me.coltentat.Name = "coltentat"
        Me.coltentat.Visible = True
        Me.coltentat.VisibleIndex = 14
        '
        'colmatinh
        '
        Me.colmatinh.FieldName = "matinh"
        Me.colmatinh.Name = "colmatinh"
        Me.colmatinh.Visible = True
        Me.colmatinh.VisibleIndex = 15
        '
        'coltenkhuynhiemchi
        '
        Me.coltenkhuynhiemchi.FieldName = "tenkhuynhiemchi"
        Me.coltenkhuynhiemchi.Name = "coltenkhuynhiemchi"
        Me.coltenkhuynhiemchi.Visible = True
        Me.coltenkhuynhiemchi.VisibleIndex = 16
        '
        'coldaidien1
        '
        Me.coldaidien1.FieldName = "daidien1"
        Me.coldaidien1.Name = "coldaidien1"
        Me.coldaidien1.Visible = True
        Me.coldaidien1.VisibleIndex = 17
        '
        'colchucvu1
        '
        Me.colchucvu1.FieldName = "chucvu1"
        Me.colchucvu1.Name = "colchucvu1"
        Me.colchucvu1.Visible = True
        Me.colchucvu1.VisibleIndex = 18
        '
        'coldienthoai1
        '
        Me.coldienthoai1.FieldName = "dienthoai1"
        Me.coldienthoai1.Name = "coldienthoai1"
        Me.coldienthoai1.Visible = True
        Me.coldienthoai1.VisibleIndex = 19
        '
        'coldaidien2
        '
        Me.coldaidien2.FieldName = "daidien2"
        Me.coldaidien2.Name = "coldaidien2"
        Me.coldaidien2.Visible = True
        Me.coldaidien2.VisibleIndex = 20
        '
        'colchucvu2
        '
        Me.colchucvu2.FieldName = "chucvu2"
        Me.colchucvu2.Name = "colchucvu2"
        Me.colchucvu2.Visible = True
        Me.colchucvu2.VisibleIndex = 21
        '
        'coldienthoai2
        '
        Me.coldienthoai2.FieldName = "dienthoai2"
        Me.coldienthoai2.Name = "coldienthoai2"
        Me.coldienthoai2.Visible = True
        Me.coldienthoai2.VisibleIndex = 22
        '
        'colmaquocgia
        '
        Me.colmaquocgia.FieldName = "maquocgia"
        Me.colmaquocgia.Name = "colmaquocgia"
        Me.colmaquocgia.Visible = True
        Me.colmaquocgia.VisibleIndex = 23
        '
        'colmakhuvuc
        '
        Me.colmakhuvuc.FieldName = "makhuvuc"
        Me.colmakhuvuc.Name = "colmakhuvuc"
        Me.colmakhuvuc.Visible = True
        Me.colmakhuvuc.VisibleIndex = 24
        '
        'colmakhcaptren
        '
        Me.colmakhcaptren.FieldName = "makhcaptren"
        Me.colmakhcaptren.Name = "colmakhcaptren"
        Me.colmakhcaptren.Visible = True
        Me.colmakhcaptren.VisibleIndex = 25
        '
        'colhanmuctindung
        '
        Me.colhanmuctindung.FieldName = "hanmuctindung"
        Me.colhanmuctindung.Name = "colhanmuctindung"
        Me.colhanmuctindung.Visible = True
        Me.colhanmuctindung.VisibleIndex = 26
        '
        'colhanthanhtoan
        '
        Me.colhanthanhtoan.FieldName = "hanthanhtoan"
        Me.colhanthanhtoan.Name = "colhanthanhtoan"
        Me.colhanthanhtoan.Visible = True
        Me.colhanthanhtoan.VisibleIndex = 27
        '
        'colloaihinhkd
        '
        Me.colloaihinhkd.FieldName = "loaihinhkd"
        Me.colloaihinhkd.Name = "colloaihinhkd"
        Me.colloaihinhkd.Visible = True
        Me.colloaihinhkd.VisibleIndex = 28
        '
        'colngayphatsinhgd
        '
        Me.colngayphatsinhgd.FieldName = "ngayphatsinhgd"
        Me.colngayphatsinhgd.Name = "colngayphatsinhgd"
        Me.colngayphatsinhgd.Visible = True
        Me.colngayphatsinhgd.VisibleIndex = 29
        '
        'colngaythanhlap
        '
        Me.colngaythanhlap.FieldName = "ngaythanhlap"
        Me.colngaythanhlap.Name = "colngaythanhlap"
        Me.colngaythanhlap.Visible = True
        Me.colngaythanhlap.VisibleIndex = 30
        '
        'colnganhnghekd
        '
        Me.colnganhnghekd.FieldName = "nganhnghekd"
        Me.colnganhnghekd.Name = "colnganhnghekd"
        Me.colnganhnghekd.Visible = True
        Me.colnganhnghekd.VisibleIndex = 31
        '
        'colfax
        '
        Me.colfax.FieldName = "fax"
        Me.colfax.Name = "colfax"
        Me.colfax.Visible = True
        Me.colfax.VisibleIndex = 32
        '
        'colmacu
        '
        Me.colmacu.FieldName = "macu"
        Me.colmacu.Name = "colmacu"
        Me.colmacu.Visible = True
        Me.colmacu.VisibleIndex = 33
        '
        'colbanggia
        '
        Me.colbanggia.FieldName = "banggia"
        Me.colbanggia.Name = "colbanggia"
        Me.colbanggia.Visible = True
        Me.colbanggia.VisibleIndex = 34
        '
        'colchietkhau
        '
        Me.colchietkhau.FieldName = "chietkhau"
        Me.colchietkhau.Name = "colchietkhau"
        Me.colchietkhau.Visible = True
        Me.colchietkhau.VisibleIndex = 35
        '
        'colgiamgia
        '
        Me.colgiamgia.FieldName = "giamgia"
        Me.colgiamgia.Name = "colgiamgia"
        Me.colgiamgia.Visible = True
        Me.colgiamgia.VisibleIndex = 36
        '
        'coldiachigiaohang
        '
        Me.coldiachigiaohang.FieldName = "diachigiaohang"
        Me.coldiachigiaohang.Name = "coldiachigiaohang"
        Me.coldiachigiaohang.Visible = True
        Me.coldiachigiaohang.VisibleIndex = 37
        '
        'colloaivitri
        '
        Me.colloaivitri.FieldName = "loaivitri"
        Me.colloaivitri.Name = "colloaivitri"
        Me.colloaivitri.Visible = True
        Me.colloaivitri.VisibleIndex = 38
        '
        'colloaietc
        '
        Me.colloaietc.FieldName = "loaietc"
        Me.colloaietc.Name = "colloaietc"
        Me.colloaietc.Visible = True
        Me.colloaietc.VisibleIndex = 39
        '
        'colchinhanh
        '
        Me.colchinhanh.FieldName = "chinhanh"
        Me.colchinhanh.Name = "colchinhanh"
        Me.colchinhanh.Visible = True
        Me.colchinhanh.VisibleIndex = 40
        '
        'coltinhtrang
        '
        Me.coltinhtrang.FieldName = "tinhtrang"
        Me.coltinhtrang.Name = "coltinhtrang"
        Me.coltinhtrang.Visible = True
        Me.coltinhtrang.VisibleIndex = 41
        '
        'colid
        '
        Me.colid.FieldName = "id"
        Me.colid.Name = "colid"
        Me.colid.OptionsColumn.ReadOnly = True
        Me.colid.Visible = True
        Me.colid.VisibleIndex = 42
        '
        'IDateEdit2
        '
        Me.IDateEdit2.EditValue = Nothing
        Me.IDateEdit2.EnterMoveNextControl = True
        Me.IDateEdit2.Location = New System.Drawing.Point(250, 43)
        Me.IDateEdit2.Name = "IDateEdit2"
        Me.IDateEdit2.Properties.AllowDropDownWhenReadOnly = DevExpress.Utils.DefaultBoolean.[False]
        Me.IDateEdit2.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.IDateEdit2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.IDateEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.IDateEdit2.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.IDateEdit2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.IDateEdit2.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.IDateEdit2.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.IDateEdit2.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.IDateEdit2.Size = New System.Drawing.Size(145, 18)
        Me.IDateEdit2.StyleController = Me.LayoutControl1
        Me.IDateEdit2.TabIndex = 5
        '
        'IDateEdit1
        '
        Me.IDateEdit1.EditValue = Nothing
        Me.IDateEdit1.EnterMoveNextControl = True
        Me.IDateEdit1.Location = New System.Drawing.Point(54, 43)
        Me.IDateEdit1.Name = "IDateEdit1"
        Me.IDateEdit1.Properties.AllowDropDownWhenReadOnly = DevExpress.Utils.DefaultBoolean.[False]
        Me.IDateEdit1.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.IDateEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.IDateEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.IDateEdit1.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.IDateEdit1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.IDateEdit1.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.IDateEdit1.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.IDateEdit1.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.IDateEdit1.Size = New System.Drawing.Size(144, 18)
        Me.IDateEdit1.StyleController = Me.LayoutControl1
        Me.IDateEdit1.TabIndex = 4
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.BestFitWeight = 10
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup2})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(399, 70)
        Me.LayoutControlGroup1.Text = "Thời gian"
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.CustomizationFormText = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3, Me.LayoutControlItem2, Me.LayoutControlItem1})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(399, 70)
        Me.LayoutControlGroup2.Text = "Thời gian"
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.ISearchLookupEdit1
        Me.LayoutControlItem3.CustomizationFormText = "Thời gian"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.LayoutControlItem3.Size = New System.Drawing.Size(393, 20)
        Me.LayoutControlItem3.Text = "Thời gian"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(47, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.IDateEdit2
        Me.LayoutControlItem2.CustomizationFormText = "Đến ngày"
        Me.LayoutControlItem2.ImageToTextDistance = 1
        Me.LayoutControlItem2.Location = New System.Drawing.Point(196, 20)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.LayoutControlItem2.Size = New System.Drawing.Size(197, 25)
        Me.LayoutControlItem2.Text = "Đến ngày"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(47, 13)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.IDateEdit1
        Me.LayoutControlItem1.CustomizationFormText = "Từ ngày"
        Me.LayoutControlItem1.ImageToTextDistance = 1
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 20)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.LayoutControlItem1.Size = New System.Drawing.Size(196, 25)
        Me.LayoutControlItem1.Text = "Từ ngày"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(47, 13)
        '
        'DmkhachhangTableAdapter
        '
        Me.DmkhachhangTableAdapter.ClearBeforeFill = True
        '
        'XtraUserControl1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControl1)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "XtraUserControl1"
        Me.Size = New System.Drawing.Size(399, 70)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.ISearchLookupEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DmkhachhangBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ObtetraDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ISearchLookupEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IDateEdit2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IDateEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IDateEdit1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IDateEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents DmkhachhangBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ObtetraDataSet As DaldaRel.obtetraDataSet
    Friend WithEvents ISearchLookupEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colma As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colten As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmataikhoan As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents coldiachi As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmaduong As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmaphuong As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmaquan As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colphanloai As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colloaikh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colghichu As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmanhomkh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmachinhanh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents coldienthoai As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmasothue As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents coltentat As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmatinh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents coltenkhuynhiemchi As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents coldaidien1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colchucvu1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents coldienthoai1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents coldaidien2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colchucvu2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents coldienthoai2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmaquocgia As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmakhuvuc As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmakhcaptren As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colhanmuctindung As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colhanthanhtoan As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colloaihinhkd As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colngayphatsinhgd As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colngaythanhlap As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colnganhnghekd As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colfax As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmacu As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colbanggia As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colchietkhau As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colgiamgia As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents coldiachigiaohang As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colloaivitri As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colloaietc As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colchinhanh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents coltinhtrang As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colid As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DmkhachhangTableAdapter As DaldaRel.obtetraDataSetTableAdapters.dmkhachhangTableAdapter
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Public WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Public WithEvents ISearchLookupEdit1 As DaldaRel.DaldaRels.ISearchLookupEdit
    Public WithEvents IDateEdit2 As DaldaRel.DaldaRels.IDateEdit
    Public WithEvents IDateEdit1 As DaldaRel.DaldaRels.IDateEdit
End Class
End Namespace
