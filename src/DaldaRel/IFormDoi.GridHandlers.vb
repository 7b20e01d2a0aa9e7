' Event handlers and setup routines for a ribbon form with grouped list grids (IGridViewDs02 to
' Ds07), six detail grids (IGridViewChiTiet01 to 06), two popup navigators and a print header.
' Callers register, per tab, pairs of target and source columns with setColumnValueTabN and a list
' of trigger field names with setColumnsChangeTabN. When a trigger cell in detail grid N changes
' to a non-null value, the CellValueChanged handler copies each registered source column's value
' from the focused row into the target column of the edited row. It then refreshes that grid's
' summaries. All collections are created in the constructor, so the registration methods must run
' after it.
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraVerticalGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Namespace DaldaRel
Partial Public Class IFormDoi
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm
    Private iclass As New IClass
    Private SoTabThamChieu As Integer = 0
    ''' <summary>
    ''' Gate for the copy in IGridViewChiTiet01_CellValueChanged, starting True. The InitNewRow
    ''' handler of the matching detail grid sets it to False, and nothing in this file sets it back.
    ''' After the first new row in that grid, trigger edits no longer copy values. The same holds
    ''' for flags 2 to 6 and their grids.
    ''' </summary>
    Protected flagInitNewRow1 As Boolean = True
    Protected flagInitNewRow2 As Boolean = True
    Protected flagInitNewRow3 As Boolean = True
    Protected flagInitNewRow4 As Boolean = True
    Protected flagInitNewRow5 As Boolean = True
    Protected flagInitNewRow6 As Boolean = True

    ''' <summary>
    ''' Creates every per-tab Hashtable and ArrayList before any other method can use them. The
    ''' setColumnValueTabN and setColumnsChangeTabN calls, and the CellValueChanged handlers,
    ''' dereference these fields and would fail on Nothing if called earlier.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ht1 = New Hashtable()
        ht2 = New Hashtable()
        ht3 = New Hashtable()
        ht4 = New Hashtable()
        ht5 = New Hashtable()
        ht6 = New Hashtable()
        htControlValue = New Hashtable()
        htEdit = New Hashtable()
        htEditTab1 = New Hashtable()
        htEditTab2 = New Hashtable()
        htEditTab3 = New Hashtable()
        htEditTab4 = New Hashtable()
        htEditTab5 = New Hashtable()
        htEditTab6 = New Hashtable()
        lst1 = New ArrayList()
        lst2 = New ArrayList()
        lst3 = New ArrayList()
        lst4 = New ArrayList()
        lst5 = New ArrayList()
        lst6 = New ArrayList()
        htNew = New Hashtable()
        lstGuidDeleted = New ArrayList()
        lstGuIdDeleted_tab1 = New ArrayList()
        lstGuIdDeleted_tab2 = New ArrayList()
        lstGuIdDeleted_tab3 = New ArrayList()
        lstGuIdDeleted_tab4 = New ArrayList()
        lstGuIdDeleted_tab5 = New ArrayList()
        lstGuIdDeleted_tab6 = New ArrayList()
        ' Makes the popup grid build its views and columns now, so code that reaches them before
        ' the popup is first shown finds them in place.
        IGridControlPopUp1.ForceInitialize()
    End Sub
    ''' <summary>
    ''' Returns the same ArrayList object held in the field rather than a copy, so anything a caller
    ''' adds or clears is seen by this form too. The per-tab getters below behave the same way for
    ''' their own lists.
    ''' </summary>
    Public Function getLstUidDeleted() As ArrayList
        Return lstGuidDeleted
    End Function
    Public Function getLstUidDeleted_Tab1() As ArrayList
        Return lstGuIdDeleted_tab1
    End Function
    Public Function getLstUidDeleted_Tab2() As ArrayList
        Return lstGuIdDeleted_tab2
    End Function
    Public Function getLstUidDeleted_Tab3() As ArrayList
        Return lstGuIdDeleted_tab3
    End Function
    Public Function getLstUidDeleted_Tab4() As ArrayList
        Return lstGuIdDeleted_tab4
    End Function
    Public Function getLstUidDeleted_Tab5() As ArrayList
        Return lstGuIdDeleted_tab5
    End Function
    Public Function getLstUidDeleted_Tab6() As ArrayList
        Return lstGuIdDeleted_tab6
    End Function
    ''' <summary>
    ''' When focus moves in the grouped list view, moves the binding source bd to the record whose
    ''' value in the first grouped column equals the focused group row's value. This keeps bd in
    ''' step with the group the user selected.
    ''' </summary>
    Private Sub IGridViewDs02_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles IGridViewDs02.FocusedRowChanged
        Try
            ' The field name is reached through GroupedColumns.View.GroupedColumns(0), unlike the
            ' Ds03 to Ds07 handlers, which use GroupedColumns(0).ToString(). With no column
            ' grouped, index 0 throws, and the Catch shows the message instead of crashing.
            Dim str As String = IGridViewDs02.GroupedColumns.View.GroupedColumns(0).FieldName.ToString()
            bd.Position = bd.Find(str, IGridViewDs02.GetGroupRowValue(IGridViewDs02.FocusedRowHandle))
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same record sync as the Ds02 handler. The lookup key is the string form of the first grouped
    ''' column, and any exception, including having no grouping, is reported in a message box.
    ''' </summary>
    Private Sub IGridViewDs03_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles IGridViewDs03.FocusedRowChanged
        Try
            Dim str As String = IGridViewDs03.GroupedColumns(0).ToString()
            bd.Position = bd.Find(str, IGridViewDs03.GetGroupRowValue(IGridViewDs03.FocusedRowHandle))
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub IGridViewDs04_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles IGridViewDs04.FocusedRowChanged
        Try
            Dim str As String = IGridViewDs04.GroupedColumns(0).ToString()
            bd.Position = bd.Find(str, IGridViewDs04.GetGroupRowValue(IGridViewDs04.FocusedRowHandle))
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub IGridViewDs05_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles IGridViewDs05.FocusedRowChanged
        Try
            Dim str As String = IGridViewDs05.GroupedColumns(0).ToString()
            bd.Position = bd.Find(str, IGridViewDs05.GetGroupRowValue(IGridViewDs05.FocusedRowHandle))
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same sync logic as Ds03 for the Ds06 view. The Ds07 handler below repeats it for its own
    ''' view.
    ''' </summary>
    Private Sub IGridViewDs06_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs)
        Try
            Dim str As String = IGridViewDs06.GroupedColumns(0).ToString()
            bd.Position = bd.Find(str, IGridViewDs06.GetGroupRowValue(IGridViewDs06.FocusedRowHandle))
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub IGridViewDs07_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs)
        Try
            Dim str As String = IGridViewDs07.GroupedColumns(0).ToString()
            bd.Position = bd.Find(str, IGridViewDs07.GetGroupRowValue(IGridViewDs07.FocusedRowHandle))
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Validates that every field name in lst resolves to a column of igridview. It stops at the
    ''' first name that fails, shows a Vietnamese warning naming that column and the view, and
    ''' returns False. An empty list passes and returns True.
    ''' </summary>
    Private Function checkContainsColumn(ByVal igridview As IGridView, ByVal lst As ArrayList) As Boolean
        For i = 0 To lst.Count - 1
            ' Columns(name) looks the column up by field name. A name that matches no column gives
            ' no column, so Contains fails and the Else branch runs.
            If igridview.Columns.Contains(igridview.Columns(lst(i).ToString())) Then

            Else
                XtraMessageBox.Show("Cột " & lst(i).ToString() & " của " & igridview.Name & " trong phương thức 'setColumnsChange... không tồn tại, bạn kiểm tra lại nhé !!! :-D ", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Replaces the trigger list for tab 1 only when every name in lst passes checkContainsColumn;
    ''' otherwise the previous lst1 stays in force. The list object is stored by reference, so later
    ''' changes the caller makes to lst also change the triggers. Tabs 2 to 6 follow the same
    ''' pattern with their own grids.
    ''' </summary>
    Public Sub setColumnsChangeTab1(ByVal lst As ArrayList)
        If checkContainsColumn(Me.IGridViewChiTiet01, lst) Then
            Me.lst1 = lst
        End If
    End Sub
    Public Sub setColumnsChangeTab2(ByVal lst As ArrayList)
        If checkContainsColumn(Me.IGridViewChiTiet02, lst) Then
            Me.lst2 = lst
        End If
    End Sub
    Public Sub setColumnsChangeTab3(ByVal lst As ArrayList)
        If checkContainsColumn(Me.IGridViewChiTiet03, lst) Then
            Me.lst3 = lst
        End If
    End Sub
    Public Sub setColumnsChangeTab4(ByVal lst As ArrayList)
        If checkContainsColumn(Me.IGridViewChiTiet04, lst) Then
            Me.lst4 = lst
        End If
    End Sub
    Public Sub setColumnsChangeTab5(ByVal lst As ArrayList)
        If checkContainsColumn(Me.IGridViewChiTiet05, lst) Then
            Me.lst5 = lst
        End If
    End Sub
    Public Sub setColumnsChangeTab6(ByVal lst As ArrayList)
        If checkContainsColumn(Me.IGridViewChiTiet06, lst) Then
            Me.lst6 = lst
        End If
    End Sub
    ''' <summary>
    ''' Empty hook called by the tab 1, 5 and 6 CellValueChanged handlers before they copy values.
    ''' As written, it does nothing.
    ''' </summary>
    Public Sub setControlValue_IGridViewChiTiet01()
    End Sub
    ''' <summary>
    ''' Registers one copy rule for tab 1. colthiet is the key, the column that receives a value,
    ''' and colex is the value, the column read from the focused row. Hashtable.Add throws
    ''' ArgumentException if the same target column is registered twice for a tab.
    ''' </summary>
    Public Sub setColumnValueTab1(ByVal colex As DevExpress.XtraGrid.Columns.GridColumn, ByVal colthiet As DevExpress.XtraGrid.Columns.GridColumn)
        ht1.Add(colthiet, colex)
    End Sub
    Public Sub setColumnValueTab2(ByVal colex As DevExpress.XtraGrid.Columns.GridColumn, ByVal colthiet As DevExpress.XtraGrid.Columns.GridColumn)
        ht2.Add(colthiet, colex)
    End Sub
    Public Sub setColumnValueTab3(ByVal colex As DevExpress.XtraGrid.Columns.GridColumn, ByVal colthiet As DevExpress.XtraGrid.Columns.GridColumn)
        ht3.Add(colthiet, colex)
    End Sub
    Public Sub setColumnValueTab4(ByVal colex As DevExpress.XtraGrid.Columns.GridColumn, ByVal colthiet As DevExpress.XtraGrid.Columns.GridColumn)
        ht4.Add(colthiet, colex)
    End Sub
    Public Sub setColumnValueTab5(ByVal colex As DevExpress.XtraGrid.Columns.GridColumn, ByVal colthiet As DevExpress.XtraGrid.Columns.GridColumn)
        ht5.Add(colthiet, colex)
    End Sub
    Public Sub setColumnValueTab6(ByVal colex As DevExpress.XtraGrid.Columns.GridColumn, ByVal colthiet As DevExpress.XtraGrid.Columns.GridColumn)
        ht6.Add(colthiet, colex)
    End Sub
    ''' <summary>
    ''' Moves keyboard focus to controlFirst as soon as a new row is started in the first list grid.
    ''' </summary>
    Private Sub IGridViewDs01_InitNewRow(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles IGridViewDs01.InitNewRow
        Me.controlFirst.Focus()
    End Sub
    ''' <summary>
    ''' Turns off trigger copying for detail grid 1 once a new row is started there (see
    ''' flagInitNewRow1).
    ''' </summary>
    Private Sub IGridViewChiTiet01_InitNewRow(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles IGridViewChiTiet01.InitNewRow
        flagInitNewRow1 = False
    End Sub
    ''' <summary>
    ''' Stores the given state value in the form's state field.
    ''' </summary>
    Public Sub setState(ByVal state As Integer)
        Me.state = state
    End Sub
    ''' <summary>
    ''' Closes the popup that currently hosts PopupContainerControl1 through its owning editor.
    ''' </summary>
    Private Sub BarButtonItemThoatPopUp1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemThoatPopUp1.ItemClick
        PopupContainerControl1.OwnerEdit.ClosePopup()
    End Sub
    Private Sub BarButtonItemThoatPopUp2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemThoatPopUp2.ItemClick
        PopupContainerControl2.OwnerEdit.ClosePopup()
    End Sub
    Private Sub BarButtonItemFirstPopUp2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemFirstPopUp2.ItemClick
        ' bdPopUp2 may not be assigned yet, so each navigation button for popup 2 does nothing
        ' until it is set. The popup 1 buttons guard bdPopUp1 the same way.
        If Me.bdPopUp2 IsNot Nothing Then
            Me.bdPopUp2.MoveFirst()
        End If
    End Sub

    Private Sub BarButtonItemPreviousPopUp2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemPreviousPopUp2.ItemClick
        If Me.bdPopUp2 IsNot Nothing Then
            Me.bdPopUp2.MovePrevious()
        End If
    End Sub

    Private Sub BarButtonItemNextPopUp2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemNextPopUp2.ItemClick
        If Me.bdPopUp2 IsNot Nothing Then
            Me.bdPopUp2.MoveNext()
        End If
    End Sub

    Private Sub BarButtonItemLastPopUp2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemLastPopUp2.ItemClick
        If Me.bdPopUp2 IsNot Nothing Then
            Me.bdPopUp2.MoveLast()
        End If
    End Sub

    Private Sub BarButtonItemDauPopUp1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemDauPopUp1.ItemClick
        If Me.bdPopUp1 IsNot Nothing Then
            Me.bdPopUp1.MoveFirst()
        End If
    End Sub

    Private Sub BarButtonItemPreviousPopUp1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemPreviousPopUp1.ItemClick
        If Me.bdPopUp1 IsNot Nothing Then
            Me.bdPopUp1.MovePrevious()
        End If
    End Sub

    Private Sub BarButtonItemNextPopUp1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemNextPopUp1.ItemClick
        If Me.bdPopUp1 IsNot Nothing Then
            Me.bdPopUp1.MoveNext()
        End If
    End Sub

    Private Sub BarButtonItemLastPopUp1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemLastPopUp1.ItemClick
        If Me.bdPopUp1 IsNot Nothing Then
            Me.bdPopUp1.MoveLast()
        End If
    End Sub
    ''' <summary>
    ''' Runs once per registered copy rule in ht1. With two pairs in ht1, one trigger edit copies
    ''' two columns, each from the focused row into the edited row. For example, if lst1 holds "A"
    ''' and ht1 maps target B to source C, entering 5 in A sets B on that row to the focused row's C
    ''' value.
    ''' </summary>
    Private Sub IGridViewChiTiet01_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles IGridViewChiTiet01.CellValueChanged
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Dim Item As System.Collections.DictionaryEntry
        Dim ie As System.Collections.IDictionaryEnumerator = ht1.GetEnumerator()
        While ie.MoveNext()
            Item = CType(ie.Current, System.Collections.DictionaryEntry)
            ' The trigger test depends only on the edited column, not on Item. It therefore either
            ' passes for every pair or for none, and edits to columns outside lst1 copy nothing.
            If lst1.Contains(e.Column.FieldName.ToString()) Then
                ' flag1 acts as a re-entry guard. SetRowCellValue below raises CellValueChanged
                ' again, and the nested call must not start another round of copies. DBNull
                ' values, such as a cleared cell, never trigger a copy.
                If flag1 = False AndAlso Not IsDBNull(e.Value) AndAlso flagInitNewRow1 Then ' trường hợp khác null cho phép thực hiện
                    flag1 = True
                    'Bắt đầuu thực hiện ở đây
                    setControlValue_IGridViewChiTiet01()
                    ' The source value comes from the focused row, not from e.RowHandle. If that
                    ' cell yields Nothing, this pair is skipped and the target keeps its current
                    ' value.
                    If IsNothing(Me.IGridViewChiTiet01.GetFocusedRowCellValue(CType(Item.Value, DevExpress.XtraGrid.Columns.GridColumn).FieldName)) Then

                    Else
                        view.SetRowCellValue(e.RowHandle, CType(Item.Key, DevExpress.XtraGrid.Columns.GridColumn).FieldName, Me.IGridViewChiTiet01.GetFocusedRowCellValue(CType(Item.Value, DevExpress.XtraGrid.Columns.GridColumn).FieldName))
                        ' Summaries are refreshed after each copied value so totals and group
                        ' footers reflect it straight away. With n pairs, this happens n times per
                        ' edit.
                        view.UpdateSummary()
                        view.UpdateTotalSummary()
                        view.UpdateCurrentRow()
                        view.UpdateGroupSummary()
                    End If
                    ' Resetting the guard after each pair lets the next pair in the enumeration
                    ' pass the flag1 test as well.
                    flag1 = False
                End If
            End If
        End While
    End Sub
    ''' <summary>
    ''' Same copy logic as tab 1, using ht2, lst2, flag2 and flagInitNewRow2. It skips a pair when
    ''' the focused row's source cell yields Nothing.
    ''' </summary>
    Private Sub IGridViewChiTiet02_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles IGridViewChiTiet02.CellValueChanged
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Dim Item As System.Collections.DictionaryEntry
        Dim ie As System.Collections.IDictionaryEnumerator = ht2.GetEnumerator()
        While ie.MoveNext()
            Item = CType(ie.Current, System.Collections.DictionaryEntry)
            If lst2.Contains(e.Column.FieldName.ToString()) Then
                If flag2 = False AndAlso Not IsDBNull(e.Value) AndAlso flagInitNewRow2 Then ' trường hợp khác null cho phép thực hiện
                    flag2 = True
                    If IsNothing(Me.IGridViewChiTiet02.GetFocusedRowCellValue(CType(Item.Value, DevExpress.XtraGrid.Columns.GridColumn).FieldName)) Then

                    Else
                        view.SetRowCellValue(e.RowHandle, CType(Item.Key, DevExpress.XtraGrid.Columns.GridColumn).FieldName, Me.IGridViewChiTiet02.GetFocusedRowCellValue(CType(Item.Value, DevExpress.XtraGrid.Columns.GridColumn).FieldName))
                        view.UpdateSummary()
                        view.UpdateTotalSummary()
                        view.UpdateCurrentRow()
                        view.UpdateGroupSummary()
                    End If
                    flag2 = False
                End If
            End If
        End While
    End Sub
    ''' <summary>
    ''' Tab 3 version of the copy. Unlike tabs 1 and 2, it has no Nothing test, so the focused row's
    ''' source value is written into the target column whatever it is.
    ''' </summary>
    Private Sub IGridViewChiTiet03_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles IGridViewChiTiet03.CellValueChanged
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Dim Item As System.Collections.DictionaryEntry
        Dim ie As System.Collections.IDictionaryEnumerator = ht3.GetEnumerator()
        While ie.MoveNext()
            Item = CType(ie.Current, System.Collections.DictionaryEntry)
            If lst3.Contains(e.Column.FieldName.ToString()) Then
                If flag3 = False AndAlso Not IsDBNull(e.Value) AndAlso flagInitNewRow3 Then ' trường hợp khác null cho phép thực hiện
                    flag3 = True
                    view.SetRowCellValue(e.RowHandle, CType(Item.Key, DevExpress.XtraGrid.Columns.GridColumn).FieldName, Me.IGridViewChiTiet03.GetFocusedRowCellValue(CType(Item.Value, DevExpress.XtraGrid.Columns.GridColumn).FieldName))
                    view.UpdateSummary()
                    view.UpdateTotalSummary()
                    view.UpdateCurrentRow()
                    view.UpdateGroupSummary()
                    flag3 = False
                End If
            End If
        End While
    End Sub
    ''' <summary>
    ''' Tab 4 version, with the same unconditional copy as tab 3 and its own ht4, lst4, flag4 and
    ''' flagInitNewRow4.
    ''' </summary>
    Private Sub IGridViewChiTiet04_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles IGridViewChiTiet04.CellValueChanged
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Dim Item As System.Collections.DictionaryEntry
        Dim ie As System.Collections.IDictionaryEnumerator = ht4.GetEnumerator()
        While ie.MoveNext()
            Item = CType(ie.Current, System.Collections.DictionaryEntry)
            If lst4.Contains(e.Column.FieldName.ToString()) Then
                If flag4 = False AndAlso Not IsDBNull(e.Value) AndAlso flagInitNewRow4 Then ' trường hợp khác null cho phép thực hiện
                    flag4 = True
                    view.SetRowCellValue(e.RowHandle, CType(Item.Key, DevExpress.XtraGrid.Columns.GridColumn).FieldName, Me.IGridViewChiTiet04.GetFocusedRowCellValue(CType(Item.Value, DevExpress.XtraGrid.Columns.GridColumn).FieldName))
                    view.UpdateSummary()
                    view.UpdateTotalSummary()
                    view.UpdateCurrentRow()
                    view.UpdateGroupSummary()
                    flag4 = False
                End If
            End If
        End While
    End Sub
    ''' <summary>
    ''' Tab 5 version. It calls the empty tab 1 hook before copying, and copies without a Nothing
    ''' test, like tabs 3 and 4.
    ''' </summary>
    Private Sub IGridViewChiTiet05_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles IGridViewChiTiet05.CellValueChanged
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Dim Item As System.Collections.DictionaryEntry
        Dim ie As System.Collections.IDictionaryEnumerator = ht5.GetEnumerator()
        While ie.MoveNext()
            Item = CType(ie.Current, System.Collections.DictionaryEntry)
            If lst5.Contains(e.Column.FieldName.ToString()) Then
                If flag5 = False AndAlso Not IsDBNull(e.Value) AndAlso flagInitNewRow5 Then ' trường hợp khác null cho phép thực hiện
                    flag5 = True
                    setControlValue_IGridViewChiTiet01()
                    view.SetRowCellValue(e.RowHandle, CType(Item.Key, DevExpress.XtraGrid.Columns.GridColumn).FieldName, Me.IGridViewChiTiet05.GetFocusedRowCellValue(CType(Item.Value, DevExpress.XtraGrid.Columns.GridColumn).FieldName))
                    view.UpdateSummary()
                    view.UpdateTotalSummary()
                    view.UpdateCurrentRow()
                    view.UpdateGroupSummary()
                    flag5 = False
                End If
            End If
        End While
    End Sub
    ''' <summary>
    ''' Tab 6 version, identical in shape to tab 5 but using ht6, lst6, flag6 and flagInitNewRow6.
    ''' </summary>
    Private Sub IGridViewChiTiet06_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles IGridViewChiTiet06.CellValueChanged
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Dim Item As System.Collections.DictionaryEntry
        Dim ie As System.Collections.IDictionaryEnumerator = ht6.GetEnumerator()
        While ie.MoveNext()
            Item = CType(ie.Current, System.Collections.DictionaryEntry)
            If lst6.Contains(e.Column.FieldName.ToString()) Then
                If flag6 = False AndAlso Not IsDBNull(e.Value) AndAlso flagInitNewRow6 Then ' trường hợp khác null cho phép thực hiện
                    flag6 = True
                    setControlValue_IGridViewChiTiet01()
                    view.SetRowCellValue(e.RowHandle, CType(Item.Key, DevExpress.XtraGrid.Columns.GridColumn).FieldName, Me.IGridViewChiTiet06.GetFocusedRowCellValue(CType(Item.Value, DevExpress.XtraGrid.Columns.GridColumn).FieldName))
                    view.UpdateSummary()
                    view.UpdateTotalSummary()
                    view.UpdateCurrentRow()
                    view.UpdateGroupSummary()
                    flag6 = False
                End If
            End If
        End While
    End Sub

    ''' <summary>
    ''' Draws the print header for PrintableComponentLink1. The fixed text "My Report" is drawn in
    ''' navy, with no border, in a 500 by 40 area at the top left of the header.
    ''' </summary>
    Private Sub PrintableComponentLink1_CreateReportHeaderArea(ByVal sender As System.Object, ByVal e As DevExpress.XtraPrinting.CreateAreaEventArgs) Handles PrintableComponentLink1.CreateReportHeaderArea
        Dim textBrick As DevExpress.XtraPrinting.TextBrick = e.Graph.DrawString("My Report", System.Drawing.Color.Navy, New System.Drawing.RectangleF(0.0!, 0.0!, 500.0!, 40.0!), DevExpress.XtraPrinting.BorderSide.None)
        textBrick.Font = New System.Drawing.Font("Tahoma", 16)
        ' Centers the text horizontally within the 500-unit-wide area and applies Tahoma 16.
        textBrick.StringFormat = New DevExpress.XtraPrinting.BrickStringFormat(System.Drawing.StringAlignment.Center)
    End Sub

    ''' <summary>
    ''' Turns off trigger copying for detail grid 2 once a new row is started there. The handlers
    ''' for grids 3 to 6 below do the same for their own flags.
    ''' </summary>
    Private Sub IGridViewChiTiet02_InitNewRow(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles IGridViewChiTiet02.InitNewRow
        flagInitNewRow2 = False
    End Sub
    Private Sub IGridViewChiTiet03_InitNewRow(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles IGridViewChiTiet03.InitNewRow
        flagInitNewRow3 = False
    End Sub
    Private Sub IGridViewChiTiet04_InitNewRow(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles IGridViewChiTiet04.InitNewRow
        flagInitNewRow4 = False
    End Sub
    Private Sub IGridViewChiTiet05_InitNewRow(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles IGridViewChiTiet05.InitNewRow
        flagInitNewRow5 = False
    End Sub
    Private Sub IGridViewChiTiet06_InitNewRow(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles IGridViewChiTiet06.InitNewRow
        flagInitNewRow6 = False
    End Sub
    ''' <summary>
    ''' Clicking the report group button, or the report static item below, runs the same action as
    ''' BarButtonItemBaoCao by raising its click.
    ''' </summary>
    Private Sub BarButtonGroupBaoCao_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonGroupBaoCao.ItemClick
        BarButtonItemBaoCao.PerformClick()
    End Sub
    Private Sub BarStaticItemBaoCao_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarStaticItemBaoCao.ItemClick
        BarButtonItemBaoCao.PerformClick()
    End Sub

End Class
End Namespace
