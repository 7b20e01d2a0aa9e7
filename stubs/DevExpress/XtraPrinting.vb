' Stands in for DevExpress: DevExpress.XtraPrinting (component links with report header bricks, page
' header/footer texts, and a plain Windows Forms print preview of a grid's visible rows).
Imports System.Collections.Specialized
Imports System.Drawing.Printing
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel

Namespace DevExpress.XtraPrinting
    Public Enum BrickAlignment
        Near = 1
        Center = 2
        Far = 3
    End Enum

    ''' <summary>
    ''' Only None exists here; the DevExpress BorderSide also has Left, Top, Right, Bottom and All
    ''' flags, which choose the brick borders that are drawn.
    ''' </summary>
    Public Enum BorderSide
        None = 0
    End Enum

    Public Class BrickStringFormat
        Public Sub New(alignment As StringAlignment)
            Me.Alignment = alignment
        End Sub
        Public ReadOnly Property Alignment As StringAlignment
    End Class

    Public Class TextBrick
        Public Property Text As String
        Public Property ForeColor As Color
        Public Property Rect As RectangleF
        Public Property Font As Font
        Public Property StringFormat As BrickStringFormat
    End Class

    ' Records what the report header handlers draw.
    Public Class BrickGraphics
        Friend ReadOnly Bricks As New List(Of TextBrick)
        ''' <summary>
        ''' The sides argument is ignored and the brick records no borders, while DevExpress draws
        ''' the requested border sides around the text brick it returns.
        ''' </summary>
        Public Function DrawString(text As String, foreColor As Color, rect As RectangleF, sides As BorderSide) As TextBrick
            Dim b As New TextBrick With {.Text = text, .ForeColor = foreColor, .Rect = rect}
            Bricks.Add(b)
            Return b
        End Function
    End Class

    Public Class CreateAreaEventArgs
        Inherits EventArgs
        Public Sub New(graph As BrickGraphics)
            Me.Graph = graph
        End Sub
        Public ReadOnly Property Graph As BrickGraphics
    End Class

    Public Delegate Sub CreateAreaEventHandler(sender As Object, e As CreateAreaEventArgs)

    ' Content holds the left, centre and right cells.
    Public Class PageArea
        Public Sub New()
        End Sub
        Public Sub New(content As String(), font As Font, lineAlignment As BrickAlignment)
            If content IsNot Nothing Then Me.Content.AddRange(content)
            Me.Font = font
            Me.LineAlignment = lineAlignment
        End Sub
        Public ReadOnly Property Content As New StringCollection
        Public Property Font As Font
        Public Property LineAlignment As BrickAlignment
    End Class

    Public Class PageHeaderArea
        Inherits PageArea
        Public Sub New()
        End Sub
        Public Sub New(content As String(), font As Font, lineAlignment As BrickAlignment)
            MyBase.New(content, font, lineAlignment)
        End Sub
    End Class

    Public Class PageFooterArea
        Inherits PageArea
    End Class

    Public Class PageHeaderFooter
        Public Sub New(header As PageHeaderArea, footer As PageFooterArea)
            Me.Header = If(header, New PageHeaderArea)
            Me.Footer = If(footer, New PageFooterArea)
        End Sub
        Public ReadOnly Property Header As PageHeaderArea
        Public ReadOnly Property Footer As PageFooterArea
    End Class

    Public Class PrintingSystemBase
        Inherits Component
        Implements ISupportInitialize
        Public ReadOnly Property Links As New ArrayList
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class PrintingSystem
        Inherits PrintingSystemBase
        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
    End Class

    Public Class PrintableComponentLink
        Inherits Component

        Private Const RowHeight As Integer = 18
        Private Const Margin As Integer = 50
        Private bricks As List(Of TextBrick)
        Private headerCells As String()
        Private footerCells As String()
        Private columns As List(Of String)
        Private rows As List(Of String())

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property Component As IComponent
        Public Property PrintingSystem As PrintingSystem
        Public Property PrintingSystemBase As PrintingSystemBase
        Public Property PaperKind As PaperKind = PaperKind.A4
        Public ReadOnly Property ImageCollection As New ImageCollection
        Public Property PageHeaderFooter As Object
        Public Property Landscape As Boolean
        Public Event CreateReportHeaderArea As CreateAreaEventHandler

        ' What the last preview shows, one non-empty text per line: report header bricks, page header lines,
        ' the column captions and each row (cells joined by Tab), then the page footer of page 1.
        Public ReadOnly Property PreviewLines As New List(Of String)
        ' The preview window last opened by ShowRibbonPreview.
        Public ReadOnly Property PreviewDialog As Form

        Public Sub ClearDocument()
            bricks = Nothing
            PreviewLines.Clear()
        End Sub

        ' Shows the pages in a plain window (Mono's PrintPreviewDialog needs an installed printer); its
        ' "In" button prints them through a PrintDocument.
        Public Sub ShowRibbonPreview(lookAndFeel As UserLookAndFeel)
            ' The lookAndFeel argument is never used, so the window gets no skin; DevExpress shows
            ' a ribbon preview form styled by that look and feel.
            BuildDocument()
            Dim pageWidth = Content().Width + 2 * Margin
            Dim form As New Form With {.Text = "Xem trước khi in", .Width = Math.Min(Screen.PrimaryScreen.WorkingArea.Width, pageWidth + 60), .Height = 750, .StartPosition = FormStartPosition.CenterScreen}
            Dim pages As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .FlowDirection = FlowDirection.TopDown, .WrapContents = False, .BackColor = Color.Gray}
            For p = 1 To PageCount()
                pages.Controls.Add(New PictureBox With {.Image = PageImage(p), .SizeMode = PictureBoxSizeMode.AutoSize, .Margin = New Padding(10)})
            Next
            Dim bar As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden}
            bar.Items.Add("In", Nothing, Sub() PrintPages())
            bar.Items.Add("Đóng", Nothing, Sub() form.Close())
            form.Controls.Add(pages)
            form.Controls.Add(bar)
            AddHandler form.FormClosed, Sub()
                                            For Each pb As PictureBox In pages.Controls
                                                pb.Image.Dispose()
                                            Next
                                        End Sub
            _PreviewDialog = form
            form.Show()
        End Sub

        Private Function PageImage(page As Integer) As Bitmap
            Dim area = Content()
            Dim bmp As New Bitmap(area.Width + 2 * Margin, area.Height + 2 * Margin)
            bmp.SetResolution(100, 100)
            Using g = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                RenderPage(g, page)
            End Using
            Return bmp
        End Function

        Private Sub PrintPages()
            Dim pd As New PrintDocument
            ' Only Landscape reaches the PrintDocument and the link's PaperKind is not applied,
            ' while DevExpress prints on the paper kind set on the link.
            pd.DefaultPageSettings.Landscape = Landscape
            Dim page = 0
            AddHandler pd.PrintPage, Sub(sender As Object, e As PrintPageEventArgs)
                                         page += 1
                                         RenderPage(e.Graphics, page)
                                         e.HasMorePages = page < PageCount()
                                     End Sub
            Try
                pd.Print()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Sub

        Private Sub BuildDocument()
            Dim graph As New BrickGraphics
            RaiseEvent CreateReportHeaderArea(Me, New CreateAreaEventArgs(graph))
            bricks = graph.Bricks
            Dim phf = TryCast(PageHeaderFooter, PageHeaderFooter)
            headerCells = If(phf Is Nothing, New String() {}, Cells(phf.Header))
            footerCells = If(phf Is Nothing, New String() {}, Cells(phf.Footer))
            columns = New List(Of String)
            rows = New List(Of String())
            ReadGrid()

            PreviewLines.Clear()
            For Each b In bricks
                If b.Text <> "" Then PreviewLines.Add(b.Text)
            Next
            For Each c In headerCells
                PreviewLines.AddRange(c.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries))
            Next
            If columns.Count > 0 Then PreviewLines.Add(String.Join(vbTab, columns))
            For Each r In rows
                PreviewLines.Add(String.Join(vbTab, r))
            Next
            For Each c In footerCells
                If c <> "" Then PreviewLines.Add(Fill(c, 1, PageCount()))
            Next
        End Sub

        Private Shared Function Cells(area As PageArea) As String()
            Return (From s As String In area.Content Select If(s, "")).ToArray()
        End Function

        ' The component's visible rows when it is a grid (late bound: MainView is a grid view).
        Private Sub ReadGrid()
            Dim grid = TryCast(Component, DevExpress.XtraGrid.GridControl)
            If grid Is Nothing OrElse grid.MainView Is Nothing Then Return
            Dim view As Object = grid.MainView
            Dim cols As New List(Of Object)
            For Each c As Object In view.VisibleColumns
                cols.Add(c)
                columns.Add(If(String.IsNullOrEmpty(c.Caption), CStr(c.FieldName), CStr(c.Caption)))
            Next
            For i As Integer = 0 To CInt(view.RowCount) - 1
                Dim row As New List(Of String)
                For Each c In cols
                    row.Add(CStr(view.GetRowCellDisplayText(i, c)))
                Next
                rows.Add(row.ToArray())
            Next
        End Sub

        Private Shared Function HasText(cells As String()) As Boolean
            Return cells.Any(Function(c) c <> "")
        End Function

        Private Shared Function Fill(s As String, page As Integer, pages As Integer) As String
            Return s.Replace("[Trang # / #]", "Trang " & page & " / " & pages) _
                .Replace("[Tên Người dùng]", Environment.UserName) _
                .Replace("[Giờ in]", Date.Now.ToString("HH:mm") & " ") _
                .Replace("[Ngày in]", Date.Now.ToString("dd/MM/yyyy")).Trim()
        End Function

        ' Page geometry in hundredths of an inch.
        Private Function Content() As Rectangle
            ' In this stub the page is always A4 size, 8.27 by 11.69 inches and swapped for
            ' Landscape, whatever PaperKind holds, while DevExpress lays out pages on the paper
            ' kind that is set. With the margin of 50, a portrait content area is 727 by 1069.
            Dim w = If(Landscape, 1169, 827), h = If(Landscape, 827, 1169)
            Return New Rectangle(Margin, Margin, w - 2 * Margin, h - 2 * Margin)
        End Function

        Private Function HeaderHeight() As Integer
            Dim lines = 0
            For Each c In headerCells.Where(Function(x) x <> "")
                lines = Math.Max(lines, c.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None).Length)
            Next
            Return If(lines = 0, 0, lines * 16 + 6)
        End Function

        Private Function ReportHeaderHeight() As Integer
            Return If(bricks.Count = 0, 0, CInt(bricks.Max(Function(b) b.Rect.Bottom)) + 6)
        End Function

        Private Function RowsOnPage(page As Integer) As Integer
            Dim room = Content().Height - HeaderHeight() - RowHeight - If(HasText(footerCells), 24, 0)
            If page = 1 Then room -= ReportHeaderHeight()
            Return Math.Max(1, room \ RowHeight)
        End Function

        Private Function PageCount() As Integer
            Dim n = 1, left = rows.Count - RowsOnPage(1)
            While left > 0
                n += 1
                left -= RowsOnPage(n)
            End While
            Return n
        End Function

        ' Draws page number `page` (from 1) in hundredths of an inch.
        Private Sub RenderPage(g As Graphics, page As Integer)
            Dim area = Content()
            Dim font As New Font("Microsoft Sans Serif", 8.25!)
            Dim y = area.Top
            Dim hf = TryCast(PageHeaderFooter, PageHeaderFooter)
            If HasText(headerCells) Then
                ' Header cells are drawn as stored, without the placeholder filling that Fill
                ' gives footer cells; DevExpress fills page-info placeholders in headers as well
                ' as in footers.
                DrawCells(g, headerCells, If(hf.Header.Font, font), New Rectangle(area.Left, y, area.Width, HeaderHeight()))
                y += HeaderHeight()
            End If
            If page = 1 Then
                For Each b In bricks
                    Dim r As New RectangleF(area.Left + b.Rect.X, y + b.Rect.Y, b.Rect.Width, b.Rect.Height)
                    Using sf As New StringFormat With {.LineAlignment = StringAlignment.Center}
                        If b.StringFormat IsNot Nothing Then sf.Alignment = b.StringFormat.Alignment
                        Using br As New SolidBrush(b.ForeColor)
                            g.DrawString(b.Text, If(b.Font, font), br, r, sf)
                        End Using
                    End Using
                Next
                y += ReportHeaderHeight()
            End If
            ' Every column gets the same width, the content width divided by the column count (727
            ' \ 4 = 181 for four portrait columns), while DevExpress prints grid columns at their
            ' widths in the view.
            Dim colW = If(columns.Count = 0, area.Width, area.Width \ columns.Count)
            Using bold As New Font(font, FontStyle.Bold), sf As New StringFormat With {.Trimming = StringTrimming.EllipsisCharacter, .FormatFlags = StringFormatFlags.NoWrap, .LineAlignment = StringAlignment.Center}
                For i = 0 To columns.Count - 1
                    Dim r As New Rectangle(area.Left + i * colW, y, colW, RowHeight)
                    g.FillRectangle(Brushes.Gainsboro, r)
                    g.DrawRectangle(Pens.Gray, r)
                    g.DrawString(columns(i), bold, Brushes.Black, r, sf)
                Next
                y += RowHeight
                Dim first = 0
                For p = 1 To page - 1
                    first += RowsOnPage(p)
                Next
                Dim last = Math.Min(rows.Count, first + RowsOnPage(page)) - 1
                For ri = first To last
                    For i = 0 To columns.Count - 1
                        Dim r As New Rectangle(area.Left + i * colW, y, colW, RowHeight)
                        g.DrawRectangle(Pens.LightGray, r)
                        g.DrawString(rows(ri)(i), font, Brushes.Black, r, sf)
                    Next
                    y += RowHeight
                Next
            End Using
            If HasText(footerCells) Then
                Dim pages = PageCount()
                Dim texts = footerCells.Select(Function(c) Fill(c, page, pages)).ToArray()
                DrawCells(g, texts, If(hf.Footer.Font, font), New Rectangle(area.Left, area.Bottom - 20, area.Width, 20))
            End If
            font.Dispose()
        End Sub

        ' Draws up to three cells: left, centre, right.
        Private Shared Sub DrawCells(g As Graphics, texts As String(), font As Font, r As Rectangle)
            Dim aligns = {StringAlignment.Near, StringAlignment.Center, StringAlignment.Far}
            For i = 0 To Math.Min(2, texts.Length - 1)
                Using sf As New StringFormat With {.Alignment = aligns(i), .LineAlignment = StringAlignment.Center}
                    g.DrawString(texts(i), font, Brushes.Black, r, sf)
                End Using
            Next
        End Sub
    End Class
End Namespace
