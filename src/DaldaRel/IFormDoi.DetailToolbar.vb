' Provides the toolbar actions for the detail tabs: deleting the focused row, committing edits
' when Enter or Tab is pressed, reverting pending changes, and moving to the first, previous, next
' or last record. Each handler reads TabbedControlGroupChiTiet.SelectedTabPageIndex and maps tab
' index i (0 to 5) to the members numbered i+1: grid IGridViewChiTiet0N, binding source bdN, table
' dtN and group LayoutControlGroup0N. A tab index above SoTab - 1 matches no branch, so no handler
' touches any detail member for that tab. Deleting goes through the grid view, navigation through
' the binding sources, and reverting through the change tracking of the DataTable or the DataSet
' ds.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

Namespace DaldaRel
Partial Public Class IFormDoi
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Its Text is used as the tab name in the cancel prompts when tab index 0 is open.
    ''' </summary>
    Protected WithEvents LayoutControlGroup01 As DevExpress.XtraLayout.LayoutControlGroup
    Protected WithEvents IGridView3 As IGridView

#Region "Phương thức cho chi tiet"
    ''' <summary>
    ''' Deletes the focused row of the open detail tab's grid after a Yes/No confirmation, then
    ''' refreshes that grid's summaries. Only one branch can run per click, because each If compares
    ''' the same index against a different constant.
    ''' </summary>
    Private Sub BarButtonItemXoaChiTiet_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarStaticItemXoaChiTiet.ItemClick, BarButtonGroupXoaChiTiet.ItemClick
        ' The SoTab guard limits the action to tabs that are in use. For example, with SoTab = 3
        ' and tab index 4 selected, 4 <= 2 is false, so nothing is deleted and no prompt appears.
        If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 0) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
            ' The prompt quotes the focused row's value in the grid's first visible column.
            ' Answering No leaves the grid unchanged.
            If XtraMessageBox.Show("Bạn có muốn xóa '" & Me.IGridViewChiTiet01.GetRowCellValue(Me.IGridViewChiTiet01.FocusedRowHandle, Me.IGridViewChiTiet01.VisibleColumns(0)) & "' không?", "Thông báo", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                ' The row is removed first, and then UpdateCurrentRow commits the view's current
                ' row. The group summaries and footer totals are recalculated afterwards so that
                ' they stop counting the deleted row.
                Me.IGridViewChiTiet01.DeleteRow(Me.IGridViewChiTiet01.FocusedRowHandle)
                Me.IGridViewChiTiet01.UpdateCurrentRow()
                Me.IGridViewChiTiet01.UpdateGroupSummary()
                Me.IGridViewChiTiet01.UpdateSummary()
            End If
        End If
        ' Same steps as for tab 0, applied to the second detail grid. The blocks below repeat this
        ' for tabs 2 to 5.
        If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 1) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
            If XtraMessageBox.Show("Bạn có muốn xóa '" & Me.IGridViewChiTiet02.GetRowCellValue(Me.IGridViewChiTiet02.FocusedRowHandle, Me.IGridViewChiTiet02.VisibleColumns(0)) & "' không?", "Thông báo", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                Me.IGridViewChiTiet02.DeleteRow(Me.IGridViewChiTiet02.FocusedRowHandle)
                Me.IGridViewChiTiet02.UpdateCurrentRow()
                Me.IGridViewChiTiet02.UpdateGroupSummary()
                Me.IGridViewChiTiet02.UpdateSummary()
            End If
        End If
        If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 2) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
            If XtraMessageBox.Show("Bạn có muốn xóa '" & Me.IGridViewChiTiet03.GetRowCellValue(Me.IGridViewChiTiet03.FocusedRowHandle, Me.IGridViewChiTiet03.VisibleColumns(0)) & "' không?", "Thông báo", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                Me.IGridViewChiTiet03.DeleteRow(Me.IGridViewChiTiet03.FocusedRowHandle)
                Me.IGridViewChiTiet03.UpdateCurrentRow()
                Me.IGridViewChiTiet03.UpdateGroupSummary()
                Me.IGridViewChiTiet03.UpdateSummary()
            End If
        End If
        If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 3) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
            If XtraMessageBox.Show("Bạn có muốn xóa '" & Me.IGridViewChiTiet04.GetRowCellValue(Me.IGridViewChiTiet04.FocusedRowHandle, Me.IGridViewChiTiet04.VisibleColumns(0)) & "' không?", "Thông báo", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                Me.IGridViewChiTiet04.DeleteRow(Me.IGridViewChiTiet04.FocusedRowHandle)
                Me.IGridViewChiTiet04.UpdateCurrentRow()
                Me.IGridViewChiTiet04.UpdateGroupSummary()
                Me.IGridViewChiTiet04.UpdateSummary()
            End If
        End If
        If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 4) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
            If XtraMessageBox.Show("Bạn có muốn xóa '" & Me.IGridViewChiTiet05.GetRowCellValue(Me.IGridViewChiTiet05.FocusedRowHandle, Me.IGridViewChiTiet05.VisibleColumns(0)) & "' không?", "Thông báo", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                Me.IGridViewChiTiet05.DeleteRow(Me.IGridViewChiTiet05.FocusedRowHandle)
                Me.IGridViewChiTiet05.UpdateCurrentRow()
                Me.IGridViewChiTiet05.UpdateGroupSummary()
                Me.IGridViewChiTiet05.UpdateSummary()
            End If
        End If
        If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 5) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
            If XtraMessageBox.Show("Bạn có muốn xóa '" & Me.IGridViewChiTiet06.GetRowCellValue(Me.IGridViewChiTiet06.FocusedRowHandle, Me.IGridViewChiTiet06.VisibleColumns(0)) & "' không?", "Thông báo", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                Me.IGridViewChiTiet06.DeleteRow(Me.IGridViewChiTiet06.FocusedRowHandle)
                Me.IGridViewChiTiet06.UpdateCurrentRow()
                Me.IGridViewChiTiet06.UpdateGroupSummary()
                Me.IGridViewChiTiet06.UpdateSummary()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Commits the header binding source bd and runs BdEndEdit only when
    ''' Editor.setPostEditor(LayoutControl1) returns True. When it returns False, neither commit
    ''' happens.
    ''' </summary>
    Private Sub postEditor_EndEdit()
        If Editor.setPostEditor(Me.LayoutControl1) Then
            bd.EndEdit()
            Me.BdEndEdit()
        End If
    End Sub
    ''' <summary>
    ''' Key handler for a detail entry control. It has no Handles clause here, so it is called only
    ''' where it is attached as a KeyDown handler.
    ''' </summary>
    Private Sub controlLast_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            ' Reacts only to Enter or Tab, and only when state is not
            ' Constants.TrangThai.KhongLam. For example, pressing Enter while state is KhongLam
            ' does nothing. Or and And evaluate both operands, which is harmless here because the
            ' operands are plain comparisons.
            If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) And state <> Constants.TrangThai.KhongLam Then
                If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 0) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                    ' The order matters. The open grid's data is pushed first, then the header
                    ' editors are posted and bd is ended, and only then is focus moved to the
                    ' grid's first row.
                    Me.IGridViewChiTiet01.setUpdateData()
                    postEditor_EndEdit()
                    Me.IGridViewChiTiet01.setFocusDongDauTien()
                End If
                If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 1) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                    Me.IGridViewChiTiet02.setUpdateData()
                    postEditor_EndEdit()
                    Me.IGridViewChiTiet02.setFocusDongDauTien()
                End If
                If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 2) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                    Me.IGridViewChiTiet03.setUpdateData()
                    postEditor_EndEdit()
                    Me.IGridViewChiTiet03.setFocusDongDauTien()
                End If
                If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 3) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                    Me.IGridViewChiTiet04.setUpdateData()
                    postEditor_EndEdit()
                    Me.IGridViewChiTiet04.setFocusDongDauTien()
                End If
                If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 4) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                    Me.IGridViewChiTiet05.setUpdateData()
                    postEditor_EndEdit()
                    Me.IGridViewChiTiet05.setFocusDongDauTien()
                End If
                If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 5) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                    Me.IGridViewChiTiet06.setUpdateData()
                    postEditor_EndEdit()
                    Me.IGridViewChiTiet06.setFocusDongDauTien()
                End If
            End If
        Catch ex As Exception
            ' Any failure in the grid or commit calls is shown as a message box and is not
            ' rethrown, so the key press ends normally.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The cancel prompt names only the open tab, and it reverts only that tab's table.
    ''' </summary>
    Private Sub BarButtonItemHuyThayDoiChiTiet_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarStaticItemHuyThayDoiChiTiet.ItemClick, BarButtonGroupHuyThayDoiChiTiet.ItemClick
        ' Both title and bangChon stay Nothing when no branch matches. For example, with SoTab = 2
        ' and tab index 3 selected, the change check and the revert below then apply to the whole
        ' DataSet ds.
        Dim title As String = Nothing
        Dim bangChon As DataTable = Nothing
        If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 0) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
            title = Me.LayoutControlGroup01.Text
            bangChon = Me.dt1
            ' The open grid's pending data is pushed before the check, so edits still in the grid
            ' count as changes.
            Me.IGridViewChiTiet01.setUpdateData()
        End If
        If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 1) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
            title = Me.LayoutControlGroup02.Text
            bangChon = Me.dt2
            Me.IGridViewChiTiet02.setUpdateData()
        End If
        If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 2) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
            title = Me.LayoutControlGroup03.Text
            bangChon = Me.dt3
            Me.IGridViewChiTiet03.setUpdateData()
        End If
        If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 3) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
            title = Me.LayoutControlGroup04.Text
            bangChon = Me.dt4
            Me.IGridViewChiTiet04.setUpdateData()
        End If
        If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 4) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
            title = Me.LayoutControlGroup05.Text
            bangChon = Me.dt5
            Me.IGridViewChiTiet05.setUpdateData()
        End If
        If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 5) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
            title = Me.LayoutControlGroup06.Text
            bangChon = Me.dt6
            Me.IGridViewChiTiet06.setUpdateData()
        End If
        ' All six detail binding sources are ended, not only the open tab's. Each one has its own
        ' Try, so a failure in bd2 is reported and bd3 to bd6 are still ended. Sources that are
        ' Nothing are skipped.
        If Not IsNothing(Me.bd1) Then
            Try
                Me.bd1.EndEdit()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
        If Not IsNothing(Me.bd2) Then
            Try
                Me.bd2.EndEdit()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
        If Not IsNothing(Me.bd3) Then
            Try
                Me.bd3.EndEdit()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
        If Not IsNothing(Me.bd4) Then
            Try
                Me.bd4.EndEdit()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
        If Not IsNothing(Me.bd5) Then
            Try
                Me.bd5.EndEdit()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
        If Not IsNothing(Me.bd6) Then
            Try
                Me.bd6.EndEdit()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
        ' The check and the revert cover only the open tab's table; with no such table they cover
        ' every table in ds.
        Dim coThayDoi As Boolean = If(IsNothing(bangChon), Me.ds.HasChanges, Not IsNothing(bangChon.GetChanges()))
        ' DataTable.GetChanges returns Nothing when the table has no added, modified or deleted
        ' rows. For example, a dt2 whose only edit has already been rejected gives coThayDoi =
        ' False.
        If coThayDoi Then
            ' The prompt names the open tab's group caption. Answering No keeps every pending
            ' change.
            If XtraMessageBox.Show("Bạn có muốn hủy tất cả những thay đổi đang xảy ra ở '" + title + "'" & "  không ?", "Thông báo", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                ' RejectChanges reverts modified rows to their original values, drops added rows
                ' and restores deleted rows. It acts on the open tab's table only, or on every
                ' table in ds when no tab matched.
                If IsNothing(bangChon) Then Me.ds.RejectChanges() Else bangChon.RejectChanges()
            End If
        Else
            ' This is shown only when the checked table or tables have no changes, and only after
            ' the EndEdit calls above.
            XtraMessageBox.Show("Chưa có thay đổi dữ liệu xảy ra ở '" + title + "'" & " !!!", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Moves the open detail tab's binding source to its first record. It has no Handles clause
    ''' here, so it runs only where it is attached to a toolbar item.
    ''' </summary>
    Private Sub BarButtonItemFirstChiTiet_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 0) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                ' If bd1 is Nothing, this call throws a NullReferenceException, which the Catch
                ' below shows as a message.
                Me.bd1.MoveFirst()
            End If
            If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 1) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                Me.bd2.MoveFirst()
            End If
            If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 2) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                Me.bd3.MoveFirst()
            End If
            If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 3) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                Me.bd4.MoveFirst()
            End If
            If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 4) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                Me.bd5.MoveFirst()
            End If
            If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 5) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                Me.bd6.MoveFirst()
            End If
        Catch ex As Exception
            ' Navigation errors are only displayed, so the position stays as the binding source
            ' left it.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Steps the open tab's binding source back one record. It is wired up the same way as the
    ''' First handler.
    ''' </summary>
    Private Sub BarButtonItemPreviousChiTiet_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 0) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                ' Each tab uses its own binding source, so moving here does not change the
                ' position of the other tabs.
                Me.bd1.MovePrevious()
            End If
            If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 1) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                Me.bd2.MovePrevious()
            End If
            If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 2) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                Me.bd3.MovePrevious()
            End If
            If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 3) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                Me.bd4.MovePrevious()
            End If
            If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 4) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                Me.bd5.MovePrevious()
            End If
            If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 5) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                Me.bd6.MovePrevious()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Steps the open tab's binding source forward one record, using the same tab-to-source mapping
    ''' and SoTab guard as the other handlers.
    ''' </summary>
    Private Sub BarButtonItemNextChiTiet_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 0) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                Me.bd1.MoveNext()
            End If
            If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 1) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                Me.bd2.MoveNext()
            End If
            If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 2) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                Me.bd3.MoveNext()
            End If
            If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 3) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                Me.bd4.MoveNext()
            End If
            If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 4) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                Me.bd5.MoveNext()
            End If
            If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 5) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                Me.bd6.MoveNext()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Moves the open tab's binding source to its last record. bd1 to bd6 below are the same fields
    ''' that the other handlers reach through Me.
    ''' </summary>
    Private Sub BarButtonItemLastChiTiet_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 0) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                bd1.MoveLast()
            End If
            If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 1) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                bd2.MoveLast()
            End If
            If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 2) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                bd3.MoveLast()
            End If
            If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 3) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                bd4.MoveLast()
            End If
            If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 4) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                bd5.MoveLast()
            End If
            If (Me.TabbedControlGroupChiTiet.SelectedTabPageIndex = 5) AndAlso Me.TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
                bd6.MoveLast()
            End If
        Catch ex As Exception
            ' As in the other navigation handlers, an exception from the binding source is shown
            ' in a message box and not rethrown.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region
End Class
End Namespace
