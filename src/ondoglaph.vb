' The form lists places as buttons, then charts and tabulates each day's readings for the chosen
' place over a chosen span of months. It also hosts a web browser and a feed-driven catalog
' viewer. Load fills the place sheet, builds the year combos, sets both ends of the span to the
' current month and opens a URL entry. Clicking a place or closing a combo runs QueryData, which
' gives one DataSet to both the grid and CreateGlaph. ary_obj keeps the place buttons for
' highlighting, and the form-level ds keeps the feed tables that rsscreate fills and
' TreeView1_AfterSelect reads.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Public Class ondoglaph
    Inherits System.Windows.Forms.Form

    Dim cmb_cd As New ArrayList
    Dim cmb_name As New Hashtable
    Dim db As New c_dbinfo
    ''' <summary>
    ''' Holds one button cell type per place row, in row order. SetHojo fills it, and SetHojoColor
    ''' indexes it by the clicked row, so it must match the rows of FpSpread1_Sheet1.
    ''' </summary>
    Dim ary_obj() As Object

    Dim glaph_list As New FarPoint.Win.Spread.SheetView


    ''' <summary>
    ''' Holds the code of the last clicked place, read from the hidden second column. It stays 0
    ''' until a place is clicked, so a combo change before any click queries place 0.
    ''' </summary>
    Dim place_cd As Integer

    Dim c_year1 As New diary_year
    Dim cmb_year1 As New ArrayList
    Dim c_year2 As New diary_year
    Dim cmb_year2 As New ArrayList
    ''' <summary>
    ''' Holds the feed's tables; rsscreate refills it and TreeView1_AfterSelect reads it. Other
    ''' methods declare a local ds that hides this field.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Read only during Load, so it must be set before the form is shown.
    ''' </summary>
    Public seica_login As Boolean = False

    Private Sub ondoglaph_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        db.f_dbinfo()
        Dim sql As String
        sql = "select " & _
            "place_name, place_cd " & _
            "from m_place " & _
            "where place_cd <> 0 " & _
            "order by place_cd"
        Dim ds As System.Data.DataSet = db.GetDataSet(sql, "m_place")
        FpSpread1_Sheet1.DataSource = ds
        ' Column 1 holds place_cd; it is hidden from view but FpSpread1_CellClick still reads it.
        FpSpread1_Sheet1.Columns(1).Visible = False
        ' SetHojo sizes itself from RowCount, so it must run after the DataSource is bound.
        Call SetHojo()
        Call CreateYearDddw()
        ' Cells 1, 3, 5 and 7 hold start year, start month, end year and end month; QueryData
        ' reads exactly these four cells.
        FpSpread3_Sheet1.Cells(0, 1).Text = Today.Year().ToString
        FpSpread3_Sheet1.Cells(0, 3).Text = Today.Month().ToString
        FpSpread3_Sheet1.Cells(0, 5).Text = Today.Year().ToString
        FpSpread3_Sheet1.Cells(0, 7).Text = Today.Month().ToString

        Call InitGlaph()
        ' The list has to be bound before SelectedIndex is set, and indexes 1 and 2 depend on the
        ' row order of the union in UrlSelect.
        Call UrlSelect()
        ' With seica_login set, the login entry is opened at load instead of the second list entry.
        If seica_login Then
            cmb_url.SelectedIndex = 2
        Else
            cmb_url.SelectedIndex = 1
        End If
        Call ViewBrowser()

    End Sub
    Private Sub rsscreate()
        Try
            ' The tree and the DataSet are cleared first, so a reload does not mix nodes or tables
            ' from the previous read.
            Call TreeView1.Nodes.Clear()
            ds.Reset()
            Dim settings As New System.Xml.XmlReaderSettings
            ' A DTD in the feed is skipped instead of making the reader throw.
            settings.DtdProcessing = System.Xml.DtdProcessing.Ignore
            Using reader As System.Xml.XmlReader = System.Xml.XmlReader.Create("http://seica.info/rss/catalog.rss", settings)
                ' ReadXml infers tables from the element nesting and adds generated item_Id key
                ' columns; the item and Catalog rows are matched on these later.
                ds.ReadXml(reader)
            End Using
            ' The root node has an empty key, which makes TreeView1_AfterSelect return at once
            ' when it is selected.
            Dim parent As New TreeNodeEx("更新情報", "")
            For Each r As DataRow In ds.Tables("item").Rows
                parent.Nodes.Add(New TreeNodeEx(CStr(r.Item("title")), CStr(r.Item("item_Id"))))
            Next
            Me.TreeView1.Nodes.Add(parent)
            Me.TreeView1.ExpandAll()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub SetHojo()
        Dim ix As Long = 0
        ' With zero places this is ReDim(-1), an empty array, and the loop does not run.
        ReDim ary_obj(FpSpread1_Sheet1.RowCount - 1)
        While ix < FpSpread1_Sheet1.RowCount()
            Dim button As New FarPoint.Win.Spread.CellType.ButtonCellType()
            With button
                ' The button text is the place name from column 0, so the name shows on the button
                ' itself.
                .Text = FpSpread1_Sheet1.Cells(ix, 0).Value
                .ButtonColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
            End With
            With FpSpread1_Sheet1.Cells
                .Get(ix, 0).CellType = button
            End With
            FpSpread1_Sheet1.Rows(ix).Height = 66

            ary_obj(ix) = button
            ix = ix + 1
        End While
    End Sub

    Private Sub FpSpread1_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpSpread1.CellClick
        Call SetHojoColor(e.Row)
        ' The cell text is converted to Integer on assignment.
        place_cd = FpSpread1_Sheet1.Cells(e.Row, 1).Text
        Call QueryData()
    End Sub

    Private Sub FpSpread3_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpSpread3.ComboCloseUp
        Call QueryData()
    End Sub
    Private Sub QueryData()

        Dim s_year1, s_year2 As String
        Dim s_month1, s_month2 As String
        s_year1 = FpSpread3_Sheet1.Cells(0, 1).Text
        s_month1 = FpSpread3_Sheet1.Cells(0, 3).Text
        s_year2 = FpSpread3_Sheet1.Cells(0, 5).Text
        s_month2 = FpSpread3_Sheet1.Cells(0, 7).Text
        Dim d1, d2 As Date
        ' DateValue parses the text by the current culture's date rules. For example, a start
        ' month of 4 gives d1 as the 1st of month 4.
        d1 = DateValue(s_year1 + "/" + s_month1 + "/1")
        d2 = DateValue(s_year2 + "/" + s_month2 + "/1")
        ' Adding one month and taking off one day gives the last day of the end month. For
        ' example, end month 6 gives the 30th, and end month 2 gives the 28th or 29th, whichever
        ' the year has.
        d2 = DateAdd(DateInterval.Month, 1, d2)
        d2 = DateAdd(DateInterval.Day, -1, d2)

        Dim sql As String
        ' d1 and d2 are inserted as text inside CDate() calls that the database evaluates. Between
        ' includes both ends, so the whole of the end month is read.
        sql = "select " & _
                    "t_diary.diary_dt,  " & _
                    "t_diary.kion_max, " & _
                    "t_diary.kion_min, " & _
                    "t_diary.sitsudo " & _
                    "from t_diary  " & _
                    "where t_diary.place_cd = " & place_cd & _
                    " and  t_diary.diary_dt between CDate(""" & d1 & _
                    """) and CDate(""" & d2 & """)  " & _
                    "order by t_diary.diary_dt"
        Dim ds As System.Data.DataSet = db.GetDataSet(sql, "t_diary")

        ' The grid and the chart share the same DataSet, so both always show the same rows.
        FpSpread2_Sheet1.DataSource = ds
        CreateGlaph(ds)

    End Sub

    Private Sub SetHojoColor(ByVal row As Integer)
        Dim obj As Object
        ' Every button is set back to the default color first, so only the clicked row stays
        ' highlighted. The calls are late-bound through Object.
        For Each obj In ary_obj
            obj.ButtonColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
        Next
        ary_obj(row).ButtonColor = System.Drawing.Color.FromArgb(224, 238, 238)
    End Sub
    Private Sub CreateGlaph(ByVal ds As System.Data.DataSet)
        Dim row As DataRow
        Dim i As Integer
        ' The point count is taken before OpenData, which reserves 3 series of cnt points each.
        Dim cnt As Integer = ds.Tables(0).Rows.Count
        With Me.Chart1
            ' InitGlaph clears the previous place's data and sets the legends again before new
            ' values are written.
            Call InitGlaph()
            .OpenData(SoftwareFX.ChartFX.Lite.COD.Values, 3, cnt)
            For Each row In ds.Tables(0).Select
                ' Series 0, 1 and 2 hold sitsudo, kion_max and kion_min. A null reading is
                ' skipped, leaving that point unwritten, while i still advances so the dates stay
                ' aligned.
                If Not IsDBNull(row("sitsudo")) Then
                    .Value(0, i) = CDbl(row("sitsudo"))
                End If
                If Not IsDBNull(row("kion_max")) Then
                    .Value(1, i) = CDbl(row("kion_max"))
                End If
                If Not IsDBNull(row("kion_min")) Then
                    .Value(2, i) = CDbl(row("kion_min"))
                End If
                ' Each point's axis label is the row's diary_dt as text.
                .Legend(i) = CStr(row("diary_dt"))
                i += 1
            Next
            ' CloseData must pair with OpenData before the chart draws the new values.
            .CloseData(SoftwareFX.ChartFX.Lite.COD.Values)
        End With
    End Sub
    Private Sub InitGlaph()

        With Me.Chart1
            .ClearData(SoftwareFX.ChartFX.Lite.ClearDataFlag.Everything)
            .ToolBar = True
            .Gallery = SoftwareFX.ChartFX.Lite.Gallery.Lines

            ' Legend text is set by series index 0 to 2, the same indexes that CreateGlaph fills.
            .SerLeg(0) = "日照時間"
            .SerLeg(1) = "最高気温"
            .SerLeg(2) = "最低気温"
            .SerLegBox = True
        End With

    End Sub

    Private Sub b_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_close.Click
        Me.Close()
    End Sub
    Private Sub UrlSelect()
        Dim sql As String
        Dim ds As DataSet
        ' Builds six rows: three fixed entries, then farm 001's three URL columns. Every part
        ' filters on farm_cd "001", so without that farm row the list is empty. Row 2 is the login
        ' entry that ViewBrowser posts to.
        sql = " select ""melvofen"" as url_title1, ""http://www.synemex.com/"" as url1 from m_farm where farm_cd = ""001"" " & _
                " union all " & _
                " select ""お勧めページ "" as url_title1, ""www.synemex.com/nissi/link.htm"" as url1 from m_farm where farm_cd = ""001"" " & _
                " union all " & _
                " select ""SEICA[青果ネットカタログ]ログイン"" as url_title1, ""https://catpubapp.seica.info/reg_top.aspx?ReturnUrl=%2fDefault.aspx"" as url1 from m_farm where farm_cd = ""001"" " & _
                " union all " & _
                " select m_farm.url_title1, m_farm.url1 from m_farm where farm_cd = ""001"" " & _
                " union all " & _
                " select m_farm.url_title2, m_farm.url2 from m_farm where farm_cd = ""001"" " & _
                " union all " & _
                " select m_farm.url_title3, m_farm.url3 from m_farm where farm_cd = ""001"" "

        ds = db.GetDataSet(sql, "m_farm")
        cmb_url.DataSource = ds.Tables("m_farm")
        cmb_url.DisplayMember = "url_title1"
        cmb_url.ValueMember = "url1"
    End Sub

    Private Sub b_move_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_move.Click
        Call ViewBrowser()
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' The toolbar image index picks the action: 0 back, 1 forward, 2 stop, 3 refresh. Errors,
        ' such as going back with no history, are ignored.
        Select Case e.Button.ImageIndex

            Case 0
                Try
                    AxWebBrowser1.GoBack()
                Catch ex As Exception
                End Try
            Case 1
                Try
                    AxWebBrowser1.GoForward()
                Catch ex As Exception
                End Try
            Case 2
                Try
                    AxWebBrowser1.Stop()
                Catch ex As Exception
                End Try
            Case 3
                Try
                    AxWebBrowser1.Refresh2()
                Catch ex As Exception
                End Try
        End Select
    End Sub

    Private Sub StatusBar1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.StatusBarDrawItemEventArgs) Handles StatusBar1.DrawItem
        ' Panel 2 is owner-drawn, so each time it is painted the progress bar is moved over the
        ' panel's bounds.
        If e.Panel Is StatusBarPanel2 Then
            Dim r As Rectangle = e.Bounds
            ProgressBar1.SetBounds(r.X, r.Y, r.Width, r.Height)
            StatusBar1.Controls.Add(ProgressBar1)
        End If

    End Sub
    Private Sub axWebBrowser1_ProgressChange(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_ProgressChangeEvent) Handles AxWebBrowser1.ProgressChange
        ' Maximum is set before Value so the value is checked against the new range. The browser
        ' reports -1 when a page is done, and the value is kept inside the range.
        Me.ProgressBar1.Maximum = e.progressMax
        Me.ProgressBar1.Value = Math.Min(Math.Max(e.progress, 0), e.progressMax)
    End Sub
    Private Sub axWebBrowser1_StatusTextChange(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_StatusTextChangeEvent) Handles AxWebBrowser1.StatusTextChange
        ' The browser's status text is shown in the first panel.
        StatusBarPanel1.Text = e.text
    End Sub

    Private Sub ViewBrowser()
        Dim url As String
        url = CStr(cmb_url.SelectedValue)

        ' Index 2 is the login entry, which is opened with a POST; every other entry is a plain
        ' navigation.
        If cmb_url.SelectedIndex = 2 Then
            Dim opt_header As Object
            Dim strPostData As String
            Dim char_data As Object
            Dim sql As String
            Dim dsf As DataSet
            Dim row As DataRow
            Dim userName As String = ""
            Dim password As String = ""

            sql = "select seica_id, seica_pass from m_farm where ""001"" "

            dsf = db.GetDataSet(sql, "m_farm")
            If dsf.Tables(0).Rows.Count > 0 Then
                ' When several rows come back, the last one sets the id and password. With no rows
                ' both stay empty strings and the form is still posted.
                For Each row In dsf.Tables(0).Select()
                    userName = CStr(row("seica_id"))
                    password = CStr(row("seica_pass"))
                Next
            End If
            ' The header line ends with CRLF, as Navigate expects for extra headers.
            opt_header = "Content-Type: application/x-www-form-urlencoded" & vbCrLf
            ' The body holds fixed form fields plus the escaped id and password, so characters
            ' such as & or = in them do not split the fields.
            strPostData = "__VIEWSTATE=dDwxNTMyOTQwODMwOztsPGJ0bkxvZ2luO2J0bkNvbmZpcm1QYXNzOz4%2B45MCHa8vLXUkPeBPUp8Cdo3yEUg%3D&Email=" & _
            Uri.EscapeDataString(userName) & "&Pass=" & Uri.EscapeDataString(password) & "&ConfirmEmail=&btnLogin.x=57&btnLogin.y=20"
            ' Navigate takes post data as a byte array. The id and password are URL-encoded, so
            ' the text is all ASCII.
            char_data = System.Text.Encoding.ASCII.GetBytes(strPostData)
            AxWebBrowser1.Navigate(url, "", "", char_data, opt_header)

        Else
            Try
                ' Navigation errors are ignored, and the browser keeps its current page.
                AxWebBrowser1.Navigate(url)
            Catch ex As Exception
            End Try
        End If

    End Sub
    Private Sub CreateYearDddw()

        c_year1.SetDb(db)
        c_year1.f_get_diaryyear()
        ' The year list is copied into a String array because ComboBoxCellType.Items takes an
        ' array.
        cmb_year1 = c_year1.GetYearList()
        Dim celltype1 As New ComboBoxCellType
        Dim str As String()
        ReDim str(cmb_year1.Count - 1)
        cmb_year1.CopyTo(str)
        With celltype1
            .Items = str
            ' With EditorValue.Index the cell's value is the item index, while its Text stays the
            ' year text that QueryData reads.
            .EditorValue = EditorValue.Index
            .AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        End With
        FpSpread3.ActiveSheet.Cells(0, 1).CellType = celltype1
        c_year2.SetDb(db)
        c_year2.f_get_diaryyear()
        cmb_year2 = c_year1.GetYearList()
        Dim celltype2 As New ComboBoxCellType
        Dim str2 As String()
        ReDim str2(cmb_year2.Count - 1)
        cmb_year2.CopyTo(str2)
        With celltype2
            .Items = str2
            .EditorValue = EditorValue.Index
            .AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        End With
        FpSpread3.ActiveSheet.Cells(0, 5).CellType = celltype2

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim fileExt As String
        Dim col As Long

        Dim save As New SaveFileDialog()

        'FileDialogクラスからのフィルタの設定
        save.Filter = _
            "テキストファイル (*.csv)|*.csv|" + _
        "エクセルファイル (*.xls)|*.xls"

        'デフォルトで表示されるフィルタを設定
        save.FilterIndex = 2
        'ファイル名にドット＋拡張子を付加する
        save.AddExtension = True


        If save.ShowDialog = DialogResult.OK Then
            fileExt = System.IO.Path.GetExtension(save.FileName)

            ' The match ignores case, so ".CSV" saves as ".csv" does. Any other extension saves
            ' nothing.
            Select Case LCase(fileExt)

                Case ".csv"
                    ' The CSV holds unformatted cell data with no headers, CR between rows and
                    ' commas between cells.
                    FpSpread2.ActiveSheet.SaveTextFile(save.FileName, True, Model.IncludeHeaders.None, vbCr, ",", "")
                Case ".xls"
                    ' Columns are unlocked only while the Excel file is written and locked again
                    ' afterwards, so the grid stays locked in the form.
                    For col = 0 To FpSpread2.ActiveSheet.ColumnCount - 1
                        FpSpread2_Sheet1.Columns(col).Locked = False
                    Next
                    FpSpread2.SaveExcel(save.FileName, Model.IncludeHeaders.BothCustomOnly)
                    For col = 0 To FpSpread2.ActiveSheet.ColumnCount - 1
                        FpSpread2_Sheet1.Columns(col).Locked = True
                    Next
            End Select

        End If

    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim item_id As String
        item_id = DirectCast(e.Node, TreeNodeEx).Key

        ' The root node has an empty key and opens nothing.
        If item_id = "" Then
            Exit Sub
        End If

        ' Every item with the matching key opens its link in the second browser; a null link is
        ' skipped.
        For Each row As DataRow In ds.Tables("item").Rows
            If row("item_Id") = item_id Then
                If Not IsDBNull(row("link")) Then
                    AxWebBrowser2.Navigate(CStr(row("link")))
                End If

            End If
        Next
        ' The labels are filled from the Catalog row with the same generated item_Id; when more
        ' than one row matches, the last one wins.
        For Each row As DataRow In ds.Tables("Catalog").Rows
            If row("item_Id") = item_id Then
                Me.catno.Text = nullstring(row("カタログ番号"))
                Me.koshin.Text = nullstring(row("最終更新日"))
                Me.seisan.Text = nullstring(row("生産者名"))
                Me.syukaname.Text = nullstring(row("出荷者名称"))
                Me.saibaikbn.Text = nullstring(row("栽培区分"))
                Me.menseki.Text = nullstring(row("総耕地面積"))
                Me.saibai.Text = nullstring(row("栽培面積"))
                Me.sosiki.Text = nullstring(row("出荷組織区分"))
                Me.daihyo.Text = nullstring(row("出荷代表者"))
                Me.zip.Text = nullstring(row("出荷郵便番号"))
                Me.address.Text = nullstring(row("出荷住所"))
                Me.tel.Text = nullstring(row("出荷電話番号"))

            End If
        Next
    End Sub
    ''' <summary>
    ''' Converts a DBNull cell to "" so that label text never receives DBNull; other values go
    ''' through CStr.
    ''' </summary>
    Private Function nullstring(ByVal value As Object) As String
        If IsDBNull(value) Then
            nullstring = ""
        Else
            nullstring = CStr(value)
        End If

    End Function

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The feed is read again every time the fourth tab is opened.
        If Me.TabControl1.SelectedTab Is Me.TabPage4 Then
            Call rsscreate()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Reloads the feed on demand, with the same reset and error handling as a tab switch.
        Call rsscreate()
    End Sub
End Class
