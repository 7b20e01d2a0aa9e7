Imports DevExpress.XtraBars.Ribbon

Public Class Form2Tests
    <Fact>
    Public Sub Form2OpensWithItsListFieldsAndRibbon()
        EmptyDatabase()
        Using f = OpenForm2()
            Assert.True(f.Visible)
            ' The form's caption is "FormDoi", not its class name.
            Assert.Equal("FormDoi", f.Text)
            Dim ribbon = f.Controls.OfType(Of RibbonControl)().First()
            ' Only visible toolbar items are gathered, so each caption below must be shown, not
            ' merely present.
            Dim shown = ribbon.ToolStrip.Items.Cast(Of ToolStripItem)().Where(Function(i) i.Visible).Select(Function(i) i.Text).ToList()
            For Each caption In {"TẠO MỚI", "LƯU", "SỬA", "XÓA", "LÀM TƯƠI", "BÁO CÁO", "HỦY THAY ĐỔI", "THOÁT"}
                Assert.Contains(caption, shown)
            Next
            Assert.True(Part(f, "IGridControlDs01").Visible)
            Assert.True(Part(f, "MaITextEdit").Visible)
            Assert.True(Part(f, "IGridControlChiTiet02").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Form2ShowsMasterRowsAndTheDetailRowsOfTheSelectedOne()
        EmptyDatabase()
        Sql("INSERT INTO dbo.cha (ma, ten, gia) VALUES (@p0, @p1, @p2)", "A1", "Một", 5)
        Sql("INSERT INTO dbo.cha (ma, ten, gia) VALUES (@p0, @p1, @p2)", "A2", "Hai", 7)
        Sql("INSERT INTO dbo.con (ma, ten, gia) VALUES (@p0, @p1, @p2)", "A2", "con của A2", 2)
        ' con_copy is the second detail table and names its price column gia_1. It holds a row for
        ' each master, so the second tab showing only A2's copy proves it follows the focused
        ' master.
        Sql("INSERT INTO con_copy (ma, ten, gia_1) VALUES (@p0, @p1, @p2)", "A2", "bản sao A2", 3)
        Sql("INSERT INTO con_copy (ma, ten, gia_1) VALUES (@p0, @p1, @p2)", "A1", "bản sao A1", 4)
        Using f = OpenForm2()
            Dim list = Part(f, "IGridViewDs01")
            Assert.Equal(2, CInt(list.RowCount))
            Assert.Equal("A2", list.GetRowCellValue(1, "ma"))
            ' A2 is at row handle 1, so focusing it changes the selected master.
            list.FocusedRowHandle = 1
            ' Lets the focus-change handlers fill the edit fields and both detail grids before
            ' they are read.
            Pump()
            Assert.Equal("A2", Part(f, "MaITextEdit").EditValue)
            Assert.Equal("Hai", Part(f, "TenITextEdit").Text)
            Dim tab1 = Part(f, "IGridViewChiTiet01")
            Assert.Equal(1, CInt(tab1.RowCount))
            Assert.Equal("con của A2", tab1.GetRowCellValue(0, "ten"))
            Dim tab2 = Part(f, "IGridViewChiTiet02")
            Assert.Equal(1, CInt(tab2.RowCount))
            Assert.Equal("bản sao A2", tab2.GetRowCellValue(0, "ten"))
        End Using
    End Sub
End Class
