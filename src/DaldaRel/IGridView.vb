' Extends the DevExpress grid view with numbered row indicators, default values for new rows,
' rule-based cell checks, date comparison operators in the auto-filter row, F12 layout saving and
' a quick-print item in column header menus. Callers set it up through the set* methods.
' setMacDinh fills the default-value table that InitNewRow reads, and setBatLoi fills the rule
' table that ValidatingEditor reads. setHeaderFooter and setTitle supply the print link and the
' texts used by inNhanh and the report-header handler. setLock makes MouseDown ignore clicks on
' rows.
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraGrid
Imports DaldaRel.DaldaRels
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Namespace DaldaRel


Public Class IGridView
    Inherits DevExpress.XtraGrid.Views.Grid.GridView
    Dim header As String
    Dim footer As String
    Dim title As String
    Dim fax As String
    Dim email As String
    Dim address As String
    ''' <summary>
    ''' Maps a column field name to a rule text that ValidatingEditor enforces: "not null", "not 0"
    ''' or "not 0 and not null", matched case-insensitively.
    ''' </summary>
    Dim htBatLoi As Hashtable
    ''' <summary>
    ''' When True, MouseDown throws away clicks that land on rows. It is set through setLock.
    ''' </summary>
    Private isLock As Boolean
    Private components As System.ComponentModel.IContainer
    Private WithEvents PrintableComponentLink2 As PrintableComponentLink
    Private printingSystem1 As PrintingSystem
    Private checkMarkSelection As GridCheckMarksSelection
#Region " Thêm Cột Check Vào Lưới "
    Public Sub setColumnCheck()
        checkMarkSelection = New GridCheckMarksSelection(Me)
        ' VisibleIndex 0 places the check mark column before every other visible column.
        checkMarkSelection.CheckMarkColumn.VisibleIndex = 0
    End Sub
#End Region
#Region " 3/Print via ComponentPrinter"
    ''' <summary>
    ''' Stores the header texts and the print objects that inNhanh uses. The link must be supplied
    ''' here before the quick-print menu item is clicked, because inNhanh uses it directly. This
    ''' overload leaves the report title as it was, which is empty after construction.
    ''' </summary>
    Public Sub setHeaderFooter(ByVal hd As String, ByVal ad As String, ByVal ps As PrintingSystem, ByVal pcl As PrintableComponentLink)
        header = hd
        address = ad
        printingSystem1 = ps
        PrintableComponentLink2 = pcl
    End Sub

    ''' <summary>
    ''' Does the same as the other overload and also sets the title that CreateReportHeaderArea
    ''' draws.
    ''' </summary>
    Public Sub setHeaderFooter(ByVal hd As String, ByVal ad As String, ByVal tl As String, ByVal ps As PrintingSystem, ByVal pcl As PrintableComponentLink)
        header = hd
        address = ad
        printingSystem1 = ps
        PrintableComponentLink2 = pcl
        title = tl
    End Sub

    Public Sub setTitle(ByVal title As String)
        Me.title = title
    End Sub

    Public Sub setLock(ByVal b As Boolean)
        Me.isLock = b
    End Sub
#End Region
#Region " Set ReadOnly/Not ReadOnly "
    Public Sub setReadonly(ByVal isTrue As Boolean)
        If isTrue = True Then
            OptionsBehavior.Editable = False
        Else
            OptionsBehavior.Editable = True
        End If
    End Sub
#End Region
#Region " Lấy Summary Của Cột Trong Lưới "
    Public Function getSummaryColumn(ByVal tên_cột As String) As Decimal
        ' Looks up the column by the given string and converts its footer summary value with CDec.
        ' The column therefore needs a summary item whose value converts to Decimal.
        Return CDec(Me.Columns(tên_cột).SummaryItem.SummaryValue)
    End Function
#End Region
#Region " Cho Phép Thêm Dòng Trong Bảng Hay Không "
    Public Sub setChoPhepThemDong(ByVal b As Boolean)
        If b = True Then
            ' Bottom shows the new-item row below the data rows, and InitNewRow fills in its
            ' defaults.
            OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Else
            OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None
        End If
    End Sub
#End Region
#Region " Mặc Định Giá Trị Cho Cột Thêm Mới "
    ''' <summary>
    ''' Maps a field name to the value that InitNewRow writes into each new row. Both constructors
    ''' create it.
    ''' </summary>
    Dim ht As Hashtable
    Public Sub setMacDinh(ByVal tên_cột As String, ByVal giá_trị As Object)
        ' Hashtable.Add throws ArgumentException when the same column name is added twice, so each
        ' column can hold only one default.
        ht.Add(tên_cột, giá_trị)
    End Sub
#End Region
#Region "Set disable enter next cols"
    Public Sub setDisable_EnterMoveNextColumn()
        OptionsNavigation.EnterMoveNextColumn = False
    End Sub
#End Region
#Region "Set enable enter next cols"
    Public Sub setEnable_EnterMoveNextColumn()
        OptionsNavigation.EnterMoveNextColumn = True
    End Sub
#End Region
#Region " Tạo Giao Diện Cho Lưới "
    Public Sub New()
        ' Runs the GridControl-less constructor and then applies the same settings again. Here the
        ' selected row's BackColor2 is White, while the other constructor uses RoyalBlue.
        Me.New(Nothing)
        IndicatorWidth = 55
        OptionsNavigation.EnterMoveNextColumn = True
        OptionsBehavior.Editable = True
        OptionsNavigation.AutoFocusNewRow = True
        OptionsView.EnableAppearanceOddRow = True

        Appearance.SelectedRow.BackColor = Color.RoyalBlue
        Appearance.SelectedRow.BackColor2 = System.Drawing.Color.White
        Appearance.OddRow.BackColor = Color.LightCyan
        Appearance.FocusedRow.BackColor = Color.RoyalBlue
        ht = New Hashtable()
    End Sub
    ''' <summary>
    ''' Creates the empty rule and default tables before any set* call adds to them. It also sets
    ''' the text fields to empty strings, so the ToUpper calls in the print code never meet Nothing.
    ''' </summary>
    Public Sub New(ByVal grid As DevExpress.XtraGrid.GridControl)
        MyBase.New(grid)
        header = ""
        footer = ""
        title = ""
        fax = ""
        email = ""
        address = ""
        htBatLoi = New Hashtable()
        ht = New Hashtable()
        OptionsNavigation.EnterMoveNextColumn = True
        OptionsBehavior.Editable = True
        OptionsNavigation.AutoFocusNewRow = True
        IndicatorWidth = 55
        OptionsView.EnableAppearanceOddRow = True

        Appearance.SelectedRow.BackColor = Color.RoyalBlue
        Appearance.SelectedRow.BackColor2 = Color.RoyalBlue
        Appearance.OddRow.BackColor = Color.LightCyan
        Appearance.FocusedRow.BackColor = Color.RoyalBlue
    End Sub
    Protected Overrides ReadOnly Property ViewName() As String
        Get
            Return "MyGridView"
        End Get
    End Property
    Private Sub InitializeComponent()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Appearance.EvenRow.BackColor = System.Drawing.Color.Red
        Me.Appearance.FocusedCell.BackColor = System.Drawing.Color.Yellow
        Me.Appearance.GroupPanel.BackColor = System.Drawing.Color.Blue
        Me.Appearance.HeaderPanel.BackColor = System.Drawing.Color.Lime
        Me.Appearance.OddRow.BackColor = System.Drawing.Color.LightGreen
        Me.Appearance.OddRow.Options.UseBackColor = True
        Me.OptionsCustomization.AllowColumnMoving = False
        Me.OptionsCustomization.AllowColumnResizing = False
        Me.OptionsCustomization.AllowRowSizing = True
        Me.OptionsView.EnableAppearanceEvenRow = True
        Me.OptionsView.EnableAppearanceOddRow = True
        Me.ViewCaption = "IGridView"
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
#End Region
#Region " Giá trị thay đổi "
    Private Sub IGridView_CellValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles Me.CellValueChanging
    End Sub
#End Region
#Region " Tự Động Đánh Số Theo Thứ Tự Với Cột Ẩn Không Được Đánh Số Thứ Tự "
    Private Sub IGridView_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles Me.CustomDrawRowIndicator
        Dim [sup] As Boolean = False
        ' Only data rows, whose handles are 0 or more, get a number. For example, handle 0 shows
        ' "1" and handle 9 shows "10". Negative handles, such as the new-item row or group rows,
        ' keep the default drawing, and IndicatorWidth 55 leaves room for the digits.
        If e.RowHandle >= 0 AndAlso e.Info.IsRowIndicator Then
            e.Info.DisplayText = (e.RowHandle + 1).ToString()
            If Not [sup] Then
                ' [sup] stays False, so every numbered row loses its indicator image and shows
                ' only the number.
                e.Info.ImageIndex = -1
            End If
        End If
    End Sub
#End Region
#Region " Tạo Giá Trị Mặc Định Trên Cột "
    Private Sub IGridView_InitNewRow(ByVal sender As Object, ByVal e As InitNewRowEventArgs) Handles Me.InitNewRow
        Dim curentNode As DictionaryEntry
        ' Runs once for each new row and writes every stored default into that row's cells.
        For Each curentNode In ht
            ' For an unknown field name, Columns(key) gives no column, so Contains fails. A
            ' warning then names the missing column instead of setting a value.
            If Me.Columns.Contains(Me.Columns(curentNode.Key.ToString)) Then
                Me.SetFocusedRowCellValue(Me.Columns(curentNode.Key.ToString), curentNode.Value)
            Else
                XtraMessageBox.Show("Cột '" & curentNode.Key.ToString & "' không tồn tại, bạn coi lại hàm 'setMacDinhCotAn' ?", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Next
    End Sub
#End Region
#Region " Cho Phép Lui Tới Các Dòng Không Lỗi Khi Bắt Được Lỗi "
    Private Sub IGridView_InvalidRowException(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles Me.InvalidRowException
        ' NoAction suppresses the view's built-in message for a row that fails validation.
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
    End Sub
#End Region
#Region " Bẫy Lỗi Khi Dữ Liệu Nhập Vào Bị Sai Kiểu "
    Private Sub IGridView_InvalidValueException(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles Me.InvalidValueException
        ' DisplayError tells the view to show the error for a rejected editor value, including the
        ' ErrorText set in ValidatingEditor.
        e.ExceptionMode = ExceptionMode.DisplayError
    End Sub
#End Region
#Region " Lưu Giao Diện Khi Nhấn Phím F12 "
    Private Sub IGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            ' With all the Store flags on, the saved XML includes column options and appearance as
            ' well as the default layout data.
            Me.OptionsLayout.Columns.StoreAllOptions = True
            Me.OptionsLayout.StoreAllOptions = True
            Me.OptionsLayout.StoreAppearance = True

            Using saveDialog As New SaveFileDialog()
                saveDialog.Filter = "xml files (*.xml)|*.xml"
                saveDialog.FilterIndex = 1
                saveDialog.RestoreDirectory = True

                ' Cancelling the dialog saves nothing.
                If saveDialog.ShowDialog() = DialogResult.OK Then
                    Me.SaveLayoutToXml(saveDialog.FileName.ToString)
                End If
            End Using

        End If
    End Sub
#End Region
#Region " Không Cho Click Vào Row "
    Private Sub IGridView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If Me.isLock Then
            ' CalcHitInfo tells whether the pointer is over a row. Marking the DXMouseEventArgs as
            ' handled stops the grid from acting on that click, so focus and selection stay where
            ' they were.
            If Me.CalcHitInfo(e.Location).InRow Then
                DirectCast(e, DevExpress.Utils.DXMouseEventArgs).Handled = True
            End If
        End If
    End Sub
#End Region
#Region "In Nhanh ?"
    Private Sub IGridView_PopupMenuShowing(ByVal sender As Object, ByVal e As PopupMenuShowingEventArgs) Handles Me.PopupMenuShowing
        ' The item is added only to the column header menu, and only when that menu was opened
        ' over an actual column.
        If e.MenuType = GridMenuType.Column Then

            Dim menu As GridViewColumnMenu = CType(e.Menu, GridViewColumnMenu)

            If Not (menu.Column Is Nothing) Then

                ' Clicking the item runs OnCanMovedItemClick, which prints the whole view through
                ' inNhanh.
                menu.Items.Add(CreateCheckItem("In báo cáo nhanh", menu.Column, Nothing))

            End If
        End If
    End Sub
#End Region
#Region "In nhanh"
    Sub inNhanh()
        ' ClearDocument drops the previous document, so the next preview is built fresh with the
        ' header and footer set below.
        PrintableComponentLink2.ClearDocument()

        PrintableComponentLink2.Landscape = True

        Dim header1 As String = header.ToUpper() + vbCrLf + address.ToUpper()
        Dim footer1 As String = "[Trang # / #]"
        Dim footer2 As String = "[Tên Người dùng]"
        Dim footer3 As String = "[Giờ in][Ngày in]"
        With TryCast(PrintableComponentLink2.PageHeaderFooter, PageHeaderFooter)
            .Header.Content.Clear()
            ' The three entries fill the left, centre and right sections. The uppercased header
            ' and address appear on two lines at the left, and the other two sections stay empty.
            .Header.Content.AddRange(New String() {header1, "", Nothing})
            .Header.LineAlignment = BrickAlignment.Center
        End With
        With TryCast(PrintableComponentLink2.PageHeaderFooter, PageHeaderFooter)
            .Footer.Content.Clear()
            ' The three bracketed texts go to the left, centre and right footer sections in that
            ' order.
            .Footer.Content.AddRange(New String() {footer1, footer2, footer3})
            .Footer.LineAlignment = BrickAlignment.Center
        End With

        ' The preview builds the document, and building it raises CreateReportHeaderArea, which
        ' draws the title.
        PrintableComponentLink2.ShowRibbonPreview(DevExpress.LookAndFeel.UserLookAndFeel.Default)

    End Sub

    Private Sub PrintableComponentLink2_CreateReportHeaderArea(ByVal sender As Object, ByVal e As CreateAreaEventArgs) Handles PrintableComponentLink2.CreateReportHeaderArea
        Dim graph As BrickGraphics = e.Graph
        ' Draws the uppercased title centred in a fixed 500×40 box at the top of the report
        ' header, in navy 16-point Tahoma.
        Dim RectangleF As New RectangleF(0, 0, 500, 40)
        Dim text1 As TextBrick = graph.DrawString(title.ToUpper(), Color.Navy, RectangleF, BorderSide.None)
        text1.Font = New Font("Tahoma", 16)
        text1.StringFormat = New BrickStringFormat(StringAlignment.Center)
    End Sub
#End Region
#Region "In nhanh              "
    ''' <summary>
    ''' Records, in the menu item's Tag, the column whose header menu produced the quick-print item.
    ''' </summary>
    Class MenuColumnInfo
        Public Column As GridColumn

        Public Sub New(ByVal column As GridColumn)
            Me.Column = column
        End Sub

    End Class
#End Region
    ' inherit this item and override it, for 
    ' your own column menu
    Public Overridable Sub OnCanMovedItemClick(ByVal sender As Object, ByVal e As EventArgs)
        inNhanh()
    End Sub

    Public Function CreateCheckItem(ByVal caption As String, ByVal column As GridColumn, ByVal image As Image) As DXMenuItem
        ' Binds the item's click to the overridable OnCanMovedItemClick, so a subclass can change
        ' what the item does.
        Dim _item As DXMenuItem = New DXMenuItem(caption, New EventHandler(AddressOf OnCanMovedItemClick))
        _item.Tag = New MenuColumnInfo(column)
        Return _item
    End Function
#Region " Custumize Grid Combo Editors "
    Private Sub IGridView_ShownEditor(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ShownEditor
        Dim vw As ColumnView = CType(sender, ColumnView)
        Try
            ' Setting IsModified makes the view post the editor's value when it closes, even if
            ' the user changed nothing. The empty Catch ignores any exception from this step, such
            ' as when no active editor is reachable.
            vw.ActiveEditor.IsModified = True
        Catch ex As Exception
        End Try

        ' On an empty (DBNull) cell, a search lookup opens its drop-down at once so the user can
        ' pick without an extra click. A cell that already holds a value opens with the list
        ' closed.
        If TypeOf Me.ActiveEditor Is SearchLookUpEdit And IsDBNull(Me.FocusedValue) = True Then
            CType(Me.ActiveEditor, SearchLookUpEdit).ShowPopup()
        End If
        If TypeOf Me.ActiveEditor Is ISearchLookupEdit And IsDBNull(Me.FocusedValue) = True Then
            CType(Me.ActiveEditor, ISearchLookupEdit).ShowPopup()
        End If
    End Sub
#End Region
#Region " Kiểm Tra Cột Bắt Lỗi Theo Giá Trị Nhập Vào "
    Private Sub IGridView_ValidatingEditor(ByVal sender As Object, ByVal e As BaseContainerValidateEditorEventArgs) Handles Me.ValidatingEditor
        Dim currColumn As DevExpress.XtraGrid.Columns.GridColumn
        Dim curentNode As DictionaryEntry
        For Each currColumn In Me.Columns
            Dim fldName As String = currColumn.FieldName
            For Each curentNode In htBatLoi
                ' A rule applies only when the focused column's field name equals the rule key and
                ' the focused row is not the auto-filter row, so text typed into the filter row is
                ' never rejected.
                If Me.FocusedColumn.FieldName = curentNode.Key And Me.FocusedRowHandle <> GridControl.AutoFilterRowHandle Then
                    ' For "not null", Nothing, DBNull and whitespace-only text are rejected. For
                    ' example, "  " trims to "" and fails.
                    If curentNode.Value.ToString.ToLower = "not null" Then
                        If IsDBNull(e.Value) Or IsNothing(e.Value) Then
                            e.ErrorText = " không được rỗng !"
                            e.Valid = False
                            ' Exit Sub stops at the first failed rule. Valid = False keeps the
                            ' editor open and passes ErrorText on to the InvalidValueException
                            ' handler.
                            Exit Sub
                        ElseIf e.Value.ToString().Trim() = "" Then
                            e.ErrorText = " không được rỗng !"
                            e.Valid = False
                            Exit Sub
                        End If
                    ElseIf curentNode.Value.ToString.ToLower = "not 0" Then
                        If IsNumeric(e.Value) = True Then
                            If CDec(e.Value) = 0 Then
                                e.ErrorText = " không được bằng 0 !"
                                e.Valid = False
                                Exit Sub
                            End If
                        Else
                            e.ErrorText = " không phải dạng số !"
                            e.Valid = False
                            Exit Sub
                        End If
                    ElseIf curentNode.Value.ToString.ToLower = "not 0 and not null" Then
                        ' The empty checks run first, so an empty cell reports the empty error
                        ' rather than the not-numeric one.
                        If IsDBNull(e.Value) Or IsNothing(e.Value) Then
                            e.ErrorText = " không được rỗng !"
                            e.Valid = False
                            Exit Sub
                        ElseIf e.Value.ToString().Trim() = "" Then
                            e.ErrorText = " không được rỗng !"
                            e.Valid = False
                            Exit Sub
                        ElseIf IsNumeric(e.Value) = True Then
                            If CDec(e.Value) = 0 Then
                                e.ErrorText = " không được bằng 0 !"
                                e.Valid = False
                                Exit Sub
                            End If
                        Else
                            e.ErrorText = " không phải dạng số !"
                            e.Valid = False
                            Exit Sub
                        End If
                    End If
                End If
            Next
        Next

    End Sub

    Public Sub setBatLoi(ByVal ht As Hashtable)
        ' Keeps the caller's Hashtable itself rather than a copy, so later changes on either side
        ' affect validation. It replaces any rules that were added earlier.
        htBatLoi = ht
    End Sub

    Public Sub setBatLoi(ByVal key As Object, ByVal value As Object)
        ' Adds one rule to the current table. Add throws if that field already has a rule.
        htBatLoi.Add(key, value)
    End Sub
#End Region
#Region "Set focus dòng đầu tiên "
    Public Sub setFocusDongDauTien()
        ' Moves to the last row and then starts a new row, which InitNewRow fills with defaults.
        ' It then focuses the first visible column and opens its editor for typing.
        Me.MoveLast()
        Me.Focus()
        Me.AddNewRow()
        Me.FocusedColumn = Me.VisibleColumns(0)
        Me.ShowEditor()
    End Sub

#End Region
#Region "Update data "
    Public Sub setUpdateData()
        ' Works on GridControl.FocusedView, which can be a different view from this one, such as a
        ' focused detail view.
        Dim currentview As DevExpress.XtraGrid.Views.Base.ColumnView = CType(GridControl.FocusedView, DevExpress.XtraGrid.Views.Base.ColumnView)

        ' CloseEditor posts and hides the active editor, and UpdateCurrentRow then validates the
        ' row and saves it to the data source.
        currentview.CloseEditor()
        currentview.UpdateCurrentRow()
        currentview.PostEditor()
    End Sub


#End Region
#Region " Filter Data In Column (Advance Filter : Include >,<, >=, <=, ..."
    Protected Overrides Function CreateAutoFilterCriterion(ByVal column As DevExpress.XtraGrid.Columns.GridColumn, ByVal condition As DevExpress.XtraGrid.Columns.AutoFilterCondition, ByVal _value As Object, ByVal strVal As String) As DevExpress.Data.Filtering.CriteriaOperator
        ' Only DateTime columns with some auto-filter text are handled here. All other columns use
        ' the base criterion.
        If column.ColumnType Is GetType(DateTime) AndAlso strVal.Length > 0 Then
            Dim type As BinaryOperatorType = 0
            Dim operator1 As String = String.Empty
            ' Two-character operators are tested first, so ">=" is not read as ">". A type of 0
            ' means no operator was found.
            If strVal.Length > 1 Then
                operator1 = strVal.Substring(0, 2)
                If operator1.Equals(">=") Then
                    type = BinaryOperatorType.GreaterOrEqual
                ElseIf operator1.Equals("<=") Then
                    type = BinaryOperatorType.LessOrEqual
                End If
            End If
            If type = 0 Then
                operator1 = strVal.Substring(0, 1)
                If operator1.Equals(">") Then
                    type = BinaryOperatorType.Greater
                ElseIf operator1.Equals("<") Then
                    type = BinaryOperatorType.Less
                End If
            End If
            If Not (type = 0) Then
                ' For ">=" followed by a date, operator1 is ">=". The remaining text is parsed
                ' with the "d" short-date pattern from the column editor's format provider, giving
                ' the criterion field >= date.
                Dim newValueString As String = strVal.Replace(operator1, String.Empty)
                Dim newValue As DateTime

                Try
                    newValue = Date.ParseExact(newValueString, "d", column.RealColumnEdit.EditFormat.Format)
                    Return New BinaryOperator(column.FieldName, newValue, type)
                Catch
                    ' Text that doesn't parse, such as ">" alone (empty once the operator is
                    ' removed), gives no criterion instead of raising an exception.
                    Return Nothing
                End Try
            End If
        End If
        ' Text without a leading comparison operator gets the standard auto-filter criterion.
        Return MyBase.CreateAutoFilterCriterion(column, condition, _value, strVal)
    End Function
#End Region
End Class
End Namespace
