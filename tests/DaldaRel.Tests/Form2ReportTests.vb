Imports System.IO
Imports DevExpress.XtraBars.Ribbon

Public Class Form2ReportTests
    ''' <summary>
    ''' Three dates in ascending order. Day2 is the pivot of the date-filter test, so one master
    ''' falls before it, one on it and one after it.
    ''' </summary>
    Private Shared ReadOnly Day1 As New Date(2024, 1, 5), Day2 As New Date(2024, 3, 10), Day3 As New Date(2024, 6, 20)

    ''' <summary>
    ''' Empties the tables, then inserts masters A1 (Day1, gia 15), A2 (Day2, 7) and B3 (Day3, 9);
    ''' the assertions below depend on these exact codes, dates and prices.
    ''' </summary>
    Private Shared Sub ThreeMasters()
        EmptyDatabase()
        Sql("INSERT INTO dbo.cha (ma, ten, ngay, gia) VALUES (@p0, @p1, @p2, @p3)", "A1", "Một", Day1, 15)
        Sql("INSERT INTO dbo.cha (ma, ten, ngay, gia) VALUES (@p0, @p1, @p2, @p3)", "A2", "Hai", Day2, 7)
        Sql("INSERT INTO dbo.cha (ma, ten, ngay, gia) VALUES (@p0, @p1, @p2, @p3)", "B3", "Ba", Day3, 9)
    End Sub

    <Fact>
    Public Sub QuickPrintPreviewsTheGridRowsWithTheFooters()
        ThreeMasters()
        Using f = OpenForm2()
            Dim grid As Control = Part(f, "IGridControlDs01")
            Dim dgv = CType(grid.Controls.Find("dataGridView", True)(0), DataGridView)
            Dim header = dgv.GetColumnDisplayRectangle(1, False)
            ' The lParam packs y into the high 16 bits and x into the low 16 bits. For example, a
            ' header at top 0 and left 40 gives (5 << 16) Or 45 = 327725, a point inside the
            ' header of column 1.
            Send(dgv, &H204, 2, (header.Top + 5) << 16 Or (header.Left + 5))
            ' The menu opened by the press is read from the grid's non-public ActiveMenu field,
            ' because the test has no other reference to it.
            Dim menu = CType(grid.GetType().GetField("ActiveMenu", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(grid), ContextMenuStrip)
            menu.Items.Cast(Of ToolStripItem)().Single(Function(i) i.Text = "In báo cáo nhanh").PerformClick()
            ' Lets the preview dialog open before the link's PreviewDialog is read.
            Pump()
            Dim link = Part(f, "PrintableComponentLinkDs01")
            Using preview As Form = link.PreviewDialog
                Assert.True(preview.Visible)
                ' Each entry is one preview line, and data rows are tab-joined cells. The trailing
                ' empty string in the expected prefix makes the match end on a tab, so "7" cannot
                ' match a longer price such as "70".
                Dim lines = CType(link.PreviewLines, List(Of String))
                Assert.Contains(lines, Function(l) l.StartsWith(String.Join(vbTab, "False", "A2", "Hai", Day2.ToString("d"), "7", "")))
                ' Exactly one line per master starts with the first cell's False, so header and
                ' footer lines are not counted.
                Assert.Equal(3, lines.Where(Function(l) l.StartsWith("False")).Count())
                Assert.Contains("Trang 1 / 1", lines)
                Assert.Contains(Environment.UserName, lines)
                Assert.Contains(Date.Now.ToString("dd/MM/yyyy"), lines.Last())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ReportButtonPreviewsTheDetailRowsOfTheMaster()
        ThreeMasters()
        ' The only detail row belongs to A1, so that text can reach the preview only through the
        ' detail report.
        Sql("INSERT INTO dbo.con (ma, ten, gia) VALUES (@p0, @p1, @p2)", "A1", "con của A1", 2)
        Using f = OpenForm2()
            Click(f, "RibbonControl", "BÁO CÁO")
            Dim link = Part(f, "PrintableComponentLink7")
            Using preview As Form = link.PreviewDialog
                Assert.True(preview.Visible)
                Assert.Contains(CType(link.PreviewLines, List(Of String)), Function(l) l.Contains("con của A1"))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub FindPanelAndFilterRowNarrowTheRows()
        ThreeMasters()
        Using f = OpenForm2()
            Dim grid As Control = Part(f, "IGridControlDs01")
            Dim list = Part(f, "IGridViewDs01")
            ' "hai" matches the name "Hai" even though the case differs, leaving only A2.
            grid.Controls.Find("findText", True)(0).Text = "hai"
            Assert.Equal(1, CInt(list.RowCount))
            Assert.Equal("A2", list.GetRowCellValue(0, "ma"))
            ' The find text is cleared first so that the find panel and the filter row do not
            ' combine.
            grid.Controls.Find("findText", True)(0).Text = ""
            ' With prices 15, 7 and 9, the text "5" keeps only A1. This shows the filter matches
            ' the text inside 15 rather than testing numeric equality or greater-than.
            grid.Controls.Find("filter_gia", True)(0).Text = "5"
            Assert.Equal(1, CInt(list.RowCount))
            Assert.Equal("A1", list.GetRowCellValue(0, "ma"))
        End Using
    End Sub

    <Fact>
    Public Sub DateFilterTakesComparisonOperators()
        ThreeMasters()
        Using f = OpenForm2()
            Dim box = CType(Part(f, "IGridControlDs01"), Control).Controls.Find("filter_ngay", True)(0)
            Dim list = Part(f, "IGridViewDs01")
            ' Each case pairs an operator with the expected codes in row order. With Day1 < Day2 <
            ' Day3, ">=" keeps A2 and B3, and "<" keeps only A1.
            For Each c In {New With {.Op = ">=", .Rows = "A2 B3"}, New With {.Op = ">", .Rows = "B3"}, New With {.Op = "<=", .Rows = "A1 A2"}, New With {.Op = "<", .Rows = "A1"}}
                box.Text = c.Op & Day2.ToString("d")
                ' The visible codes are joined with spaces, so row count and order are compared in
                ' one assertion.
                Assert.Equal(c.Rows, String.Join(" ", Enumerable.Range(0, CInt(list.RowCount)).Select(Function(h) CStr(list.GetRowCellValue(h, "ma")))))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub F12SavesTheGridLayoutToTheChosenXmlFile()
        EmptyDatabase()
        ' A fresh GUID-based name means a file left over from another run cannot satisfy the
        ' content check.
        Dim file = Path.Combine(Path.GetTempPath(), "ds01-layout-" & Guid.NewGuid().ToString("N") & ".xml")
        Using f = OpenForm2()
            Dim dgv As Control = CType(Part(f, "IGridControlDs01"), Control).Controls.Find("dataGridView", True)(0)
            ' The reply is armed before the key is sent, because the save dialog is modal and Send
            ' does not return until it closes. The timer clicks Save from inside the dialog's own
            ' loop.
            Reply("Save", file)
            Send(dgv, &H100, Keys.F12, 0)
            Assert.Contains("Save As", shown)
            ' The saved layout must name the ngay field, which shows the grid's columns were
            ' written to the chosen file.
            Assert.Contains("FieldName=""ngay""", IO.File.ReadAllText(file))
        End Using
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub CustomerLookupListsTheCustomersAndPicksOne()
        EmptyDatabase()
        ' EmptyDatabase does not clear dmkhachhang, so it is emptied here to leave exactly two
        ' customers.
        Sql("DELETE FROM dbo.dmkhachhang")
        Sql("INSERT INTO dbo.dmkhachhang (ma, ten) VALUES (@p0, @p1)", "KH1", "Công ty An")
        Sql("INSERT INTO dbo.dmkhachhang (ma, ten) VALUES (@p0, @p1)", "KH2", "Công ty Bình")
        Using f = OpenForm2()
            ' The lookup is a field of the user control, so Part is applied twice.
            Dim lookup = Part(Part(f, "XtraUserControl11"), "ISearchLookupEdit1")
            lookup.ShowPopup()
            Pump()
            Assert.Equal(2, CInt(lookup.Properties.View.RowCount))
            Dim find As Control = CType(lookup.PopupForm, Form).Controls.Find("FindBox", True)(0)
            find.Text = "Bình"
            Pump()
            Assert.Equal(1, CInt(lookup.Properties.View.RowCount))
            ' Queued before Enter, because picking the row raises a message box. The module's
            ' timer clicks OK on it and records its text in Prompts, which is checked below.
            Answer("OK")
            ' Enter in the popup's find box picks the one remaining row.
            Send(find, &H100, Keys.Enter, 0)
            Assert.Equal("KH2", lookup.EditValue)
            Assert.Equal("Công ty Bình", lookup.Text)
            Assert.Contains("changed father!!!", Prompts)
        End Using
    End Sub

    ''' <summary>
    ''' Captions of the file dialogs answered by Reply in this test instance.
    ''' </summary>
    Private ReadOnly shown As New List(Of String)

    ''' <summary>Clicks the button with that text on the next modal file dialog, typing fileName into
    ''' its file name box first; its caption goes to shown.</summary>
    Private Sub Reply(button As String, fileName As String)
        ' The timer polls every 50 ms because the dialog only appears inside the modal loop that
        ' starts after Reply returns.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each d In Application.OpenForms.Cast(Of Form)().Where(Function(o) o.Modal).ToList()
                                   Dim b = d.Controls.OfType(Of Button)().FirstOrDefault(Function(x) x.Text = button)
                                   If b Is Nothing Then Continue For
                                   ' Disposed on the first match, so each call answers only one
                                   ' dialog.
                                   t.Dispose()
                                   shown.Add(d.Text)
                                   ' Takes the ComboBox of exactly that type whose text is empty,
                                   ' which serves as the file name box.
                                   d.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.Text = "").Text = fileName
                                   b.PerformClick()
                                   Return
                               Next
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Hands a key or mouse message to a control as the message loop does: PreProcessMessage
    ''' (command keys), then the control's window procedure.</summary>
    Private Shared Sub Send(c As Control, msg As Integer, wParam As Integer, lParam As Integer)
        Dim m = Message.Create(c.Handle, msg, New IntPtr(wParam), New IntPtr(lParam))
        ' Only key-down messages go through PreProcessMessage first. If it handles the key, the
        ' window procedure is skipped, as the message loop does. Mouse messages go straight to the
        ' window procedure.
        If msg <> &H100 OrElse Not c.PreProcessMessage(m) Then
            ' WndProc is protected, so it is reached by reflection. Invoking the virtual method
            ' still dispatches to the control's override.
            GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {m})
        End If
        ' Runs queued messages so the effects of the message happen before Send returns.
        Pump()
    End Sub
End Class
