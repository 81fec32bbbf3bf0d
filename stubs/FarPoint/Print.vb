' Stand-in for FarPoint Spread's printing and export: part of a working replacement built on
' DataGridView; only the members this program calls. Pages hold the visible columns (scaled to the
' page width) under the column header, with the PrintInfo header and footer; SaveTextFile writes
' delimited text, SaveExcel an .xls through NPOI.

Imports CT = FarPoint.Win.Spread.CellType
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util

Namespace FarPoint.Win.Spread

    Public Class PrintInfo
        ''' <summary>Codes: /l /c /r section, /p page, /pc page count, // a slash, /fn"name" /fz"size"
        ''' /fb /fi /fu /fk (0 or 1) font, /fsN keeps the font as N, /fN uses font N.</summary>
        Public Property Header As String = ""
        Public Property Footer As String = ""
        Public Property ShowColor As Boolean = True
        Public Property Orientation As PrintOrientation
        Public Property BestFitRows As Boolean
        Public Property ShowRowHeaders As Boolean = True
        Public Property ShowPrintDialog As Boolean
    End Class

    Partial Public Class SheetView

        ''' <summary>The text a cell shows or prints (a button cell shows its own text).</summary>
        Friend Function ShownText(ByVal row As Integer, ByVal column As Integer) As String
            Dim ct As CT.BaseCellType = CellTypeAt(row, column)
            If TypeOf ct Is CT.ButtonCellType Then Return DirectCast(ct, CT.ButtonCellType).Text
            Return TextAt(row, column)
        End Function

        ''' <summary>Writes the sheet's cell values as text: each cell wrapped in cellDelimiter, cells separated by
        ''' columnDelimiter, rows ended by rowDelimiter. The program asks for unformatted values without headers.</summary>
        Public Function SaveTextFile(ByVal fileName As String, ByVal unformatted As Boolean, ByVal includeHeaders As Model.IncludeHeaders, ByVal rowDelimiter As String, ByVal columnDelimiter As String, ByVal cellDelimiter As String) As Boolean
            ' unformatted and includeHeaders are ignored: each cell's raw value is written and no
            ' header rows are added, where Spread writes headers when asked. The function returns
            ' True whenever it returns, and a failed write throws from File.WriteAllText instead.
            Dim sb As New System.Text.StringBuilder
            For r As Integer = 0 To RowCount - 1
                For c As Integer = 0 To ColumnCount - 1
                    If c > 0 Then sb.Append(columnDelimiter)
                    sb.Append(cellDelimiter).Append(FormatValue(CellAt(r, c).Value)).Append(cellDelimiter)
                Next
                sb.Append(rowDelimiter)
            Next
            System.IO.File.WriteAllText(fileName, sb.ToString(), New System.Text.UTF8Encoding(True))
            Return True
        End Function
    End Class

    Partial Public Class FpSpread

        ''' <summary>Writes the active sheet to an .xls file (column header rows with their spans when asked).</summary>
        Public Function SaveExcel(ByVal fileName As String, ByVal includeHeaders As Model.IncludeHeaders) As Boolean
            Dim sh As SheetView = ActiveSheet
            If sh Is Nothing Then Return False
            Dim wb As New HSSFWorkbook()
            Dim ws As ISheet = wb.CreateSheet(If(sh.SheetName = "", "Sheet1", sh.SheetName))
            Dim dateStyle As ICellStyle = wb.CreateCellStyle()
            dateStyle.DataFormat = wb.CreateDataFormat().GetFormat("yyyy/mm/dd")
            Dim top As Integer = 0
            ' Only BothCustomOnly adds anything besides the data, and then only the column header
            ' rows. Row headers are never written, and ColumnHeadersCustomOnly gives no header
            ' rows here, though Spread writes them for it.
            If includeHeaders = Model.IncludeHeaders.BothCustomOnly Then
                For r As Integer = 0 To sh.ColumnHeader.RowCount - 1
                    Dim xr As IRow = ws.CreateRow(r)
                    For c As Integer = 0 To sh.ColumnCount - 1
                        Dim hc As HeaderCell = sh.ColumnHeader.Cells.Find(r, c)
                        If hc Is Nothing Then Continue For
                        xr.CreateCell(c).SetCellValue(hc.Text)
                        If hc.RowSpan > 1 OrElse hc.ColumnSpan > 1 Then
                            ws.AddMergedRegion(New CellRangeAddress(r, r + Math.Max(1, hc.RowSpan) - 1, c, c + Math.Max(1, hc.ColumnSpan) - 1))
                        End If
                    Next
                Next
                top = sh.ColumnHeader.RowCount
            End If
            For r As Integer = 0 To sh.RowCount - 1
                Dim xr As IRow = ws.CreateRow(top + r)
                For c As Integer = 0 To sh.ColumnCount - 1
                    Dim ct As CT.BaseCellType = sh.CellTypeAt(r, c)
                    Dim v As Object = sh.CellAt(r, c).Value
                    If TypeOf ct Is CT.ComboBoxCellType Then v = sh.ShownText(r, c)
                    If v Is Nothing OrElse IsDBNull(v) Then Continue For
                    Dim xc As ICell = xr.CreateCell(c)
                    If TypeOf v Is Date Then
                        xc.SetCellValue(DirectCast(v, Date))
                        xc.CellStyle = dateStyle
                    ElseIf TypeOf v Is Byte OrElse TypeOf v Is Short OrElse TypeOf v Is Integer OrElse TypeOf v Is Long OrElse TypeOf v Is Single OrElse TypeOf v Is Double OrElse TypeOf v Is Decimal Then
                        xc.SetCellValue(Convert.ToDouble(v))
                    Else
                        xc.SetCellValue(Convert.ToString(v))
                    End If
                Next
            Next
            For c As Integer = 0 To sh.ColumnCount - 1
                ws.SetColumnWidth(c, Math.Min(255 * 256, CInt(sh.Columns(c).Width * 256 / 7)))
                If Not sh.Columns(c).Visible Then ws.SetColumnHidden(c, True)
            Next
            Using fs As New System.IO.FileStream(fileName, System.IO.FileMode.Create, System.IO.FileAccess.Write)
                wb.Write(fs)
            End Using
            Return True
        End Function

        ' ---- printing ----

        Private Class PrintRun
            Public Text As String
            Public Font As Font
        End Class

        ''' <summary>A header or footer line: runs in the left, centre and right sections.</summary>
        Private Class PrintLine
            Public ReadOnly Sections() As List(Of PrintRun) = {New List(Of PrintRun), New List(Of PrintRun), New List(Of PrintRun)}
        End Class

        Private Class PageLayout
            ''' <summary>Each sheet column's left edge (a hidden column has no width), then the right edge.</summary>
            Public Lefts() As Single
            Public RowHeaderWidth As Single
            Public HeaderRowHeight As Single
            Public RowHeights As New List(Of Single)
            Public PageStarts As New List(Of Integer)
            Public Body As RectangleF
            Public HeaderTop As Single
            Public FooterTop As Single
        End Class

        Private Const PrintMargin As Single = 40
        Private Const PrintZoom As Integer = 2

        Private Shared Function ParsePrintCodes(ByVal code As String, ByVal page As Integer, ByVal pageCount As Integer, ByVal baseFont As Font) As PrintLine
            Dim line As New PrintLine
            Dim saved As New Dictionary(Of Integer, Font)
            Dim name As String = baseFont.FontFamily.Name
            Dim size As Single = baseFont.SizeInPoints
            Dim style As FontStyle = FontStyle.Regular
            Dim current As Font = baseFont
            Dim section As Integer = 0
            Dim text As New System.Text.StringBuilder
            Dim flush As Action = Sub()
                                      If text.Length > 0 Then line.Sections(section).Add(New PrintRun With {.Text = text.ToString(), .Font = current})
                                      text.Length = 0
                                  End Sub
            Dim makeFont As Action = Sub()
                                         flush()
                                         current = New Font(name, Math.Max(1, size), style, GraphicsUnit.Point)
                                     End Sub
            Dim i As Integer = 0
            While i < code.Length
                Dim ch As Char = code(i)
                If ch <> "/"c OrElse i + 1 >= code.Length Then
                    text.Append(ch)
                    i += 1
                    Continue While
                End If
                Dim k As Char = Char.ToLowerInvariant(code(i + 1))
                i += 2
                Select Case k
                    Case "/"c
                        text.Append("/"c)
                    Case "l"c, "c"c, "r"c
                        flush()
                        section = If(k = "l"c, 0, If(k = "c"c, 1, 2))
                    Case "p"c
                        If i < code.Length AndAlso Char.ToLowerInvariant(code(i)) = "c"c Then
                            text.Append(pageCount)
                            i += 1
                        Else
                            text.Append(page)
                        End If
                    Case "f"c
                        If i >= code.Length Then Exit While
                        Dim f As Char = Char.ToLowerInvariant(code(i))
                        i += 1
                        Select Case f
                            Case "n"c, "z"c
                                Dim arg As String = ""
                                If i < code.Length AndAlso code(i) = """"c Then
                                    Dim e As Integer = code.IndexOf(""""c, i + 1)
                                    If e < 0 Then e = code.Length
                                    arg = code.Substring(i + 1, e - i - 1)
                                    i = e + 1
                                End If
                                If f = "n"c Then
                                    name = arg
                                Else
                                    Dim sz As Single
                                    If Single.TryParse(arg, sz) Then size = sz
                                End If
                                makeFont()
                            Case "b"c, "i"c, "u"c, "k"c
                                Dim flag As FontStyle = If(f = "b"c, FontStyle.Bold, If(f = "i"c, FontStyle.Italic, If(f = "u"c, FontStyle.Underline, FontStyle.Strikeout)))
                                Dim onOff As Boolean = i < code.Length AndAlso code(i) = "1"c
                                If i < code.Length AndAlso Char.IsDigit(code(i)) Then i += 1
                                style = If(onOff, style Or flag, style And Not flag)
                                makeFont()
                            Case "s"c
                                If i < code.Length AndAlso Char.IsDigit(code(i)) Then
                                    saved(AscW(code(i)) - AscW("0"c)) = New Font(name, Math.Max(1, size), style, GraphicsUnit.Point)
                                    i += 1
                                End If
                            Case Else
                                If Char.IsDigit(f) AndAlso saved.ContainsKey(AscW(f) - AscW("0"c)) Then
                                    flush()
                                    current = saved(AscW(f) - AscW("0"c))
                                    name = current.FontFamily.Name
                                    size = current.SizeInPoints
                                    style = current.Style
                                End If
                        End Select
                    Case Else
                        text.Append(ch).Append(code(i - 1))
                End Select
            End While
            flush()
            Return line
        End Function

        Private Shared Function LineHeight(ByVal g As Graphics, ByVal line As PrintLine) As Single
            Dim h As Single = 0
            For Each s As List(Of PrintRun) In line.Sections
                For Each run As PrintRun In s
                    h = Math.Max(h, run.Font.GetHeight(g))
                Next
            Next
            Return h
        End Function

        Private Shared Sub DrawPrintLine(ByVal g As Graphics, ByVal line As PrintLine, ByVal left As Single, ByVal width As Single, ByVal top As Single)
            For s As Integer = 0 To 2
                Dim total As Single = 0
                For Each run As PrintRun In line.Sections(s)
                    total += g.MeasureString(run.Text, run.Font).Width
                Next
                Dim x As Single = If(s = 0, left, If(s = 1, left + (width - total) / 2, left + width - total))
                For Each run As PrintRun In line.Sections(s)
                    g.DrawString(run.Text, run.Font, Brushes.Black, x, top)
                    x += g.MeasureString(run.Text, run.Font).Width
                Next
            Next
        End Sub

        Private Function PrintLayout(ByVal g As Graphics, ByVal rect As Rectangle, ByVal sh As SheetView) As PageLayout
            Dim lay As New PageLayout
            Dim pi As PrintInfo = sh.PrintInfo
            Dim baseFont As Font = Me.Font
            Dim hh As Single = LineHeight(g, ParsePrintCodes(pi.Header, 1, 1, baseFont))
            Dim fh As Single = LineHeight(g, ParsePrintCodes(pi.Footer, 1, 1, baseFont))
            Dim inner As New RectangleF(rect.X + PrintMargin, rect.Y + PrintMargin, rect.Width - 2 * PrintMargin, rect.Height - 2 * PrintMargin)
            lay.HeaderTop = inner.Top
            lay.FooterTop = inner.Bottom - fh
            lay.Body = RectangleF.FromLTRB(inner.Left, inner.Top + hh + If(hh > 0, 8, 0), inner.Right, inner.Bottom - fh - If(fh > 0, 8, 0))

            ' sheet pixels are drawn at 1/100 inch, scaled down when they are wider than the page
            Dim unit As Single = 100.0F / 96.0F
            Dim showRowHeader As Boolean = pi.ShowRowHeaders AndAlso sh.RowHeader.Visible AndAlso sh.RowHeader.ColumnCount > 0
            Dim ncol As Integer = sh.ColumnCount
            ' The printed row header is always 40 pixels wide, whatever width the sheet gives its
            ' row header column.
            Dim total As Single = If(showRowHeader, 40, 0)
            For c As Integer = 0 To ncol - 1
                If sh.Columns(c).Visible Then total += sh.Columns(c).Width
            Next
            Dim scale As Single = unit
            If total * unit > lay.Body.Width AndAlso total > 0 Then scale = lay.Body.Width / total
            lay.RowHeaderWidth = If(showRowHeader, 40 * scale, 0)
            ReDim lay.Lefts(ncol)
            lay.Lefts(0) = lay.Body.Left + lay.RowHeaderWidth
            For c As Integer = 0 To ncol - 1
                lay.Lefts(c + 1) = lay.Lefts(c) + If(sh.Columns(c).Visible, sh.Columns(c).Width * scale, 0)
            Next
            ' Each printed column header row uses the same fixed 22-pixel height as on screen, not
            ' a per-row header height.
            lay.HeaderRowHeight = If(sh.ColumnHeader.Visible, HeaderRowHeight * unit * sh.ColumnHeader.RowCount, 0)

            Dim avail As Single = lay.Body.Height - lay.HeaderRowHeight
            Dim used As Single = 0
            lay.PageStarts.Add(0)
            For r As Integer = 0 To sh.RowCount - 1
                Dim h As Single = sh.Rows(r).Height * unit
                If pi.BestFitRows Then
                    h = 0
                    For c As Integer = 0 To ncol - 1
                        If Not sh.Columns(c).Visible Then Continue For
                        Dim f As Font = If(sh.StyleAt(r, c).Font, baseFont)
                        Dim sz As SizeF = g.MeasureString(sh.ShownText(r, c), f, CInt(Math.Max(1, lay.Lefts(c + 1) - lay.Lefts(c) - 4)))
                        h = Math.Max(h, sz.Height + 4)
                    Next
                    h = Math.Max(h, 20 * unit)
                End If
                h = Math.Min(h, Math.Max(1, avail))
                If used + h > avail AndAlso used > 0 Then
                    lay.PageStarts.Add(r)
                    used = 0
                End If
                lay.RowHeights.Add(h)
                used += h
            Next
            Return lay
        End Function

        ''' <summary>Graphics on bmp in 1/100 inch (pixels at 100 dpi, scaled by PrintZoom) where pages are measured
        ''' and drawn: Mono's printer graphics misplace text, so a page goes onto a bitmap first.</summary>
        Private Shared Function PageGraphics(ByVal bmp As Bitmap, ByVal rect As Rectangle) As Graphics
            bmp.SetResolution(100, 100)
            Dim pg As Graphics = Graphics.FromImage(bmp)
            pg.PageUnit = GraphicsUnit.Pixel
            pg.ScaleTransform(PrintZoom, PrintZoom)
            pg.TranslateTransform(-rect.X, -rect.Y)
            Return pg
        End Function

        Public Function GetOwnerPrintPageCount(ByVal g As Graphics, ByVal rect As Rectangle, ByVal sheet As Integer) As Integer
            ' g is not used. Pages are counted on a 1 by 1 bitmap at 100 dpi, so the count comes
            ' from that bitmap's measurements rather than from the graphics passed in.
            If sheet < 0 OrElse sheet >= _sheets.Count Then Return 0
            Using bmp As New Bitmap(1, 1), pg As Graphics = PageGraphics(bmp, rect)
                Return PrintLayout(pg, rect, _sheets(sheet)).PageStarts.Count
            End Using
        End Function

        ''' <summary>Draws page (1-based) of the sheet into rect.</summary>
        Public Sub OwnerPrintDraw(ByVal g As Graphics, ByVal rect As Rectangle, ByVal sheet As Integer, ByVal page As Integer)
            If sheet < 0 OrElse sheet >= _sheets.Count Then Return
            ' The page reaches g as one bitmap at PrintZoom times the rectangle's size, so the
            ' printed output is a raster image, not text and lines drawn onto g itself.
            Using bmp As New Bitmap(Math.Max(1, rect.Width * PrintZoom), Math.Max(1, rect.Height * PrintZoom)), pg As Graphics = PageGraphics(bmp, rect)
                pg.Clear(Color.White)
                DrawPage(pg, rect, _sheets(sheet), page)
                g.DrawImage(bmp, rect)
            End Using
        End Sub

        ''' <summary>A cell on paper: its background (when colours are printed), border and text (if any).</summary>
        Private Sub DrawPrintCell(ByVal g As Graphics, ByVal rect As RectangleF, ByVal textRect As RectangleF, ByVal text As String, ByVal st As StyleInfo, ByVal showColor As Boolean, ByVal pen As Pen, ByVal fmt As StringFormat)
            If showColor AndAlso Not st.BackColor.IsEmpty Then
                Using b As New SolidBrush(st.BackColor)
                    g.FillRectangle(b, rect)
                End Using
            End If
            g.DrawRectangle(pen, rect.X, rect.Y, rect.Width, rect.Height)
            If text Is Nothing Then Return
            Using b As New SolidBrush(If(showColor AndAlso Not st.ForeColor.IsEmpty, st.ForeColor, Color.Black))
                g.DrawString(text, If(st.Font, Me.Font), b, textRect, fmt)
            End Using
        End Sub

        Private Sub DrawPage(ByVal g As Graphics, ByVal rect As Rectangle, ByVal sh As SheetView, ByVal page As Integer)
            Dim lay As PageLayout = PrintLayout(g, rect, sh)
            Dim pages As Integer = lay.PageStarts.Count
            If page < 1 OrElse page > pages Then Return
            Dim pi As PrintInfo = sh.PrintInfo
            DrawPrintLine(g, ParsePrintCodes(pi.Header, page, pages, Me.Font), lay.Body.Left, lay.Body.Width, lay.HeaderTop)
            DrawPrintLine(g, ParsePrintCodes(pi.Footer, page, pages, Me.Font), lay.Body.Left, lay.Body.Width, lay.FooterTop)

            Dim firstRow As Integer = lay.PageStarts(page - 1)
            Dim lastRow As Integer = If(page < pages, lay.PageStarts(page), sh.RowCount) - 1
            Dim lefts() As Single = lay.Lefts
            Dim y As Single = lay.Body.Top
            Using fmt As New StringFormat(), pen As New Pen(Color.Gray)
                fmt.Trimming = StringTrimming.Character
                fmt.LineAlignment = StringAlignment.Center
                ' column header rows, with spans
                If lay.HeaderRowHeight > 0 Then
                    Dim hs As StyleInfo = sh.ColumnHeader.DefaultStyle
                    Dim rh As Single = lay.HeaderRowHeight / sh.ColumnHeader.RowCount
                    fmt.Alignment = StringAlignment.Center
                    For Each s As Tuple(Of HeaderCell, Rectangle) In sh.ColumnHeader.Spans(sh.ColumnCount)
                        Dim sp As Rectangle = s.Item2
                        Dim cellRect As New RectangleF(lefts(sp.Left), y + sp.Top * rh, lefts(sp.Right) - lefts(sp.Left), sp.Height * rh)
                        If cellRect.Width <= 0 Then Continue For
                        DrawPrintCell(g, cellRect, cellRect, If(s.Item1 Is Nothing, Nothing, s.Item1.Text), hs, pi.ShowColor, pen, fmt)
                    Next
                    y += lay.HeaderRowHeight
                End If
                For r As Integer = firstRow To lastRow
                    Dim h As Single = lay.RowHeights(r)
                    If lay.RowHeaderWidth > 0 Then
                        Dim rhRect As New RectangleF(lay.Body.Left, y, lay.RowHeaderWidth, h)
                        g.DrawRectangle(pen, rhRect.X, rhRect.Y, rhRect.Width, rhRect.Height)
                        fmt.Alignment = StringAlignment.Center
                        g.DrawString((r + 1).ToString(), Me.Font, Brushes.Black, rhRect, fmt)
                    End If
                    For c As Integer = 0 To sh.ColumnCount - 1
                        If Not sh.Columns(c).Visible Then Continue For
                        Dim cellRect As New RectangleF(lefts(c), y, lefts(c + 1) - lefts(c), h)
                        Dim st As StyleInfo = sh.StyleAt(r, c)
                        fmt.Alignment = If(st.HorizontalAlignment = CellHorizontalAlignment.Center, StringAlignment.Center, If(st.HorizontalAlignment = CellHorizontalAlignment.Right, StringAlignment.Far, StringAlignment.Near))
                        DrawPrintCell(g, cellRect, RectangleF.Inflate(cellRect, -2, -2), sh.ShownText(r, c), st, pi.ShowColor, pen, fmt)
                    Next
                    y += h
                Next
            End Using
        End Sub
    End Class

End Namespace
