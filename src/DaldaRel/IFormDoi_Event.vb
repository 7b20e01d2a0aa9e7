' Partial ribbon form that drives one record bound through the BindingSource bd, six grid views
' IGridViewChiTiet01 to 06, and the ribbon buttons that act on them. It keeps per-column values in
' the hashtables htNew, htEdit and htEditTab1 to htEditTab6, keyed by column name, and offers
' empty overridable Sub hooks and True-returning Function hooks around each toolbar action so a
' derived form can add steps or veto one. setReadonlyControl switches layout editors, grids,
' validation and ribbon buttons between browse and edit mode together. setObj must run before the
' new-record handler, because that handler reads bd, dt and controlFirst stored there. setTab1 to
' setTab6 store each table and binding source and pass them, with the matching grid, to
' iclass.addTab1.
Imports System.ComponentModel

Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraSplashScreen

Namespace DaldaRel
Partial Public Class IFormDoi
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

#Region "Set HashTable"

#Region "Set flagInitNewRowTab"
    ''' <summary>
    ''' Each setFlagInitNewRowTabN only stores b into the matching flagInitNewRowN field, with no
    ''' other effect here.
    ''' </summary>
    Protected Sub setFlagInitNewRowTab1(ByVal b As Boolean)
        Me.flagInitNewRow1 = b
    End Sub
    Protected Sub setFlagInitNewRowTab2(ByVal b As Boolean)
        Me.flagInitNewRow2 = b
    End Sub
    Protected Sub setFlagInitNewRowTab3(ByVal b As Boolean)
        Me.flagInitNewRow3 = b
    End Sub
    Protected Sub setFlagInitNewRowTab4(ByVal b As Boolean)
        Me.flagInitNewRow4 = b
    End Sub
    Protected Sub setFlagInitNewRowTab5(ByVal b As Boolean)
        Me.flagInitNewRow5 = b
    End Sub
    Protected Sub setFlagInitNewRowTab6(ByVal b As Boolean)
        Me.flagInitNewRow6 = b
    End Sub
#End Region


    ''' <summary>
    ''' Mirrors the grid's row selection into its "Mark" column. It has no Handles clause, so it
    ''' runs only where it is attached with AddHandler. The grid needs a column named "Mark".
    ''' </summary>
    Private Sub View_SelectionChanged(ByVal sender As Object, ByVal e As DevExpress.Data.SelectionChangedEventArgs)
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Select Case e.Action
            ' Add and Remove change a single row, so only the controller row's Mark is written,
            ' True on select and False on unselect.
            Case CollectionChangeAction.Add
                view.SetRowCellValue(e.ControllerRow, view.Columns("Mark"), True)
            Case CollectionChangeAction.Remove
                view.SetRowCellValue(e.ControllerRow, view.Columns("Mark"), False)
            ' Refresh reports a bulk change, such as select-all or clear, so every data row's Mark
            ' is rewritten from IsRowSelected. With DataRowCount 3, handles 0, 1 and 2 are set.
            Case CollectionChangeAction.Refresh
                For i As Integer = 0 To view.DataRowCount - 1
                    view.SetRowCellValue(i, view.Columns("Mark"), view.IsRowSelected(i))
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Turns a click on a data cell into a selection toggle: clicking a selected row unselects it,
    ''' and clicking an unselected row adds it to the selection without clearing the others. Clicks
    ''' outside row cells fall through to the grid's normal handling.
    ''' </summary>
    Private Sub View_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        Try
            Dim view As GridView = CType(sender, GridView)
            Dim hInfo As GridHitInfo = view.CalcHitInfo(e.Location)
            If hInfo.InRowCell Then
                If view.IsRowSelected(hInfo.RowHandle) Then
                    view.UnselectRow(hInfo.RowHandle)
                Else
                    view.SelectRow(hInfo.RowHandle)
                End If
                ' Marking the event handled stops the grid's own click processing, which would
                ' otherwise change the selection again after the toggle. If e is not a
                ' DXMouseEventArgs, the cast throws, and the catch below shows the message
                ' prefixed with "view_mousedown".
                CType(e, DevExpress.Utils.DXMouseEventArgs).Handled = True
            End If
        Catch ex As Exception
            MessageBox.Show("view_mousedown" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Numbers the row indicator from 1, so handle 0 shows "1" and handle 9 shows "10".
    ''' </summary>
    Private Sub view_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As RowIndicatorCustomDrawEventArgs) Handles view.CustomDrawRowIndicator
        Dim temp As Boolean = False
        ' Negative handles, which are not data rows, return here and keep the grid's default
        ' indicator drawing.
        If e.RowHandle < 0 Then Return
        If e.Info.IsRowIndicator Then
            e.Info.DisplayText = (e.RowHandle + 1).ToString()
            If Not temp Then
                ' ImageIndex -1 removes the indicator glyph, so the cell shows only the number.
                e.Info.ImageIndex = -1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Upserts into htEdit by removing any entry with the same column name before adding, so the
    ''' table keeps one entry per column and the latest value wins. For example, ("ten", "A") then
    ''' ("ten", "B") leaves only "ten" -&gt; "B".
    ''' </summary>
    Public Sub setSuaTruocKhiLuu(ByVal tên_cột As String, ByVal giá_trị As Object)
        If htEdit.ContainsKey(tên_cột) Then
            htEdit.Remove(tên_cột)
            htEdit.Add(tên_cột, giá_trị)
        Else
            htEdit.Add(tên_cột, giá_trị)
        End If
    End Sub
    ''' <summary>
    ''' Each setSuaTruocKhiLuuTabN does the same remove-then-add upsert against htEditTabN, so
    ''' repeated calls for one column keep only the last value.
    ''' </summary>
    Public Sub setSuaTruocKhiLuuTab1(ByVal tên_cột As String, ByVal giá_trị As Object)
        If htEditTab1.ContainsKey(tên_cột) Then
            htEditTab1.Remove(tên_cột)
            htEditTab1.Add(tên_cột, giá_trị)
        Else
            htEditTab1.Add(tên_cột, giá_trị)
        End If
    End Sub
    Public Sub setSuaTruocKhiLuuTab2(ByVal tên_cột As String, ByVal giá_trị As Object)
        If htEditTab2.ContainsKey(tên_cột) Then
            htEditTab2.Remove(tên_cột)
            htEditTab2.Add(tên_cột, giá_trị)
        Else
            htEditTab2.Add(tên_cột, giá_trị)
        End If
    End Sub
    Public Sub setSuaTruocKhiLuuTab3(ByVal tên_cột As String, ByVal giá_trị As Object)
        If htEditTab3.ContainsKey(tên_cột) Then
            htEditTab3.Remove(tên_cột)
            htEditTab3.Add(tên_cột, giá_trị)
        Else
            htEditTab3.Add(tên_cột, giá_trị)
        End If
    End Sub
    Public Sub setSuaTruocKhiLuuTab4(ByVal tên_cột As String, ByVal giá_trị As Object)
        If htEditTab4.ContainsKey(tên_cột) Then
            htEditTab4.Remove(tên_cột)
            htEditTab4.Add(tên_cột, giá_trị)
        Else
            htEditTab4.Add(tên_cột, giá_trị)
        End If
    End Sub
    Public Sub setSuaTruocKhiLuuTab5(ByVal tên_cột As String, ByVal giá_trị As Object)
        If htEditTab5.ContainsKey(tên_cột) Then
            htEditTab5.Remove(tên_cột)
            htEditTab5.Add(tên_cột, giá_trị)
        Else
            htEditTab5.Add(tên_cột, giá_trị)
        End If
    End Sub
    Public Sub setSuaTruocKhiLuuTab6(ByVal tên_cột As String, ByVal giá_trị As Object)
        If htEditTab6.ContainsKey(tên_cột) Then
            htEditTab6.Remove(tên_cột)
            htEditTab6.Add(tên_cột, giá_trị)
        Else
            htEditTab6.Add(tên_cột, giá_trị)
        End If
    End Sub
#End Region

#Region "Set Header In"

    ''' <summary>
    ''' Sends the same company and address, an empty third argument and the shared printingSystem1
    ''' to fifteen grids, each paired with its own PrintableComponentLink. Every printable grid
    ''' therefore gets identical header and footer text.
    ''' </summary>
    Public Sub setHeaderFooter(ByVal company As String, ByVal address As String)
        IGridViewChiTiet01.setHeaderFooter(company, address, "", Me.printingSystem1, Me.PrintableComponentLink1)
        IGridViewChiTiet02.setHeaderFooter(company, address, "", Me.printingSystem1, Me.PrintableComponentLink2)
        IGridViewChiTiet03.setHeaderFooter(company, address, "", Me.printingSystem1, Me.PrintableComponentLink3)
        IGridViewChiTiet04.setHeaderFooter(company, address, "", Me.printingSystem1, Me.PrintableComponentLink4)
        IGridViewChiTiet05.setHeaderFooter(company, address, "", Me.printingSystem1, Me.PrintableComponentLink5)
        IGridViewChiTiet06.setHeaderFooter(company, address, "", Me.printingSystem1, Me.PrintableComponentLink6)

        IGridViewDs01.setHeaderFooter(company, address, "", Me.printingSystem1, Me.PrintableComponentLinkDs01)
        IGridViewDs02.setHeaderFooter(company, address, "", Me.printingSystem1, Me.PrintableComponentLinkDs02)
        IGridViewDs03.setHeaderFooter(company, address, "", Me.printingSystem1, Me.PrintableComponentLinkDs03)
        IGridViewDs04.setHeaderFooter(company, address, "", Me.printingSystem1, Me.PrintableComponentLinkDs04)
        IGridViewDs05.setHeaderFooter(company, address, "", Me.printingSystem1, Me.PrintableComponentLinkDs05)
        IGridViewDs06.setHeaderFooter(company, address, "", Me.printingSystem1, Me.PrintableComponentLinkDs06)
        IGridViewDs07.setHeaderFooter(company, address, "", Me.printingSystem1, Me.PrintableComponentLinkDs07)

        IGridViewPopUp1.setHeaderFooter(company, address, "", Me.printingSystem1, Me.PrintableComponentLinkPop1)
        IGridViewPopUp2.setHeaderFooter(company, address, "", Me.printingSystem1, Me.PrintableComponentLinkPop2)
    End Sub

#End Region

#Region "Set Cột Ẩn Mặc Định Khi Thêm Mới"
    ''' <summary>
    ''' Upserts a default value for a column of dt into htNew. The new-record handler copies every
    ''' htNew entry into each row it adds, so a key that is not a column of dt produces a warning on
    ''' every new-record click.
    ''' </summary>
    Public Sub setMacDinhCotAn(ByVal tên_cột As String, ByVal giá_trị As Object)
        If htNew.ContainsKey(tên_cột) Then
            htNew.Remove(tên_cột)
            htNew.Add(tên_cột, giá_trị)
        Else
            htNew.Add(tên_cột, giá_trị)
        End If
    End Sub
#End Region

#Region "Sub"

    ''' <summary>
    ''' Overridable no-op hooks a derived form overrides to run code around an action. In this class
    ''' part, the new-record handler calls setSubTruoc_TaoMoi before its check and setSubSau_TaoMoi
    ''' after the row is added.
    ''' </summary>
    Public Overridable Sub setSubTruoc_UpdateAll()
    End Sub
    Public Overridable Sub setSubTruoc_Luu()
    End Sub
    Public Overridable Sub setSubSau_Luu()
    End Sub
    Public Overridable Sub setSubTruoc_TaoMoi()
    End Sub
    Public Overridable Sub setSubSau_TaoMoi()
    End Sub
    Public Overridable Sub setSubTruoc_Sua()
    End Sub
    Public Overridable Sub setSubSau_Sua()
    End Sub
    Public Overridable Sub setSubTruoc_Xoa()
    End Sub
    Public Overridable Sub setSubSau_Xoa()
    End Sub
    Public Overridable Sub setSubTruoc_HuyThayDoi()
    End Sub
    Public Overridable Sub setSubSau_HuyThayDoi()
    End Sub
    Public Overridable Sub setSubTruoc_In()
    End Sub
    Public Overridable Sub setSubSau_In()
    End Sub
    Public Overridable Sub setSubTruoc_Thoat()
    End Sub
    Public Overridable Sub setSubTruoc_LamTuoi()
    End Sub
    Public Overridable Sub setSubSau_LamTuoi()
    End Sub
    Public Overridable Sub setSubTruoc_DauTien()
    End Sub
    Public Overridable Sub setSubSau_DauTien()
    End Sub
    Public Overridable Sub setSubTruoc_Truoc()
    End Sub
    Public Overridable Sub setSubSau_Truoc()
    End Sub
    Public Overridable Sub setSubTruoc_Sau()
    End Sub
    Public Overridable Sub setSubSau_Sau()
    End Sub
    Public Overridable Sub setSubTruoc_Cuoi()
    End Sub
    Public Overridable Sub setSubSau_Cuoi()
    End Sub

#End Region

#Region "Func"

    ''' <summary>
    ''' Overridable guards that return True by default. The new-record handler proceeds only when
    ''' setFuncTruoc_TaoMoi returns True, so an override returning False cancels the action after
    ''' setSubTruoc_TaoMoi has already run.
    ''' </summary>
    Public Overridable Function setFuncTruoc_Luu() As Boolean
        Return True
    End Function
    Public Overridable Function setFuncSau_Luu() As Boolean
        Return True
    End Function
    Public Overridable Function setFuncTruoc_TaoMoi() As Boolean
        Return True
    End Function
    Public Overridable Function setFuncSau_TaoMoi() As Boolean
        Return True
    End Function
    Public Overridable Function setFuncTruoc_Sua() As Boolean
        Return True
    End Function
    Public Overridable Function setFuncSau_Sua() As Boolean
        Return True
    End Function
    Public Overridable Function setFuncTruoc_HuyThayDoi() As Boolean
        Return True
    End Function
    Public Overridable Function setFuncTruoc_Xoa() As Boolean
        Return True
    End Function
    Public Overridable Function setFuncSau_Xoa() As Boolean
        Return True
    End Function
    Public Overridable Function setFuncSau_HuyThayDoi() As Boolean
        Return True
    End Function
    Public Overridable Function setFuncTruoc_In() As Boolean
        Return True
    End Function
    Public Overridable Function setFuncSau_in() As Boolean
        Return True
    End Function
    Public Overridable Function setFuncTruoc_Thoat() As Boolean
        Return True
    End Function
    Public Overridable Function setFuncTruoc_LamTuoi() As Boolean
        Return True
    End Function
    Public Overridable Function setFuncSau_LamTuoi() As Boolean
        Return True
    End Function
    Public Overridable Function setFuncTruoc_DauTien() As Boolean
        Return True
    End Function
    Public Overridable Function setFuncSau_DauTien() As Boolean
        Return True
    End Function
    Public Overridable Function setFuncTruoc_Truoc() As Boolean
        Return True
    End Function
    Public Overridable Function setFuncSau_Truoc() As Boolean
        Return True
    End Function
    Public Overridable Function setFuncTruoc_Sau() As Boolean
        Return True
    End Function
    Public Overridable Function setFuncSau_Sau() As Boolean
        Return True
    End Function
    Public Overridable Function setFuncTruoc_Cuoi() As Boolean
        Return True
    End Function
    Public Overridable Function setFuncSau_Cuoi() As Boolean
        Return True
    End Function

#End Region

#Region "setTab1 - setTab6 - setPopUp"
    ''' <summary>
    ''' Each setTabN stores the table and binding source in dtN and bdN, then forwards them and the
    ''' third argument to iclass.addTab1 together with grid IGridViewChiTietN. The third argument is
    ''' only forwarded, not kept.
    ''' </summary>
    Public Sub setTab1(ByVal dt1 As DataTable, ByVal bd1 As BindingSource, ByVal ad1 As Object)
        Me.dt1 = dt1
        Me.bd1 = bd1
        iclass.addTab1(dt1, bd1, ad1, IGridViewChiTiet01)
    End Sub
    Public Sub setTab2(ByVal dt2 As DataTable, ByVal bd2 As BindingSource, ByVal ad2 As Object)
        Me.dt2 = dt2
        Me.bd2 = bd2
        iclass.addTab1(dt2, bd2, ad2, IGridViewChiTiet02)
    End Sub
    Public Sub setTab3(ByVal dt3 As DataTable, ByVal bd3 As BindingSource, ByVal ad3 As Object)
        Me.dt3 = dt3
        Me.bd3 = bd3
        iclass.addTab1(dt3, bd3, ad3, IGridViewChiTiet03)
    End Sub
    Public Sub setTab4(ByVal dt4 As DataTable, ByVal bd4 As BindingSource, ByVal ad4 As Object)
        Me.dt4 = dt4
        Me.bd4 = bd4
        iclass.addTab1(dt4, bd4, ad4, IGridViewChiTiet04)
    End Sub
    Public Sub setTab5(ByVal dt5 As DataTable, ByVal bd5 As BindingSource, ByVal ad5 As Object)
        Me.dt5 = dt5
        Me.bd5 = bd5
        iclass.addTab1(dt5, bd5, ad5, IGridViewChiTiet05)
    End Sub
    Public Sub setTab6(ByVal dt6 As DataTable, ByVal bd6 As BindingSource, ByVal ad6 As Object)
        Me.dt6 = dt6
        Me.bd6 = bd6
        iclass.addTab1(dt6, bd6, ad6, IGridViewChiTiet06)
    End Sub

    ''' <summary>
    ''' setPopUp1 and setPopUp2 only store the table and binding source in the dtPopUpN and bdPopUpN
    ''' fields.
    ''' </summary>
    Public Sub setPopUp1(ByVal dtpopupNew1 As DataTable, ByVal bdpopupNew1 As BindingSource, ByVal adpopup1 As Object)
        dtPopUp1 = dtpopupNew1
        bdPopUp1 = bdpopupNew1
    End Sub
    Public Sub setPopUp2(ByVal dtpopupNew2 As DataTable, ByVal bdpopupNew2 As BindingSource, ByVal adpopup2 As Object)
        dtPopUp2 = dtpopupNew2
        bdPopUp2 = bdpopupNew2
    End Sub

#End Region

#Region "setFunc"
    ''' <summary>
    ''' Stores the objects that the ribbon handlers use: bd, dt and controlFirst are read when a new
    ''' record is created. It also attaches controlLast_KeyDown to controlLast and passes the same
    ''' objects, without controlLast, to iclass.setObj. It must be called before any new-record
    ''' click.
    ''' </summary>
    Public Sub setObj(ByVal ds As DataSet, ByVal dt As DataTable, ByVal bd As BindingSource, ByVal am As Object, ByVal ad As Object, ByVal controlFirst As BaseEdit, ByVal controlLast As BaseEdit)
        Me.bd = bd
        Me.ds = ds
        Me.dt = dt
        Me.am = am
        Me.ad = ad
        Me.controlFirst = controlFirst
        Me.controlLast = controlLast
        AddHandler controlLast.KeyDown, AddressOf Me.controlLast_KeyDown
        iclass.setObj(ds, dt, bd, am, ad, controlFirst)
    End Sub
    ''' <summary>
    ''' Returns True when bd.Find locates a row whose "ma" value equals sMa. Find returns that row's
    ''' index, or -1 when no row matches, so a match at index 4 gives True and no match gives False.
    ''' The list behind bd needs a "ma" property.
    ''' </summary>
    Public Function getKiemTraMaTonTai(ByVal sMa As String) As Boolean
        If bd.Find("ma", sMa) = -1 Then
            Return False
        Else
            Return True
        End If
    End Function
#End Region

    ''' <summary>
    ''' True puts the form in browse mode: layout editors become read-only, the six IGridViewChiTiet
    ''' grids become non-editable with no new-item row, and IGridViewDs01.setLock receives False.
    ''' False reverses each step, with the new-item row at the bottom and setLock(True).
    ''' </summary>
    Private Sub setReadonlyControl(ByVal b As Boolean)
        Editor.setReadonly(LayoutControl1, b)
        If b Then
            ' An exception in either grid block is caught, so the validation-mode and button
            ' updates after it still run.
            Try
                IGridViewChiTiet01.OptionsBehavior.Editable = False
                IGridViewChiTiet01.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None
                IGridViewChiTiet02.OptionsBehavior.Editable = False
                IGridViewChiTiet02.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None
                IGridViewChiTiet03.OptionsBehavior.Editable = False
                IGridViewChiTiet03.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None
                IGridViewChiTiet04.OptionsBehavior.Editable = False
                IGridViewChiTiet04.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None
                IGridViewChiTiet05.OptionsBehavior.Editable = False
                IGridViewChiTiet05.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None
                IGridViewChiTiet06.OptionsBehavior.Editable = False
                IGridViewChiTiet06.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None

                IGridViewDs01.setLock(False)

            Catch ex As Exception
            End Try
        Else
            Try
                IGridViewChiTiet01.OptionsBehavior.Editable = True
                IGridViewChiTiet01.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
                IGridViewChiTiet02.OptionsBehavior.Editable = True
                IGridViewChiTiet02.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
                IGridViewChiTiet03.OptionsBehavior.Editable = True
                IGridViewChiTiet03.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
                IGridViewChiTiet04.OptionsBehavior.Editable = True
                IGridViewChiTiet04.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
                IGridViewChiTiet05.OptionsBehavior.Editable = True
                IGridViewChiTiet05.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
                IGridViewChiTiet06.OptionsBehavior.Editable = True
                IGridViewChiTiet06.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom

                IGridViewDs01.setLock(True)

            Catch ex As Exception
            End Try
        End If
        ' Validation runs on its own only in edit mode (Auto). In browse mode it is set to Manual,
        ' so read-only editors do not raise validation errors.
        If b Then
            DxValidationProvider1.ValidationMode = DevExpress.XtraEditors.DXErrorProvider.ValidationMode.Manual
            setButtonTrangThaiSua(False)
        Else
            DxValidationProvider1.ValidationMode = DevExpress.XtraEditors.DXErrorProvider.ValidationMode.Auto
            setButtonTrangThaiSua(True)
        End If
    End Sub
    ''' <summary>
    ''' Save, delete and cancel follow b, while create, edit, navigation and report take the
    ''' opposite value, so only one of the two sets is usable at a time. For example, b = True
    ''' enables save and disables create. The item buttons then follow b through
    ''' setTrangThaiSuaChiTiet.
    ''' </summary>
    Private Sub setButtonTrangThaiSua(ByVal b As Boolean)
        BarButtonGroupLuu.Enabled = b
        BarButtonItemLuu.Enabled = b
        BarStaticItemLuu.Enabled = b
        BarButtonItemXoa.Enabled = b
        BarButtonGroupXoa.Enabled = b
        BarStaticItemXoa.Enabled = b
        BarButtonItemHuyThayDoi.Enabled = b
        BarButtonGroupHuyThayDoi.Enabled = b
        BarStaticItemHuyThayDoi.Enabled = b

        If b Then
            BarButtonItemTaoMoi.Enabled = False
            BarButtonGroupTaoMoi.Enabled = False
            BarStaticItemTaoMoi.Enabled = False
            BarButtonItemSua.Enabled = False
            BarButtonGroupSua.Enabled = False
            BarStaticItemSua.Enabled = False
            BarButtonItemFirst.Enabled = False
            BarButtonItemPrevious.Enabled = False
            BarButtonItemNext.Enabled = False
            BarButtonItemLast.Enabled = False
            BarButtonGroupDieuHuong.Enabled = False
            BarButtonItemBaoCao.Enabled = False
            BarButtonGroupBaoCao.Enabled = False
            BarStaticItemBaoCao.Enabled = False
        Else
            BarButtonItemTaoMoi.Enabled = True
            BarButtonGroupTaoMoi.Enabled = True
            BarStaticItemTaoMoi.Enabled = True
            BarButtonItemSua.Enabled = True
            BarButtonGroupSua.Enabled = True
            BarStaticItemSua.Enabled = True
            BarButtonItemFirst.Enabled = True
            BarButtonItemPrevious.Enabled = True
            BarButtonItemNext.Enabled = True
            BarButtonItemLast.Enabled = True
            BarButtonGroupDieuHuong.Enabled = True
            BarButtonItemBaoCao.Enabled = True
            BarButtonGroupBaoCao.Enabled = True
            BarStaticItemBaoCao.Enabled = True
        End If

        setTrangThaiSuaChiTiet(b)

        RibbonControl.Refresh()
    End Sub
    ''' <summary>
    ''' Enables or disables the ChiTiet create, cancel and delete buttons together with b, so they
    ''' are usable only while editing.
    ''' </summary>
    Private Sub setTrangThaiSuaChiTiet(ByVal b As Boolean)
        BarButtonItemTaoMoiChiTiet.Enabled = b
        BarButtonGroupTaoMoiChiTiet.Enabled = b
        BarStaticItemTaoMoiChiTiet.Enabled = b
        BarButtonItemHuyThayDoiChiTiet.Enabled = b
        BarButtonGroupHuyThayDoiChiTiet.Enabled = b
        BarStaticItemHuyThayDoiChiTiet.Enabled = b
        BarButtonItemXoaChiTiet.Enabled = b
        BarButtonGroupXoaChiTiet.Enabled = b
        BarStaticItemXoaChiTiet.Enabled = b
        RibbonControl1.Refresh()
    End Sub
    ''' <summary>
    ''' Creates a new record. The order is: the before hook, the veto check, edit mode, the added
    ''' row, focus, state = 1, the after hook, and then the htNew defaults.
    ''' </summary>
    Protected Overridable Sub BarButtonItemTaoMoi_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemTaoMoi.ItemClick, BarButtonGroupTaoMoi.ItemClick, BarStaticItemTaoMoi.ItemClick
        setSubTruoc_TaoMoi()
        ' When the override returns False, nothing below runs: no row is added and the form stays
        ' in its current mode.
        If setFuncTruoc_TaoMoi() Then
            setReadonlyControl(False)
            ' AddNew on a BindingSource over a DataTable returns the new row as a DataRowView,
            ' which the default loop below writes into.
            Dim dv As DataRowView = CType(bd.AddNew, DataRowView)
            ' Mono's BindingSource.AddNew leaves Position where it was.
            bd.Position = bd.IndexOf(dv)
            ' Focus moves to the first editor. If it is an ISearchLookupEdit, its popup opens at
            ' once.
            controlFirst.Focus()
            If TypeOf controlFirst Is DaldaRel.DaldaRels.ISearchLookupEdit Then CType(controlFirst, DaldaRels.ISearchLookupEdit).ShowPopup()
            ' state is set to 1 before setSubSau_TaoMoi runs, so the after-hook already sees the
            ' new value.
            state = 1
            setSubSau_TaoMoi()

            'Set Mặc Định Cột Khi Thêm Mới
            For Each ht As DictionaryEntry In htNew
                ' Defaults are written after setSubSau_TaoMoi, so an htNew value overwrites
                ' anything the after-hook put in the same column.
                If dt.Columns.Contains(ht.Key.ToString) Then
                    dv(ht.Key.ToString) = ht.Value
                Else
                    ' A key that is not a column of dt shows a warning naming setMacDinhCotAn, and
                    ' the loop goes on to the remaining keys, giving one message per bad key.
                    XtraMessageBox.Show("Cột '" & ht.Key.ToString & "' không tồn tại, bạn coi lại hàm 'setMacDinhCotAn' ?", "Thông báo", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                End If
            Next
        End If
    End Sub

End Class
End Namespace
