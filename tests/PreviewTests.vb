''' <summary>日誌リスト: frm_preview opened from wf_top, its pages, zoom, print and export.</summary>
Public Class PreviewTests
    ''' <summary>Writes an entry with a long article for each of the first n days of this month.</summary>
    Private Shared Sub AddDays(ByVal n As Integer)
        ' The 200-character article on each day makes a full month span several preview pages.
        For i As Integer = 1 To n
            ' The Date argument is bound as yyyy-MM-dd HH:mm:ss text by Sql.
            Sql("INSERT INTO t_diary (diary_dt, place_cd, weather_cd, title, kiji) VALUES (@p0, 0, 0, @p1, @p2)",
                New Date(Today.Year, Today.Month, i), "作業" & i, "記事" & i & StrDup(200, "畝"))
        Next
    End Sub

    ''' <summary>Starts the program with a month of entries and opens 日誌リスト from wf_top.</summary>
    Private Shared Function OpenPreview(ByVal d As Dialogs) As farm_diary.frm_preview
        FreshDb()
        AddDays(Date.DaysInMonth(Today.Year, Today.Month))
        Dim mdi As farm_diary.f_mdi = Start()
        Click(TopOf(mdi), "b_diary_lst")
        ' The longer pump gives the preview time to lay out its pages before the page labels are
        ' read.
        Pump(500)
        ' The trial notice from Start is dropped, so each test sees only its own messages.
        d.Messages.Clear()
        Return mdi.MdiChildren.OfType(Of farm_diary.frm_preview).Single()
    End Function

    Private Shared Sub Key(ByVal pv As farm_diary.frm_preview, ByVal k As Keys)
        ' The key handler is called directly with the form as sender, not through a real key
        ' press.
        CallPrivate(pv, "frm_preview_KeyDown", pv, New KeyEventArgs(k))
        Pump(300)
    End Sub

    <Fact>
    Public Sub Preview_shows_page_one_of_several_and_moves_between_pages()
        Using d As New Dialogs
            Dim pv As farm_diary.frm_preview = OpenPreview(d)
            Dim n As Integer = CInt(pv.lbl_totalpage.Text)
            Assert.True(n > 2)
            Assert.Equal("1", pv.lbl_page.Text)
            ' The title carries empty brackets.
            Assert.Equal("日誌リスト()", pv.Text)
            Click(pv, "cb_previous")
            Key(pv, Keys.F5)
            ' On page 1, both cb_previous and F5 are refused with the first-page message, and the
            ' page stays.
            Assert.Equal({"先頭ページが表示されています。", "先頭ページが表示されています。"}, d.Messages)
            Click(pv, "cb_next")
            Pump(300)
            Assert.Equal("2", pv.lbl_page.Text)
            ' F8 jumps to the last page.
            Key(pv, Keys.F8)
            Assert.Equal(CStr(n), pv.lbl_page.Text)
            d.Messages.Clear()
            Key(pv, Keys.F7)
            Click(pv, "cb_last")
            ' On the last page, both F7 and cb_last are refused with the last-page message.
            Assert.Equal({"最終ページが表示されています。", "最終ページが表示されています。"}, d.Messages)
            Key(pv, Keys.F6)
            ' F6 steps back one page.
            Assert.Equal(CStr(n - 1), pv.lbl_page.Text)
            Click(pv, "cb_first")
            Pump(300)
            Assert.Equal("1", pv.lbl_page.Text)
            pv.MdiParent.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Zoom_takes_a_preset_and_a_custom_value()
        Using d As New Dialogs
            Dim pv As farm_diary.frm_preview = OpenPreview(d)
            Dim shown As New List(Of Boolean)
            ' onZoom arms OnDialog for the next zoomwindow; it must be called before the zoom
            ' dialog is shown modally, since the timer answers it from inside that modal loop.
            Dim onZoom = Sub(act As Action(Of farm_diary.zoomwindow)) OnDialog(Function(f) TypeOf f Is farm_diary.zoomwindow, Sub(f) act(DirectCast(f, farm_diary.zoomwindow)))
            onZoom(Sub(z)
                       ' Records which button is checked when the dialog opens: RadioButton1 the
                       ' first time, then RadioButton7, the preset chosen before.
                       shown.Add(z.RadioButton1.Checked)
                       z.RadioButton7.PerformClick()
                       z.Button11.PerformClick()
                   End Sub)
            Key(pv, Keys.F4)
            ' RadioButton7 is the 50 percent preset.
            Assert.Equal(0.5, pv.PrintPreviewControl1.Zoom)
            onZoom(Sub(z)
                       shown.Add(z.RadioButton7.Checked)
                       z.RadioButton9.PerformClick()
                       ' RadioButton9 takes the custom value, so 60 in NumericUpDown1 gives zoom
                       ' 0.6, compared to six decimals.
                       z.NumericUpDown1.Value = 60
                       z.Button11.PerformClick()
                   End Sub)
            Click(pv, "cb_zoom")
            Assert.Equal(0.6, pv.PrintPreviewControl1.Zoom, 6)
            Assert.Equal({True, True}, shown)
            pv.MdiParent.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Print_prints_the_chosen_page_range()
        Dim outDir As String = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        ' Going back one second keeps a file written in the starting second from being missed.
        Dim start As Date = Now.AddSeconds(-1)
        Dim bounds As Rectangle
        Using d As New Dialogs
            Dim pv As farm_diary.frm_preview = OpenPreview(d)
            Dim range As String = ""
            ' The print dialog's form is found through its owner field; the handler records the
            ' page bounds and the offered range, then asks for pages 2 to 3.
            OnDialog(Function(f) TypeOf Field(f, "owner") Is PrintDialog, Sub(f)
                                                                             Dim pdi As Object = Field(f, "owner")
                                                                             AddHandler DirectCast(pdi, PrintDialog).Document.PrintPage, Sub(s, e) bounds = e.PageBounds
                                                                             range = DirectCast(Field(pdi, "txtFrom"), TextBox).Text & "-" & DirectCast(Field(pdi, "txtTo"), TextBox).Text
                                                                             DirectCast(Field(pdi, "radio_pages"), RadioButton).Checked = True
                                                                             DirectCast(Field(pdi, "txtFrom"), TextBox).Text = "2"
                                                                             DirectCast(Field(pdi, "txtTo"), TextBox).Text = "3"
                                                                             DirectCast(Field(pdi, "accept_button"), Button).PerformClick()
                                                                         End Sub)
            Key(pv, Keys.F2)
            ' The dialog offered the full range, from 1 to the page count.
            Assert.Equal("1-" & pv.lbl_totalpage.Text, range)
            pv.MdiParent.Close()
        End Using
        ' cups-pdf writes the job into $HOME/PDF a few seconds later.
        Dim pdf As IO.FileInfo = Nothing
        For i As Integer = 1 To 60
            ' Polls for up to 30 seconds (60 times 500 ms) for the newest PDF written since start.
            If IO.Directory.Exists(outDir) Then pdf = New IO.DirectoryInfo(outDir).GetFiles("*.pdf").Where(Function(x) x.LastWriteTime >= start).OrderBy(Function(x) x.LastWriteTime).LastOrDefault()
            If pdf IsNot Nothing Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Assert.NotNull(pdf)
        ' The extra wait lets the writer finish the file before it is read.
        Threading.Thread.Sleep(500)
        Dim body As String = System.Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(pdf.FullName))
        ' The page tree's /Count is 2, for the two chosen pages.
        Assert.Equal("2", System.Text.RegularExpressions.Regex.Match(body, "/Count (\d+)").Groups(1).Value)
        ' Each page's paper is the rectangle the page is drawn in (1/100 inch in points).
        Dim paper As String = String.Format("/MediaBox [0 0 {0} {1}]", Math.Floor(bounds.Width * 0.72), Math.Floor(bounds.Height * 0.72))
        ' Exactly two MediaBox entries are expected, both equal to the page rectangle.
        Assert.Equal({paper, paper}, System.Text.RegularExpressions.Regex.Matches(body, "/MediaBox \[[^\]]*\]").Cast(Of System.Text.RegularExpressions.Match).Select(Function(m) m.Value))
    End Sub

    <Fact>
    Public Sub Export_writes_the_rows_to_csv_and_xls()
        Dim days As Integer = Date.DaysInMonth(Today.Year, Today.Month)
        Dim csv As String = IO.Path.Combine(IO.Path.GetTempPath(), "preview_test.csv")
        Dim xls As String = IO.Path.ChangeExtension(csv, ".xls")
        ' Earlier files are removed so the checks read only what this run writes.
        IO.File.Delete(csv)
        IO.File.Delete(xls)
        Using d As New Dialogs
            Dim pv As farm_diary.frm_preview = OpenPreview(d)
            ' The Files queue answers the save dialogs in order: the csv path for cb_export, then
            ' the xls path for F1.
            d.Files.Enqueue(csv)
            Click(pv, "cb_export")
            d.Files.Enqueue(xls)
            Key(pv, Keys.F1)
            pv.MdiParent.Close()
        End Using
        ' Splitting on CR gives days + 1 pieces: one line per day, plus whatever follows the final
        ' CR.
        Dim rows() As String = IO.File.ReadAllText(csv).Split(CChar(vbCr))
        Assert.Equal(days + 1, rows.Length)
        ' Columns 2 and 3 hold the title and the article, with the article kept whole.
        Assert.Equal({"作業1", "記事1" & StrDup(200, "畝")}, rows(0).Split(","c).Skip(2).Take(2))
        Assert.Equal("作業" & days, rows(days - 1).Split(","c)(2))
        Using fs As New IO.FileStream(xls, IO.FileMode.Open, IO.FileAccess.Read)
            Dim sh As NPOI.SS.UserModel.ISheet = New NPOI.HSSF.UserModel.HSSFWorkbook(fs).GetSheetAt(0)
            Assert.Equal("タイトル", sh.GetRow(0).GetCell(2).StringCellValue)
            ' The first data row is counted back from the last row, so any heading rows above it
            ' don't matter.
            Assert.Equal("作業1", sh.GetRow(sh.LastRowNum - days + 1).GetCell(2).StringCellValue)
            Assert.Equal("作業" & days, sh.GetRow(sh.LastRowNum).GetCell(2).StringCellValue)
        End Using
    End Sub

    <Fact>
    Public Sub Empty_list_says_there_is_nothing_to_print()
        FreshDb()
        Using d As New Dialogs
            Dim mdi As farm_diary.f_mdi = Start()
            Dim top As farm_diary.wf_top = TopOf(mdi)
            ' Today is given as both dates; the fresh database has no entries, so the list is
            ' empty.
            top.SetPar(Today, Today, "")
            Click(top, "b_diary_lst")
            Assert.Equal("印刷の対象となるデータはありません。", d.Messages.Last())
            ' No preview window is opened when there is nothing to print.
            Assert.Empty(mdi.MdiChildren.OfType(Of farm_diary.frm_preview))
            mdi.Close()
        End Using
    End Sub
End Class
