Imports DevExpress.XtraBars.Ribbon

''' <summary>The master record jobs of Form2's main ribbon, clicked as a user clicks them.</summary>
Public Class Form2MasterTests
    ''' <summary>
    ''' Sets the text of the editor's inner MaskBox instead of EditValue, so the change arrives as
    ''' typing would, and Pump lets the form react before the next step.
    ''' </summary>
    Private Sub Type(f As Form, field As String, text As String)
        Part(f, field).MaskBox.Text = text
        Pump()
    End Sub

    ''' <summary>
    ''' A1 owns one detail row in each tab and A2 none, which the navigation test relies on when it
    ''' checks the detail grids.
    ''' </summary>
    Private Sub TwoMasters()
        EmptyDatabase()
        Sql("INSERT INTO dbo.cha (ma, ten) VALUES (@p0, @p1)", "A1", "Một")
        Sql("INSERT INTO dbo.cha (ma, ten) VALUES (@p0, @p1)", "A2", "Hai")
        Sql("INSERT INTO dbo.con (ma, ten, gia) VALUES (@p0, @p1, @p2)", "A1", "con A1", 2)
        Sql("INSERT INTO con_copy (ma, ten, gia_1) VALUES (@p0, @p1, @p2)", "A1", "bản sao A1", 3)
    End Sub

    <Fact>
    Public Sub NavigationButtonsAndShortcutsMoveThroughTheMasters()
        TwoMasters()
        Using f = OpenForm2()
            Click(f, "RibbonControl", "CUỐI")
            Assert.Equal("A2", Part(f, "MaITextEdit").EditValue)
            ' The list grid follows the form: moving to the last of two masters focuses row handle
            ' 1, and A2 shows no Tab1 rows.
            Assert.Equal(1, CInt(Part(f, "IGridViewDs01").FocusedRowHandle))
            Assert.Equal(0, CInt(Part(f, "IGridViewChiTiet01").RowCount))
            Click(f, "RibbonControl", "TRƯỚC")
            Assert.Equal("Một", Part(f, "TenITextEdit").EditValue)
            ' Back on A1, Tab2 shows A1's con_copy row.
            Assert.Equal("bản sao A1", Part(f, "IGridViewChiTiet02").GetRowCellValue(0, "ten"))
            Click(f, "RibbonControl", "SAU")
            Assert.Equal("A2", Part(f, "MaITextEdit").EditValue)
            Click(f, "RibbonControl", "ĐẦU")
            Assert.Equal("A1", Part(f, "MaITextEdit").EditValue)
            ' The ribbon must report Ctrl+Down as handled; Ctrl+Down moves to the next master and
            ' Ctrl+Up back to the previous one.
            Assert.True(RibbonControl.ProcessShortcut(f, Keys.Control Or Keys.Down))
            Pump()
            Assert.Equal("A2", Part(f, "MaITextEdit").EditValue)
            Assert.True(RibbonControl.ProcessShortcut(f, Keys.Control Or Keys.Up))
            Pump()
            Assert.Equal("A1", Part(f, "MaITextEdit").EditValue)
        End Using
    End Sub

    <Fact>
    Public Sub ViewModeLocksTheFieldsAndEditModeSwitchesTheButtons()
        TwoMasters()
        Using f = OpenForm2()
            Dim ribbon = f.Controls.OfType(Of RibbonControl)().First()
            ' Looks up a ribbon button by caption on the ribbon's ToolStrip; First throws if a
            ' caption is missing, so a renamed button fails here.
            Dim enabled = Function(caption As String) ribbon.ToolStrip.Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = caption).Enabled
            ' In view mode the fields are read-only, SỬA is the only checked button that is
            ' enabled, and the detail grid cannot be edited; SỬA flips all of these, and HỦY THAY
            ' ĐỔI returns to view mode.
            Assert.True(Part(f, "MaITextEdit").MaskBox.ReadOnly)
            Assert.True(Part(f, "TenITextEdit").MaskBox.ReadOnly)
            Assert.False(enabled("LƯU"))
            Assert.False(enabled("XÓA"))
            Assert.True(enabled("SỬA"))
            Assert.False(CBool(Part(f, "IGridViewChiTiet01").OptionsBehavior.Editable))
            Click(f, "RibbonControl", "SỬA")
            Assert.False(Part(f, "MaITextEdit").MaskBox.ReadOnly)
            Assert.True(enabled("LƯU"))
            Assert.True(enabled("HỦY THAY ĐỔI"))
            Assert.False(enabled("TẠO MỚI"))
            Assert.False(enabled("SAU"))
            Assert.True(CBool(Part(f, "IGridViewChiTiet01").OptionsBehavior.Editable))
            Click(f, "RibbonControl", "HỦY THAY ĐỔI")
            Assert.True(Part(f, "TenITextEdit").MaskBox.ReadOnly)
            Assert.True(enabled("SỬA"))
        End Using
    End Sub

    <Fact>
    Public Sub NewThenSaveInsertsTheMasterWithItsNewId()
        TwoMasters()
        Using f = OpenForm2()
            Click(f, "RibbonControl", "TẠO MỚI")
            ' TẠO MỚI adds the new master to the list grid at once, so two masters become three
            ' rows before anything is saved.
            Assert.Equal(3, CInt(Part(f, "IGridViewDs01").RowCount))
            Type(f, "MaITextEdit", "B1")
            Type(f, "TenITextEdit", "Ba")
            Answer("Yes")
            Click(f, "RibbonControl", "LƯU")
            Assert.Contains("Bạn có muốn 'Lưu' không ?", Prompts.Last())
            Dim id = CInt(Sql("SELECT id FROM dbo.cha WHERE ma = @p0 AND ten = @p1", "B1", "Ba"))
            ' The id is read from the database after the insert and must match row 2, the new row,
            ' which shows the grid took the stored id back.
            Assert.Equal(id, CInt(Part(f, "IGridViewDs01").GetRowCellValue(2, "id")))
            Assert.True(Part(f, "MaITextEdit").MaskBox.ReadOnly)
        End Using
    End Sub

    <Fact>
    Public Sub EditThenSaveUpdatesTheDatabase()
        TwoMasters()
        Using f = OpenForm2()
            Click(f, "RibbonControl", "SỬA")
            Type(f, "TenITextEdit", "Một sửa")
            Answer("Yes")
            Click(f, "RibbonControl", "LƯU")
            Assert.Equal("Một sửa", Sql("SELECT ten FROM dbo.cha WHERE ma = @p0", "A1"))
        End Using
    End Sub

    <Fact>
    Public Sub CancelPutsTheValuesBack()
        TwoMasters()
        Using f = OpenForm2()
            Click(f, "RibbonControl", "SỬA")
            Type(f, "TenITextEdit", "Một sửa")
            Click(f, "RibbonControl", "HỦY THAY ĐỔI")
            Assert.Equal("Một", Part(f, "TenITextEdit").EditValue)
            ' The cancelled text must reach neither the list grid nor the database.
            Assert.Equal("Một", Part(f, "IGridViewDs01").GetRowCellValue(0, "ten"))
            Assert.Equal("Một", Sql("SELECT ten FROM dbo.cha WHERE ma = @p0", "A1"))
        End Using
    End Sub

    <Fact>
    Public Sub RefreshReloadsFromTheDatabase()
        TwoMasters()
        Using f = OpenForm2()
            ' The database is changed behind the open form, so only a reload can show Một mới and
            ' A1's second Tab1 row.
            Sql("UPDATE dbo.cha SET ten = @p0 WHERE ma = @p1", "Một mới", "A1")
            Sql("INSERT INTO dbo.con (ma, ten, gia) VALUES (@p0, @p1, @p2)", "A1", "con mới", 4)
            Click(f, "RibbonControl", "LÀM TƯƠI")
            Assert.Equal("Một mới", Part(f, "TenITextEdit").EditValue)
            Assert.Equal(2, CInt(Part(f, "IGridViewChiTiet01").RowCount))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheMasterAndItsDetailsFromTheDatabase()
        TwoMasters()
        Using f = OpenForm2()
            Click(f, "RibbonControl", "SỬA")
            Answer("Yes")
            Click(f, "RibbonControl", "XÓA")
            Assert.Contains("Bạn có muốn 'Xóa' không ?", Prompts.Last())
            Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM dbo.cha WHERE ma = @p0", "A1")))
            ' con held rows of A1 only, so a zero count proves the master's details went with it;
            ' the form then falls back to A2 in view mode.
            Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM dbo.con")))
            Assert.Equal(1, CInt(Part(f, "IGridViewDs01").RowCount))
            Assert.Equal("A2", Part(f, "MaITextEdit").EditValue)
            Assert.True(Part(f, "MaITextEdit").MaskBox.ReadOnly)
        End Using
    End Sub

    <Fact>
    Public Sub ExitAsksToSaveAndSavesWhenTold()
        TwoMasters()
        ' No Using block, because THOÁT closes and disposes the form itself.
        Dim f = OpenForm2()
        Click(f, "RibbonControl", "SỬA")
        Type(f, "TenITextEdit", "Một thoát")
        Answer("Yes")
        Click(f, "RibbonControl", "THOÁT")
        Assert.True(f.IsDisposed)
        Assert.Equal("Một thoát", Sql("SELECT ten FROM dbo.cha WHERE ma = @p0", "A1"))
    End Sub

    <Fact>
    Public Sub ClosingTheWindowAsksToLeaveThenToSave()
        TwoMasters()
        Dim f = OpenForm2()
        Click(f, "RibbonControl", "SỬA")
        Type(f, "TenITextEdit", "Một đóng")
        ' The first close is declined at the leave prompt, so the form stays open; on the second
        ' close the first Yes leaves and the second saves the edit.
        Answer("No")
        f.Close()
        Pump()
        Assert.Contains("Bạn có muốn 'Thoát' khỏi màn hình 'FormDoi' không ?", Prompts.Last())
        Assert.True(f.Visible)
        Answer("Yes", "Yes")
        f.Close()
        Pump()
        Assert.True(f.IsDisposed)
        Assert.Equal("Một đóng", Sql("SELECT ten FROM dbo.cha WHERE ma = @p0", "A1"))
    End Sub
End Class
