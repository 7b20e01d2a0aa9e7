' Handles closing and load-time setup for a ribbon form that has up to six detail grids, list
' grids, reference tabs and popup grids. Both the exit button and FormClosing follow the same
' path: run setSubTruoc_Thoat, stop unless setFuncTruoc_Thoat returns True, call setUpdateData on
' the six detail grids, end edits on bd1 to bd6, then dispose and close only if getSave succeeds.
' Load marks LayoutControl1 read-only, styles the lookup editors, and gives every grid column a
' Contains auto-filter. setSoTab and setSoTabThamChieu store the tab counts and hide the unused
' layout groups. SoTab also limits which tabs the new-detail button responds to.
Option Explicit On
Imports Engine_Net
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Columns
Imports DaldaRel.DaldaRels
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraBars
Imports Engine_Net.Dtos
Imports System.Windows.Forms

Namespace DaldaRel
Partial Public Class IFormDoi
	Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Its SelectedTabPageIndex decides which detail grid the new-detail button focuses: index 0
    ''' maps to IGridViewChiTiet01 and index 5 to IGridViewChiTiet06.
    ''' </summary>
    Protected WithEvents TabbedControlGroupChiTiet As DevExpress.XtraLayout.TabbedControlGroup

    ''' <summary>
    ''' setSoTab hides a group in this set when its number is above the tab count. For example,
    ''' SoTab = 3 hides groups 04, 05 and 06.
    ''' </summary>
    Protected WithEvents LayoutControlGroup06 As DevExpress.XtraLayout.LayoutControlGroup
    Protected WithEvents LayoutControlGroup02 As DevExpress.XtraLayout.LayoutControlGroup
    Protected WithEvents LayoutControlGroup03 As DevExpress.XtraLayout.LayoutControlGroup
    Protected WithEvents LayoutControlGroup04 As DevExpress.XtraLayout.LayoutControlGroup
    Protected WithEvents LayoutControlGroup05 As DevExpress.XtraLayout.LayoutControlGroup

    ''' <summary>
    ''' These list groups are hidden one number later than the groups above: setSoTab hides group Ds
    ''' k when k is greater than SoTab + 1. For example, SoTab = 2 hides Ds4 to Ds7.
    ''' </summary>
    Protected WithEvents LayoutControlGroupDs3 As DevExpress.XtraLayout.LayoutControlGroup
    Protected WithEvents LayoutControlGroupDs4 As DevExpress.XtraLayout.LayoutControlGroup
    Protected WithEvents LayoutControlGroupDs5 As DevExpress.XtraLayout.LayoutControlGroup
    Protected WithEvents LayoutControlGroupDs6 As DevExpress.XtraLayout.LayoutControlGroup
    Protected WithEvents LayoutControlGroupDs7 As DevExpress.XtraLayout.LayoutControlGroup

    Protected WithEvents LayoutControl2 As DevExpress.XtraLayout.LayoutControl
    Protected WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl

    Protected WithEvents IGridViewDs07 As IGridView
    Protected WithEvents IGridViewDs06 As IGridView

    ''' <summary>
    ''' Each styled lookup view is assigned here in turn, and its handlers are attached with
    ''' AddHandler. After Load finishes, the field therefore holds only the last view styled.
    ''' </summary>
    Private WithEvents view As GridView


	Protected Overridable Sub BarButtonItemThoat_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles BarButtonItemThoat.ItemClick, BarStaticItemThoat.ItemClick
		' setSubTruoc_Thoat always runs. setFuncTruoc_Thoat can veto everything after it, leaving
		' the form open and untouched.
		setSubTruoc_Thoat()
		If (setFuncTruoc_Thoat()) Then

			' The detail grids run setUpdateData before any binding source is asked to end its
			' edit.
			IGridViewChiTiet01.setUpdateData()
			IGridViewChiTiet02.setUpdateData()
			IGridViewChiTiet03.setUpdateData()
			IGridViewChiTiet04.setUpdateData()
			IGridViewChiTiet05.setUpdateData()
			IGridViewChiTiet06.setUpdateData()

			' A source that is Nothing is skipped. An EndEdit failure is only shown in a message
			' box, so the remaining sources and the save check below still run.
			If (Not IsNothing(bd1)) Then
				Try
					bd1.EndEdit()
				Catch ex As Exception
					MessageBox.Show(ex.Message)
				End Try
			End If
			If (Not IsNothing(bd2)) Then
				Try
					bd2.EndEdit()
				Catch ex As Exception
					MessageBox.Show(ex.Message)
				End Try
			End If
			If (Not IsNothing(bd3)) Then
				Try
					bd3.EndEdit()
				Catch ex As Exception
					MessageBox.Show(ex.Message)
				End Try
			End If
			If (Not IsNothing(bd4)) Then
				Try
					bd4.EndEdit()
				Catch ex As Exception
					MessageBox.Show(ex.Message)
				End Try
			End If
			If (Not IsNothing(bd5)) Then
				Try
					bd5.EndEdit()
				Catch ex As Exception
					MessageBox.Show(ex.Message)
				End Try
			End If
			If (Not IsNothing(bd6)) Then
				Try
					bd6.EndEdit()
				Catch ex As Exception
					MessageBox.Show(ex.Message)
				End Try
			End If

			' The form is disposed and closed only when CBool of getSave is True. Otherwise it
			' stays open with its edits already ended.
			If CBool(getSave) Then
				Me.Dispose()
				Me.Close()
			End If

		End If
	End Sub


	''' <summary>
	''' Runs for every close request, including the Close call in the exit handler. The user is
	''' asked to confirm first.
	''' </summary>
	Protected Overridable Sub IFormDon_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
		setSubTruoc_Thoat()
		If XtraMessageBox.Show("Bạn có muốn 'Thoát' khỏi màn hình '" & Me.Text & "' không ?", "Thông báo", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
			' A Yes answer followed by a False here leaves e.Cancel unset, so the close request
			' carries on.
			If (setFuncTruoc_Thoat()) Then
				IGridViewChiTiet01.setUpdateData()
				IGridViewChiTiet02.setUpdateData()
				IGridViewChiTiet03.setUpdateData()
				IGridViewChiTiet04.setUpdateData()
				IGridViewChiTiet05.setUpdateData()
				IGridViewChiTiet06.setUpdateData()

				If (Not IsNothing(bd1)) Then
					Try
						bd1.EndEdit()
					Catch ex As Exception
						MessageBox.Show(ex.Message)
					End Try
				End If
				If (Not IsNothing(bd2)) Then
					Try
						bd2.EndEdit()
					Catch ex As Exception
						MessageBox.Show(ex.Message)
					End Try
				End If
				If (Not IsNothing(bd3)) Then
					Try
						bd3.EndEdit()
					Catch ex As Exception
						MessageBox.Show(ex.Message)
					End Try
				End If
				If (Not IsNothing(bd4)) Then
					Try
						bd4.EndEdit()
					Catch ex As Exception
						MessageBox.Show(ex.Message)
					End Try
				End If
				If (Not IsNothing(bd5)) Then
					Try
						bd5.EndEdit()
					Catch ex As Exception
						MessageBox.Show(ex.Message)
					End Try
				End If
				If (Not IsNothing(bd6)) Then
					Try
						bd6.EndEdit()
					Catch ex As Exception
						MessageBox.Show(ex.Message)
					End Try
				End If

				' And does not short-circuit, so getSave runs even when state is KhongLam. With
				' KhongLam the form is not disposed here, yet the closing is still not cancelled.
				If getSave() And state <> Constants.TrangThai.KhongLam Then 'xoa thi ko can ghi lai du lieu
					Me.Dispose()
					Me.Close()
				End If
			End If
		Else
			' Only a No answer keeps the form open.
			e.Cancel = True
		End If
	End Sub

	''' <summary>
	''' Walks the layout items and styles the popup view of each ISearchLookupEdit. Each view gets a
	''' 55-pixel row indicator, light cyan even rows, "[Chọn]" as the null text, and the shared
	''' row-indicator draw handler.
	''' </summary>
	Public Sub setAppearanceSearchLookupEdit(ByVal lc As DevExpress.XtraLayout.LayoutControl)
		For Each c In lc.Items
			' Groups and other non-control items are skipped; only items that host a control are
			' checked.
			If TypeOf c Is DevExpress.XtraLayout.LayoutControlItem Then
				Dim ctr = CType(c, DevExpress.XtraLayout.LayoutControlItem).Control
				If TypeOf ctr Is DevExpress.XtraEditors.BaseEdit Then
					If TypeOf ctr Is ISearchLookupEdit Then
						CType(CType(ctr, ISearchLookupEdit).Properties, DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEditBase).View.IndicatorWidth = 55
						CType(CType(ctr, ISearchLookupEdit).Properties, DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEditBase).View.OptionsView.EnableAppearanceEvenRow = True
						CType(CType(ctr, ISearchLookupEdit).Properties, DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEditBase).View.Appearance.EvenRow.BackColor = Color.LightCyan
						CType(CType(ctr, ISearchLookupEdit).Properties, DevExpress.XtraEditors.Repository.RepositoryItem).NullText = "[Chọn]"

						' The control is cast to SearchLookUpEdit to reach its popup view for the
						' handler.
						view = CType(ctr, SearchLookUpEdit).Properties.View
						AddHandler view.CustomDrawRowIndicator, AddressOf view_CustomDrawRowIndicator
					End If
				End If
			End If
		Next
	End Sub
	''' <summary>
	''' Applies the same styling to repository items, which are used by in-grid editors rather than
	''' by layout controls. Both lookup kinds also get a FindDelay of 100. AddHandler runs on every
	''' call, and Load calls each overload once per container.
	''' </summary>
	Public Sub setAppearanceSearchLookupEdit(ByVal ps As DevExpress.XtraEditors.Repository.PersistentRepository)
		For Each c In ps.Items
			If TypeOf c Is RepositoryItemISearchLookUpEdit Then
				CType(c, RepositoryItemISearchLookUpEdit).View.IndicatorWidth = 55
				CType(c, RepositoryItemISearchLookUpEdit).View.OptionsView.EnableAppearanceEvenRow = True
				CType(c, RepositoryItemISearchLookUpEdit).View.Appearance.EvenRow.BackColor = Color.LightCyan
				CType(c, RepositoryItemISearchLookUpEdit).NullText = "[Chọn]"
				CType(c, RepositoryItemISearchLookUpEdit).View.OptionsFind.FindDelay = 100
				view = CType(c, RepositoryItemISearchLookUpEdit).View
				AddHandler view.CustomDrawRowIndicator, AddressOf view_CustomDrawRowIndicator
			End If

			' Grid lookups additionally get an editable popup view, a Standard text style so the
			' user can type in the editor, and the MouseDown handler.
			If TypeOf c Is RepositoryItemIGridLookUpEdit Then
				CType(c, RepositoryItemIGridLookUpEdit).View.OptionsBehavior.Editable = True
				CType(c, RepositoryItemIGridLookUpEdit).View.IndicatorWidth = 55
				CType(c, RepositoryItemIGridLookUpEdit).View.OptionsView.EnableAppearanceEvenRow = True
				CType(c, RepositoryItemIGridLookUpEdit).View.Appearance.EvenRow.BackColor = Color.LightCyan
				CType(c, RepositoryItemIGridLookUpEdit).NullText = "[Chọn]"
				CType(c, RepositoryItemIGridLookUpEdit).View.OptionsFind.FindDelay = 100
				CType(c, RepositoryItemIGridLookUpEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
				view = CType(c, RepositoryItemIGridLookUpEdit).View
				AddHandler view.MouseDown, AddressOf View_MouseDown
				AddHandler view.CustomDrawRowIndicator, AddressOf view_CustomDrawRowIndicator
			End If
		Next
	End Sub

	''' <summary>
	''' Makes the auto-filter row match any substring. For example, typing "an" keeps rows whose
	''' cell contains "Lan" or "Thanh". Only columns present at the time of the call are changed.
	''' </summary>
	Private Sub setFilterConditionColumns(ByVal grid As GridView)
		If grid.Columns.Count > 0 Then
			For i = 0 To grid.Columns.Count - 1
				grid.Columns(i).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
			Next
		End If
	End Sub

	''' <summary>
	''' Load màn hình trên màn hình add ở đây
	''' </summary>
	''' <remarks></remarks>
	Private Sub FormDon1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' The read-only tag is applied to LayoutControl1 before setReadonlyControl(True), so the
		' form opens in read-only mode.
		Editor.setReadonlyTag(LayoutControl1)
		setReadonlyControl(True)

		' The repository is styled before the two layout controls. Lookups in both are handled,
		' since they are styled through different overloads.
		setAppearanceSearchLookupEdit(PersistentRepository1)
		setAppearanceSearchLookupEdit(LayoutControl1)
		setAppearanceSearchLookupEdit(LayoutControl2)

		' Columns added after Load keep their default filter condition.
		setFilterConditionColumns(IGridViewDs01)
		setFilterConditionColumns(IGridViewDs02)
		setFilterConditionColumns(IGridViewDs03)
		setFilterConditionColumns(IGridViewDs04)
		setFilterConditionColumns(IGridViewDs05)
		setFilterConditionColumns(IGridViewDs06)
		setFilterConditionColumns(IGridViewDs07)

		setFilterConditionColumns(IGridViewChiTiet01)
		setFilterConditionColumns(IGridViewChiTiet02)
		setFilterConditionColumns(IGridViewChiTiet03)
		setFilterConditionColumns(IGridViewChiTiet04)
		setFilterConditionColumns(IGridViewChiTiet05)
		setFilterConditionColumns(IGridViewChiTiet06)

		setFilterConditionColumns(IGridViewPopUp1)
		setFilterConditionColumns(IGridViewPopUp2)

		setFilterConditionColumns(IGridViewDsThamChieu1)
		setFilterConditionColumns(IGridViewDsThamChieu2)
		setFilterConditionColumns(IGridViewDsThamChieu3)
		setFilterConditionColumns(IGridViewDsThamChieu4)
		setFilterConditionColumns(IGridViewDsThamChieu5)
	End Sub

	''' <summary>
	''' Only the branch matching the selected tab index runs, and only if that index is below SoTab.
	''' For example, with SoTab = 2 and tab index 3 selected, nothing happens. The editor is posted
	''' before the first row of that tab's detail grid gets focus.
	''' </summary>
	Private Sub BarButtonItemTaoMoiChiTiet_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles BarButtonGroupTaoMoiChiTiet.ItemClick, BarStaticItemTaoMoiChiTiet.ItemClick
		If TabbedControlGroupChiTiet.SelectedTabPageIndex = 0 Then
			If TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
				postEditor_EndEdit()
				IGridViewChiTiet01.setFocusDongDauTien()
			End If
		End If
		If TabbedControlGroupChiTiet.SelectedTabPageIndex = 1 Then
			If TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
				postEditor_EndEdit()
				IGridViewChiTiet02.setFocusDongDauTien()
			End If
		End If
		If TabbedControlGroupChiTiet.SelectedTabPageIndex = 2 Then
			If TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
				postEditor_EndEdit()
				IGridViewChiTiet03.setFocusDongDauTien()
			End If
		End If
		If TabbedControlGroupChiTiet.SelectedTabPageIndex = 3 Then
			If TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
				postEditor_EndEdit()
				IGridViewChiTiet04.setFocusDongDauTien()
			End If
		End If
		If TabbedControlGroupChiTiet.SelectedTabPageIndex = 4 Then
			If TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
				postEditor_EndEdit()
				IGridViewChiTiet05.setFocusDongDauTien()
			End If
		End If
		If TabbedControlGroupChiTiet.SelectedTabPageIndex = 5 Then
			If TabbedControlGroupChiTiet.SelectedTabPageIndex <= SoTab - 1 Then
				postEditor_EndEdit()
				IGridViewChiTiet06.setFocusDongDauTien()
			End If
		End If
	End Sub
	''' <summary>
	''' Stores the reference-tab count and hides every reference group numbered above it. For
	''' example, a count of 2 hides groups 3, 4 and 5. A count of 5 or more, or a negative count,
	''' hides nothing.
	''' </summary>
	Public Sub setSoTabThamChieu(ByVal số_tab_tham_chiếu_sử_dụng As Integer)
		SoTabThamChieu = số_tab_tham_chiếu_sử_dụng

		If SoTabThamChieu = 0 Then
			LayoutControlGroupDsThamChieu1.HideToCustomization()
			LayoutControlGroupDsThamChieu2.HideToCustomization()
			LayoutControlGroupDsThamChieu3.HideToCustomization()
			LayoutControlGroupDsThamChieu4.HideToCustomization()
			LayoutControlGroupDsThamChieu5.HideToCustomization()
		End If

		If SoTabThamChieu = 1 Then
			LayoutControlGroupDsThamChieu2.HideToCustomization()
			LayoutControlGroupDsThamChieu3.HideToCustomization()
			LayoutControlGroupDsThamChieu4.HideToCustomization()
			LayoutControlGroupDsThamChieu5.HideToCustomization()
		End If

		If SoTabThamChieu = 2 Then
			LayoutControlGroupDsThamChieu3.HideToCustomization()
			LayoutControlGroupDsThamChieu4.HideToCustomization()
			LayoutControlGroupDsThamChieu5.HideToCustomization()
		End If

		If SoTabThamChieu = 3 Then
			LayoutControlGroupDsThamChieu4.HideToCustomization()
			LayoutControlGroupDsThamChieu5.HideToCustomization()
		End If

		If SoTabThamChieu = 4 Then
			LayoutControlGroupDsThamChieu5.HideToCustomization()
		End If

	End Sub

	''' <summary>
	''' Stores the detail-tab count and hides the layout groups beyond it. SoTab values of 6 or
	''' more, or 0 and below, hide none of the tab groups.
	''' </summary>
	Public Sub setSoTab(ByVal số_tab_sử_dụng As Integer)
		SoTab = số_tab_sử_dụng

		' This reads whatever SoTabThamChieu holds when setSoTab is called, so the result depends
		' on whether setSoTabThamChieu ran first.
		If SoTabThamChieu = 0 Then
			LayoutControlGroupDsThamChieu1.HideToCustomization()
			LayoutControlGroupDsThamChieu2.HideToCustomization()
		End If

		If SoTab = 1 Then
			LayoutControlGroup02.HideToCustomization()
			LayoutControlGroup03.HideToCustomization()
			LayoutControlGroup04.HideToCustomization()
			LayoutControlGroup05.HideToCustomization()
			LayoutControlGroup06.HideToCustomization()
			LayoutControlGroupDs3.HideToCustomization()
			LayoutControlGroupDs4.HideToCustomization()
			LayoutControlGroupDs5.HideToCustomization()
			LayoutControlGroupDs6.HideToCustomization()
			LayoutControlGroupDs7.HideToCustomization()
		End If

		If SoTab = 2 Then
			LayoutControlGroup03.HideToCustomization()
			LayoutControlGroup04.HideToCustomization()
			LayoutControlGroup05.HideToCustomization()
			LayoutControlGroup06.HideToCustomization()
			LayoutControlGroupDs4.HideToCustomization()
			LayoutControlGroupDs5.HideToCustomization()
			LayoutControlGroupDs6.HideToCustomization()
			LayoutControlGroupDs7.HideToCustomization()
		End If
		If SoTab = 3 Then
			LayoutControlGroup04.HideToCustomization()
			LayoutControlGroup05.HideToCustomization()
			LayoutControlGroup06.HideToCustomization()
			LayoutControlGroupDs5.HideToCustomization()
			LayoutControlGroupDs6.HideToCustomization()
			LayoutControlGroupDs7.HideToCustomization()
		End If
		If SoTab = 4 Then
			LayoutControlGroup05.HideToCustomization()
			LayoutControlGroup06.HideToCustomization()
			LayoutControlGroupDs6.HideToCustomization()
			LayoutControlGroupDs7.HideToCustomization()
		End If
		If SoTab = 5 Then
			LayoutControlGroup06.HideToCustomization()
			LayoutControlGroupDs7.HideToCustomization()
		End If
	End Sub

	''' <summary>
	''' Returns the state that FormClosing compares with KhongLam before disposing the form.
	''' </summary>
	Public Function getState() As Integer
		Return state
	End Function

End Class
End Namespace
