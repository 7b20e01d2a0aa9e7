Imports System.Reflection

''' <summary>Form2's detail rows (Tab1 con, Tab2 con_copy), driven through the detail toolbar "Chi tiết".</summary>
Public Class Form2DetailTests
    ''' <summary>
    ''' Starts from an emptied database holding only master A1, so each detail grid is empty unless
    ''' a test inserts rows.
    ''' </summary>
    Private Shared Sub OneMaster()
        EmptyDatabase()
        Sql("INSERT INTO dbo.cha (ma, ten) VALUES (@p0, @p1)", "A1", "Một")
    End Sub

    <Fact>
    Public Sub NewDetailRowsInBothTabsAreSavedWithTheMaster()
        OneMaster()
        Using f = OpenForm2()
            Click(f, "RibbonControl", "SỬA")
            ' t counts tabs from 0 while grid names and TypeInCell count from 1, so t = 0 drives
            ' IGridViewChiTiet01 on Tab1 and t = 1 drives IGridViewChiTiet02 on Tab2.
            For Each t In {0, 1}
                Part(f, "TabbedControlGroupChiTiet").SelectedTabPageIndex = t
                Click(f, "RibbonControl1", "TẠO MỚI CHI TIẾT")
                Dim view = Part(f, "IGridViewChiTiet0" & (t + 1))
                ' A1 has no detail rows, so one click of the new-detail button must leave exactly
                ' one row, and the text goes into the focused one.
                Assert.Equal(1, CInt(view.RowCount))
                TypeInCell(f, t + 1, view.FocusedRowHandle, "ten", "dòng " & t)
            Next
            ' The answer is set before the save click because the confirmation prompt appears
            ' during that click; both tabs' rows must then be stored under A1's ma.
            Answer("Yes")
            Click(f, "RibbonControl", "LƯU")
            Assert.Equal("A1", Sql("SELECT ma FROM dbo.con WHERE ten = @p0", "dòng 0"))
            Assert.Equal("A1", Sql("SELECT ma FROM con_copy WHERE ten = @p0", "dòng 1"))
        End Using
    End Sub

    <Fact>
    Public Sub EnterInTheLastMasterFieldStartsADetailRow()
        EmptyDatabase()
        Using f = OpenForm2()
            Click(f, "RibbonControl", "TẠO MỚI")
            Part(f, "MaITextEdit").EditValue = "B1"
            Part(f, "TenITextEdit").EditValue = "Bê"
            Part(f, "TabbedControlGroupChiTiet").SelectedTabPageIndex = 0
            ' OnKeyDown is protected on Control, so reflection invokes it to deliver Enter to the
            ' last master field as if pressed; Pump lets the resulting work run before the grid is
            ' checked.
            GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Part(f, "TenITextEdit"), {New KeyEventArgs(Keys.Enter)})
            Pump()
            Dim tab1 = Part(f, "IGridViewChiTiet01")
            Assert.Equal(1, CInt(tab1.RowCount))
            TypeInCell(f, 1, tab1.FocusedRowHandle, "ten", "con của B1")
            Answer("Yes")
            Click(f, "RibbonControl", "LƯU")
            Assert.Equal("B1", Sql("SELECT ma FROM dbo.con WHERE ten = @p0", "con của B1"))
        End Using
    End Sub

    <Fact>
    Public Sub RowTypedIntoTheNewItemRowOfANewMasterTakesItsMa()
        EmptyDatabase()
        Using f = OpenForm2()
            Click(f, "RibbonControl", "TẠO MỚI")
            ' Each field is focused before its value is set, in the order a user fills them:
            ' MaITextEdit gets N1, TenITextEdit gets Phieu moi.
            For Each field In {"MaITextEdit", "TenITextEdit"}
                Part(f, field).Focus()
                Part(f, field).EditValue = If(field = "MaITextEdit", "N1", "Phieu moi")
            Next
            Part(f, "TabbedControlGroupChiTiet").SelectedTabPageIndex = 0
            ' Row 0 of the new master's empty Tab1 grid is its new-item row; ma is never typed,
            ' yet it must read N1 once gia and ten are entered.
            TypeInCell(f, 1, 0, "gia", "12")
            TypeInCell(f, 1, 0, "ten", "dong moi")
            Assert.Equal("N1", Part(f, "IGridViewChiTiet01").GetRowCellValue(0, "ma"))
            Answer("Yes")
            Click(f, "RibbonControl", "LƯU")
            ' The stored gia of 12 shows the first typed cell survived the later edit of ten in
            ' the same row.
            Assert.Equal("N1", Sql("SELECT ma FROM dbo.con WHERE ten = @p0 AND gia = @p1", "dong moi", 12))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteDetailRowAsksAndTheRowIsGoneAfterSave()
        OneMaster()
        Sql("INSERT INTO dbo.con (ma, ten) VALUES (@p0, @p1)", "A1", "c1")
        Sql("INSERT INTO dbo.con (ma, ten) VALUES (@p0, @p1)", "A1", "c2")
        Sql("INSERT INTO con_copy (ma, ten) VALUES (@p0, @p1)", "A1", "k1")
        Using f = OpenForm2()
            Click(f, "RibbonControl", "SỬA")
            Part(f, "TabbedControlGroupChiTiet").SelectedTabPageIndex = 0
            ' Row handle 1 is c2, the second inserted row, so the delete targets it and leaves c1.
            Part(f, "IGridViewChiTiet01").FocusedRowHandle = 1
            ' Two answers for two clicks: the first delete is declined and changes nothing, the
            ' second is accepted, which is why one row remains.
            Answer("No", "Yes")
            Click(f, "RibbonControl1", "XÓA CHI TIẾT")
            Click(f, "RibbonControl1", "XÓA CHI TIẾT")
            Assert.Equal(1, CInt(Part(f, "IGridViewChiTiet01").RowCount))
            Part(f, "TabbedControlGroupChiTiet").SelectedTabPageIndex = 1
            Answer("Yes")
            Click(f, "RibbonControl1", "XÓA CHI TIẾT")
            Assert.StartsWith("Bạn có muốn xóa '", Prompts.Last())
            Answer("Yes")
            Click(f, "RibbonControl", "LƯU")
            ' The deletes reach the database only through this save: con keeps c1 alone and
            ' con_copy is empty.
            Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM dbo.con")))
            Assert.Equal("c1", Sql("SELECT ten FROM dbo.con"))
            Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM con_copy")))
        End Using
    End Sub

    <Fact>
    Public Sub CancelDetailChangesAsksAndRejectsThem()
        OneMaster()
        Sql("INSERT INTO dbo.con (ma, ten) VALUES (@p0, @p1)", "A1", "c1")
        Sql("INSERT INTO con_copy (ma, ten) VALUES (@p0, @p1)", "A1", "k1")
        Using f = OpenForm2()
            Click(f, "RibbonControl", "SỬA")
            Part(f, "TabbedControlGroupChiTiet").SelectedTabPageIndex = 0
            ' Tab1 is edited but never cancelled, so its change to giữ must survive the Tab2
            ' cancel.
            TypeInCell(f, 1, 0, "ten", "giữ")
            Part(f, "TabbedControlGroupChiTiet").SelectedTabPageIndex = 1
            Dim tab2 = Part(f, "IGridViewChiTiet02")
            TypeInCell(f, 2, 0, "ten", "đổi")
            ' Tab2 now holds an edited k1 row plus a new row, and the cancel must drop both.
            Click(f, "RibbonControl1", "TẠO MỚI CHI TIẾT")
            Answer("Yes")
            Click(f, "RibbonControl1", "HỦY THAY ĐỔI CHI TIẾT")
            ' The expected text keeps the two spaces before không, and the comparison is exact.
            Assert.Equal("Bạn có muốn hủy tất cả những thay đổi đang xảy ra ở 'Tab2'  không ?", Prompts.Last())
            Assert.Equal(1, CInt(tab2.RowCount))
            Assert.Equal("k1", tab2.GetRowCellValue(0, "ten"))
            Assert.Equal("giữ", Part(f, "IGridViewChiTiet01").GetRowCellValue(0, "ten"))
            ' With nothing left to undo, the second cancel shows a notice, answered with OK
            ' instead of Yes.
            Answer("OK")
            Click(f, "RibbonControl1", "HỦY THAY ĐỔI CHI TIẾT")
            Assert.Equal("Chưa có thay đổi dữ liệu xảy ra ở 'Tab2' !!!", Prompts.Last())
        End Using
    End Sub

    <Fact>
    Public Sub EditingGiaTakesTheExtraColumnOfItsRowInBothTabs()
        OneMaster()
        ' Both detail rows use id 3; an edited price cell ends up holding a value the form works
        ' out for that row, not the typed 2.
        Sql("INSERT INTO dbo.con (ma, ten, id) VALUES (@p0, @p1, @p2)", "A1", "c3", 3)
        Sql("INSERT INTO con_copy (ma, ten, id) VALUES (@p0, @p1, @p2)", "A1", "k3", 3)
        Using f = OpenForm2()
            Click(f, "RibbonControl", "SỬA")
            For Each t In {0, 1}
                Part(f, "TabbedControlGroupChiTiet").SelectedTabPageIndex = t
                TypeInCell(f, t + 1, 0, If(t = 0, "gia", "gia_1"), "2")
            Next
            ' Typing 2 leaves 60 in Tab1's gia and 594 in Tab2's gia_1, and the same numbers must
            ' be saved.
            Assert.Equal(60D, Part(f, "IGridViewChiTiet01").GetRowCellValue(0, "gia"))
            Assert.Equal(594D, Part(f, "IGridViewChiTiet02").GetRowCellValue(0, "gia_1"))
            Answer("Yes")
            Click(f, "RibbonControl", "LƯU")
            Assert.Equal(60D, Sql("SELECT gia FROM dbo.con WHERE id = @p0", 3))
            Assert.Equal(594D, Sql("SELECT gia_1 FROM con_copy WHERE id = @p0", 3))
        End Using
    End Sub

    ''' <summary>Types into a cell of a detail grid as a user does: focuses the grid, selects the cell, edits it and commits it as Enter does.</summary>
    Private Sub TypeInCell(f As Object, tab As Integer, row As Integer, field As String, text As String)
        ' Tab 1 or 2 picks IGridControlChiTiet01 or 02; the typing goes to the DataGridView inside
        ' it, and First throws if there is none.
        Dim dgv = CType(Part(f, "IGridControlChiTiet0" & tab), Control).Controls.OfType(Of DataGridView)().First()
        dgv.Focus()
        ' The column is found through the FieldName on its Tag, read late-bound, and First throws
        ' if no column matches; the indexer takes the column index first, then the row.
        dgv.CurrentCell = dgv(dgv.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Tag.FieldName = field).Index, row)
        ' BeginEdit(True) selects the cell's text so setting Text replaces it; EndEdit commits the
        ' value as Enter does, then Pump lets the grid's handlers run.
        dgv.BeginEdit(True)
        dgv.EditingControl.Text = text
        dgv.EndEdit()
        Pump()
    End Sub
End Class
