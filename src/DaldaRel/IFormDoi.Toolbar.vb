' Drives the ribbon toolbar of a record-editing form: Save, Edit, Delete, Refresh, Print, Undo and
' first/previous/next/last navigation. Each button handler runs the same sequence: a setSubTruoc_
' hook that always runs, a setFuncTruoc_ check that can cancel the action, the work itself (often
' through iclass), and then a setSubSau_ hook. Saving and undoing first push pending edits from
' the six detail grids and their bindings bd1–bd6 into the tables, then save ds through am or undo
' through iclass. The shared field state records whether the form is editing (TrangThai.Sua) or
' idle (TrangThai.KhongLam), and setReadonlyControl is kept in step with it.
Imports DaldaRel.Keys
Imports DaldaRel.Constants
Imports DaldaRel.ListData
Imports DaldaRel.Events
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraVerticalGrid
Imports DevExpress.XtraVerticalGrid.Rows
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Controls

Namespace DaldaRel
Partial Public Class IFormDoi
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Collects the "uid" of every row deleted since the last AcceptChanges, one list per table. It
    ''' has to run before saving, because once changes are accepted the deleted rows leave the
    ''' tables. A table that is Nothing, or has no "uid" column, leaves its list as it was. Each list
    ''' is cleared first, so it holds only the current deletions.
    ''' </summary>
    Private Sub setLstGuiDeleted()
        Dim dv As DataView
        Dim dt_Deleted As DataTable
        Dim dr As DataRow
        If Not dt Is Nothing AndAlso dt.Columns.Contains("uid") Then
            ' A Deleted-state view copied out with ToTable gives ordinary rows that hold the
            ' deleted rows' original values, so "uid" can be read from them; reading it from the
            ' deleted DataRow in dt would throw.
            dv = New DataView(dt, Nothing, Nothing, DataViewRowState.Deleted)
            dt_Deleted = dv.ToTable
            lstGuidDeleted.Clear()
            For Each dr In dt_Deleted.Rows
                ' If "uid" is DBNull or not a Guid, CType throws, and when this runs from getSave
                ' the exception goes to its Catch.
                lstGuidDeleted.Add(CType(dr.Item("uid"), Guid))
            Next
        End If

        ' The same capture repeats for dt1 through dt6, and each table fills its own
        ' lstGuIdDeleted_tabN list.
        If Not dt1 Is Nothing AndAlso dt1.Columns.Contains("uid") Then
            dv = New DataView(dt1, Nothing, Nothing, DataViewRowState.Deleted)
            dt_Deleted = dv.ToTable
            lstGuIdDeleted_tab1.Clear()
            For Each dr In dt_Deleted.Rows
                lstGuIdDeleted_tab1.Add(CType(dr.Item("uid"), Guid))
            Next
        End If

        If Not dt2 Is Nothing AndAlso dt2.Columns.Contains("uid") Then
            dv = New DataView(dt2, Nothing, Nothing, DataViewRowState.Deleted)
            dt_Deleted = dv.ToTable
            lstGuIdDeleted_tab2.Clear()
            For Each dr In dt_Deleted.Rows
                lstGuIdDeleted_tab2.Add(CType(dr.Item("uid"), Guid))
            Next
        End If

        If Not dt3 Is Nothing AndAlso dt3.Columns.Contains("uid") Then
            dv = New DataView(dt3, Nothing, Nothing, DataViewRowState.Deleted)
            dt_Deleted = dv.ToTable
            lstGuIdDeleted_tab3.Clear()
            For Each dr In dt_Deleted.Rows
                lstGuIdDeleted_tab3.Add(CType(dr.Item("uid"), Guid))
            Next
        End If

        If Not dt4 Is Nothing AndAlso dt4.Columns.Contains("uid") Then
            dv = New DataView(dt4, Nothing, Nothing, DataViewRowState.Deleted)
            dt_Deleted = dv.ToTable
            lstGuIdDeleted_tab4.Clear()
            For Each dr In dt_Deleted.Rows
                lstGuIdDeleted_tab4.Add(CType(dr.Item("uid"), Guid))
            Next
        End If

        If Not dt5 Is Nothing AndAlso dt5.Columns.Contains("uid") Then
            dv = New DataView(dt5, Nothing, Nothing, DataViewRowState.Deleted)
            dt_Deleted = dv.ToTable
            lstGuIdDeleted_tab5.Clear()
            For Each dr In dt_Deleted.Rows
                lstGuIdDeleted_tab5.Add(CType(dr.Item("uid"), Guid))
            Next
        End If

        If Not dt6 Is Nothing AndAlso dt6.Columns.Contains("uid") Then
            dv = New DataView(dt6, Nothing, Nothing, DataViewRowState.Deleted)
            dt_Deleted = dv.ToTable
            lstGuIdDeleted_tab6.Clear()
            For Each dr In dt_Deleted.Rows
                lstGuIdDeleted_tab6.Add(CType(dr.Item("uid"), Guid))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Calls setUpdateData on all six detail grid views, the step that always runs before the
    ''' bindings end their edits in getSave, Save and Undo.
    ''' </summary>
    Private Sub iGridSetUpdateData()
        IGridViewChiTiet01.setUpdateData()
        IGridViewChiTiet02.setUpdateData()
        IGridViewChiTiet03.setUpdateData()
        IGridViewChiTiet04.setUpdateData()
        IGridViewChiTiet05.setUpdateData()
        IGridViewChiTiet06.setUpdateData()
    End Sub

    ''' <summary>
    ''' Commits pending edits on bd1–bd6 and skips any binding that is Nothing. None of these calls
    ''' has its own Catch, so the first exception stops the rest and goes to the caller, which here
    ''' is getSave's handler.
    ''' </summary>
    Private Sub BdEndEdit()
        If Not bd1 Is Nothing Then
            bd1.EndEdit()
        End If
        If Not bd2 Is Nothing Then
            bd2.EndEdit()
        End If
        If Not bd3 Is Nothing Then
            bd3.EndEdit()
        End If
        If Not bd4 Is Nothing Then
            bd4.EndEdit()
        End If
        If Not bd5 Is Nothing Then
            bd5.EndEdit()
        End If
        If Not bd6 Is Nothing Then
            bd6.EndEdit()
        End If
    End Sub

    ''' <summary>
    ''' Returns True when nothing changed, when the user saves, and also when the user declines and
    ''' the changes are rejected. It returns False only after an exception, whose message has
    ''' already been shown. The Save handler uses True to leave edit mode.
    ''' </summary>
    Private Function getSave()
        Try
            ' The main binding is committed first, then the grids, then the detail bindings, so
            ' ds.HasChanges also sees edits still pending in any control.
            bd.EndEdit()
            iGridSetUpdateData()
            BdEndEdit()
            If ds.HasChanges Then
                If (DevExpress.XtraEditors.XtraMessageBox.Show("Bạn có muốn 'Lưu' không ?", "Thông báo", _
                                                              MessageBoxButtons.YesNo, MessageBoxIcon.Information) = _
                    Windows.Forms.DialogResult.Yes) Then
                    ' The deleted uids must be collected while the deleted rows are still in ds,
                    ' before ds goes to setSubTruoc_UpdateAll and am.updateAll.
                    setLstGuiDeleted()
                    setSubTruoc_UpdateAll()
                    am.updateAll(ds)
                Else
                    ' Declining throws away every pending change in ds, including the forced
                    ' values the Save handler has just written.
                    ds.RejectChanges()
                End If
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Before saving, forces preset values onto the current master row (from htEdit) and onto every
    ''' row of each detail grid (from htEditTab1–htEditTab6). It saves only when the form is not
    ''' idle.
    ''' </summary>
    Protected Overridable Sub BarButtonItemLuu_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemLuu.ItemClick, BarStaticItemLuu.ItemClick
        setSubTruoc_Luu()
        If setFuncTruoc_Luu() Then
            Dim drv As DataRowView
            ' If bd has no current item, drv is Nothing and the htEdit values are skipped. A key
            ' missing from dt still shows its message.
            drv = bd.Current
            ' Example: htEdit holding a key whose column is in dt writes that value into the
            ' current row. A key with no matching column in dt shows a message that points to
            ' setMacDinhCotAn and is otherwise ignored.
            For Each var As DictionaryEntry In htEdit
                If dt.Columns.Contains(var.Key.ToString) Then
                    If Not drv Is Nothing Then drv(var.Key.ToString) = var.Value
                Else
                    XtraMessageBox.Show("Cột '" & var.Key.ToString & "' không tồn tại, bạn coi lại hàm 'setMacDinhCotAn' ?", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Next

            ' Each entry is written into every row of the grid. With three rows and one key,
            ' SetRowCellValue runs three times. With zero rows nothing runs.
            For Each var_tab1 As DictionaryEntry In htEditTab1
                For irow As Integer = 0 To IGridViewChiTiet01.RowCount - 1
                    ' ColumnByFieldName gives Nothing for an unknown field, so Contains is False
                    ' and the message shows once for each row of the grid.
                    If IGridViewChiTiet01.Columns.Contains(IGridViewChiTiet01.Columns.ColumnByFieldName(var_tab1.Key.ToString)) Then
                        IGridViewChiTiet01.SetRowCellValue(irow, IGridViewChiTiet01.Columns.ColumnByFieldName(var_tab1.Key.ToString), var_tab1.Value)
                    Else
                        XtraMessageBox.Show("Cột '" & var_tab1.Key.ToString & "' không tồn tại, bạn coi lại hàm 'setSuaTruocKhiLuuTab1' ?", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                Next
            Next

            For Each var_tab2 As DictionaryEntry In htEditTab2
                For irow As Integer = 0 To IGridViewChiTiet02.RowCount - 1
                    If IGridViewChiTiet02.Columns.Contains(IGridViewChiTiet02.Columns.ColumnByFieldName(var_tab2.Key.ToString)) Then
                        IGridViewChiTiet02.SetRowCellValue(irow, IGridViewChiTiet02.Columns.ColumnByFieldName(var_tab2.Key.ToString), var_tab2.Value)
                    Else
                        XtraMessageBox.Show("Cột '" & var_tab2.Key.ToString & "' không tồn tại, bạn coi lại hàm 'setSuaTruocKhiLuuTab2' ?", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                Next
            Next

            For Each var_tab3 As DictionaryEntry In htEditTab3
                For irow As Integer = 0 To IGridViewChiTiet03.RowCount - 1
                    If IGridViewChiTiet03.Columns.Contains(IGridViewChiTiet03.Columns.ColumnByFieldName(var_tab3.Key.ToString)) Then
                        IGridViewChiTiet03.SetRowCellValue(irow, IGridViewChiTiet03.Columns.ColumnByFieldName(var_tab3.Key.ToString), var_tab3.Value)
                    Else
                        XtraMessageBox.Show("Cột '" & var_tab3.Key.ToString & "' không tồn tại, bạn coi lại hàm 'setSuaTruocKhiLuuTab3' ?", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                Next
            Next

            For Each var_tab4 As DictionaryEntry In htEditTab4
                For irow As Integer = 0 To IGridViewChiTiet04.RowCount - 1
                    If IGridViewChiTiet04.Columns.Contains(IGridViewChiTiet04.Columns.ColumnByFieldName(var_tab4.Key.ToString)) Then
                        IGridViewChiTiet04.SetRowCellValue(irow, IGridViewChiTiet04.Columns.ColumnByFieldName(var_tab4.Key.ToString), var_tab4.Value)
                    Else
                        XtraMessageBox.Show("Cột '" & var_tab4.Key.ToString & "' không tồn tại, bạn coi lại hàm 'setSuaTruocKhiLuuTab4' ?", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                Next
            Next

            For Each var_tab5 As DictionaryEntry In htEditTab5
                For irow As Integer = 0 To IGridViewChiTiet05.RowCount - 1
                    If IGridViewChiTiet05.Columns.Contains(IGridViewChiTiet05.Columns.ColumnByFieldName(var_tab5.Key.ToString)) Then
                        IGridViewChiTiet05.SetRowCellValue(irow, IGridViewChiTiet05.Columns.ColumnByFieldName(var_tab5.Key.ToString), var_tab5.Value)
                    Else
                        XtraMessageBox.Show("Cột '" & var_tab5.Key.ToString & "' không tồn tại, bạn coi lại hàm 'setSuaTruocKhiLuuTab5' ?", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                Next
            Next

            For Each var_tab6 As DictionaryEntry In htEditTab6
                For irow As Integer = 0 To IGridViewChiTiet06.RowCount - 1
                    If IGridViewChiTiet06.Columns.Contains(IGridViewChiTiet06.Columns.ColumnByFieldName(var_tab6.Key.ToString)) Then
                        IGridViewChiTiet06.SetRowCellValue(irow, IGridViewChiTiet06.Columns.ColumnByFieldName(var_tab6.Key.ToString), var_tab6.Value)
                    Else
                        XtraMessageBox.Show("Cột '" & var_tab6.Key.ToString & "' không tồn tại, bạn coi lại hàm 'setSuaTruocKhiLuuTab6' ?", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                Next
            Next

            ' The grids are flushed again because the forced cell values were written through the
            ' views after the earlier pending edits.
            IGridViewChiTiet01.setUpdateData()
            IGridViewChiTiet02.setUpdateData()
            IGridViewChiTiet03.setUpdateData()
            IGridViewChiTiet04.setUpdateData()
            IGridViewChiTiet05.setUpdateData()
            IGridViewChiTiet06.setUpdateData()

            ' Each binding has its own Try, so one failing EndEdit shows its message and the
            ' remaining bindings still commit.
            If Not IsNothing(bd1) Then
                Try
                    bd1.EndEdit()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
            If Not IsNothing(bd2) Then
                Try
                    bd2.EndEdit()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
            If Not IsNothing(bd3) Then
                Try
                    bd3.EndEdit()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
            If Not IsNothing(bd4) Then
                Try
                    bd4.EndEdit()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
            If Not IsNothing(bd5) Then
                Try
                    bd5.EndEdit()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
            If Not IsNothing(bd6) Then
                Try
                    bd6.EndEdit()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If

            ' When the form is idle (KhongLam), the values above are written but nothing is saved
            ' and the state does not change.
            If state <> TrangThai.KhongLam Then
                ' CBool is needed because getSave has no declared return type. A True result also
                ' covers the case where the user declined and the changes were rejected, so the
                ' form still becomes read-only.
                If CBool(getSave()) Then
                    setReadonlyControl(True)
                    state = TrangThai.KhongLam
                    setSubSau_Luu()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reports False when the main binding has no rows, so Edit can refuse to start on an empty
    ''' form.
    ''' </summary>
    Private Function checkBindingSource() As Boolean
        If bd.Count = 0 Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' setSubTruoc_Sua runs even when there is no data. setFuncTruoc_Sua is asked only after the
    ''' row check passes.
    ''' </summary>
    Protected Overridable Sub BarButtonItemSua_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemSua.ItemClick, BarStaticItemSua.ItemClick
        setSubTruoc_Sua()
        ' With no rows the form stays read-only and the user sees a message instead.
        If checkBindingSource() Then
            If setFuncTruoc_Sua() Then
                setReadonlyControl(False)
                state = TrangThai.Sua
                setSubSau_Sua()
            End If
        Else
            XtraMessageBox.Show("Chưa có dữ liệu để 'Sửa'", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Protected Overridable Sub BarButtonItemXoa_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemXoa.ItemClick, BarStaticItemXoa.ItemClick
        setSubTruoc_Xoa()
        If setFuncTruoc_Xoa() Then
            ' Only when iclass reports that the delete succeeded does the form return to read-only
            ' and idle.
            If iclass.getDelete Then
                setReadonlyControl(True)
                state = TrangThai.KhongLam
                setSubSau_Xoa()
            End If
        End If
    End Sub

    Protected Overridable Sub BarButtonItemLamTuoi_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemLamTuoi.ItemClick, BarStaticItemLamTuoi.ItemClick
        setSubTruoc_LamTuoi()
        If setFuncTruoc_LamTuoi() Then
            ' The form leaves edit mode only if iclass reports that the refresh succeeded. A
            ' failed refresh keeps the current state.
            If iclass.getRefresh Then
                setReadonlyControl(True)
                state = TrangThai.KhongLam
                setSubSau_LamTuoi()
            End If
        End If
    End Sub

    ''' <summary>
    ''' If the form is editing, the user must save or undo before printing. Either choice clicks the
    ''' matching toolbar button, so that button's full handler and hooks run.
    ''' </summary>
    Private Sub BarButtonItemBaoCao_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemBaoCao.ItemClick
        setSubTruoc_In()
        If Not getState() = TrangThai.KhongLam Then
            If (DevExpress.XtraEditors.XtraMessageBox.Show("Bạn có muốn 'Lưu' trước khi in không ?", "Thông báo", _
                                                                  MessageBoxButtons.YesNo, MessageBoxIcon.Information) = _
                        Windows.Forms.DialogResult.Yes) Then
                ' PerformClick runs the Save handler, which may still leave the form editing if
                ' setFuncTruoc_Luu or getSave fails. Printing continues in any case.
                BarButtonItemLuu.PerformClick()
            Else
                BarButtonItemHuyThayDoi.PerformClick()
            End If
        End If

        ' The print check runs whether or not the form was editing, and whatever the save or undo
        ' above did.
        If setFuncTruoc_In() Then
            setSubSau_In()
        End If
    End Sub

    ''' <summary>
    ''' Pending editor and grid values are committed first, so they are already in the tables when
    ''' iclass.getUndo runs.
    ''' </summary>
    Protected Overridable Sub BarButtonItemHuyThayDoi_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemHuyThayDoi.ItemClick, BarStaticItemHuyThayDoi.ItemClick
        setSubTruoc_HuyThayDoi()
        ' If setPostEditor reports False, the undo stops completely and no hooks after this point
        ' run.
        If Editor.setPostEditor(LayoutControl1) Then
            If setFuncTruoc_HuyThayDoi() Then
                ' The grid flush and the per-binding EndEdit calls follow the same order as in the
                ' Save handler.
                IGridViewChiTiet01.setUpdateData()
                IGridViewChiTiet02.setUpdateData()
                IGridViewChiTiet03.setUpdateData()
                IGridViewChiTiet04.setUpdateData()
                IGridViewChiTiet05.setUpdateData()
                IGridViewChiTiet06.setUpdateData()

                If Not IsNothing(bd1) Then
                    Try
                        bd1.EndEdit()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
                If Not IsNothing(bd2) Then
                    Try
                        bd2.EndEdit()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
                If Not IsNothing(bd3) Then
                    Try
                        bd3.EndEdit()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
                If Not IsNothing(bd4) Then
                    Try
                        bd4.EndEdit()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
                If Not IsNothing(bd5) Then
                    Try
                        bd5.EndEdit()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
                If Not IsNothing(bd6) Then
                    Try
                        bd6.EndEdit()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If

                ' Only a successful undo returns the form to read-only and idle. Otherwise the
                ' form stays editable.
                If iclass.getUndo Then
                    setReadonlyControl(True)
                    state = TrangThai.KhongLam
                    setSubSau_HuyThayDoi()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Navigation leaves state and read-only mode as they are. setFuncTruoc_DauTien is the only
    ''' check before iclass moves to the first record.
    ''' </summary>
    Protected Overridable Sub BarButtonItemFirst_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemFirst.ItemClick
        setSubTruoc_DauTien()
        If setFuncTruoc_DauTien() Then
            iclass.getMoveFirst()
            setSubSau_DauTien()
        End If
    End Sub

    ''' <summary>
    ''' Same sequence as the other move buttons: hook, check, iclass move to the previous record,
    ''' hook. The edit state is not touched.
    ''' </summary>
    Protected Overridable Sub BarButtonItemPrevious_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemPrevious.ItemClick
        setSubTruoc_Truoc()
        If setFuncTruoc_Truoc() Then
            iclass.getMovePrevious()
            setSubSau_Truoc()
        End If
    End Sub

    ''' <summary>
    ''' Moves to the next record through iclass only if setFuncTruoc_Sau allows it. setSubSau_Sau
    ''' runs only after the move.
    ''' </summary>
    Protected Overridable Sub BarButtonItemNext_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemNext.ItemClick
        setSubTruoc_Sau()
        If setFuncTruoc_Sau() Then
            iclass.getMoveNext()
            setSubSau_Sau()
        End If
    End Sub

    ''' <summary>
    ''' Moves to the last record through iclass. As with the other moves, setSubTruoc_Cuoi runs even
    ''' when the check refuses.
    ''' </summary>
    Protected Overridable Sub BarButtonItemLast_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemLast.ItemClick
        setSubTruoc_Cuoi()
        If setFuncTruoc_Cuoi() Then
            iclass.getMoveLast()
            setSubSau_Cuoi()
        End If
    End Sub

End Class
End Namespace
