' Runs the top MDI child form of a diary program. Buttons open the other forms as children of the
' same MDI parent. A header grid picks a year, month and place, and a second grid lists the diary
' rows for that choice. On load the form reads the database settings, fills the year and place
' combos, sets the SQL pieces and runs CreateSql, which builds a WHERE clause from the header and
' passes it to Query. Query binds the result, adds a row for each day with no entry when a month
' is listed, and relabels column 0 as buttons. Each activation rebuilds the combos and reloads the
' list, and list_kbn records which kind of list is shown so printing can title it and hide
' columns.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports System.ComponentModel.Design
Imports FarPoint.Win.Spread.CellType
Public Class wf_top

    Public Sub New()
        MyBase.New()
        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        'InitializeComponent() 呼び出しの後で初期化処理を追加します。

    End Sub

    ''' <summary>
    ''' Place codes in the same order as the place combo items; the combo stores an index, so cell
    ''' (0, 6) of FpSpread1 is an index into this list.
    ''' </summary>
    Dim cmb_cd As New ArrayList
    ''' <summary>
    ''' Maps each place code to its name; Hashtable.Add throws on a repeated code, so place codes
    ''' read from m_place must be unique.
    ''' </summary>
    Dim cmb_name As New Hashtable
    Dim db As New c_dbinfo
    ''' <summary>
    ''' Last chosen place code, kept so CreateHojoDddw can reselect it after the combo is rebuilt.
    ''' </summary>
    Dim place_cd As Integer
    Dim originalsql As String
    Dim sortsql As String
    ''' <summary>
    ''' 1 when the list shows one month for one place (from CreateSql), 2 when it shows a search
    ''' result (from SetPar).
    ''' </summary>
    Dim list_kbn As Integer
    Dim c_year As New diary_year
    Dim cmb_year As New ArrayList
    ''' <summary>
    ''' Last chosen year as text, written back into the year cell after CreateYearDddw replaces the
    ''' combo.
    ''' </summary>
    Dim year1 As String

    Private Sub b_weather_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_weather.Click
        Dim wf As New wf_weather
        wf.MdiParent = Me.MdiParent
        wf.Show()
    End Sub

    Private Sub b_plase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_plase.Click
        Dim wf As New wf_place
        wf.MdiParent = Me.MdiParent
        wf.Show()
    End Sub

    Private Sub b_diary_inp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_diary_inp.Click
        Dim wf As New wf_diary_entry
        wf.MdiParent = Me.MdiParent
        wf.Show()
    End Sub

    Private Sub b_sysclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_sysclose.Click
        ' Closing the MDI parent also closes every child form, including this one.
        Me.MdiParent.Close()
    End Sub

    Private Sub b_farm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_farm.Click
        Dim wf As New wf_farm
        wf.MdiParent = Me.MdiParent
        wf.Show()
    End Sub

    Private Sub b_diary_lst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_diary_lst.Click
        With Me.FpSpread2
            If FpSpread2_Sheet1.RowCount <= 0 Then
                MsgBox("印刷の対象となるデータはありません。")
                Exit Sub
            End If
            ' Changes the print settings of FpSpread2's active sheet so the preview prints without
            ' row headers and asks for a printer.
            With .ActiveSheet.PrintInfo
                .ShowRowHeaders = False
                .ShowPrintDialog = True
            End With
            Dim place_cd As Integer
            Try
                ' Turns the combo index in cell (0, 6) into a place code; any failure, such as an
                ' index of -1 or past the list, falls back to code 0.
                place_cd = CInt(Me.cmb_cd(CInt(Me.FpSpread1_Sheet1.Cells(0, 6).Value)))
            Catch ex As Exception
                place_cd = 0
            End Try
            Dim place_name As String = nullstring(Me.cmb_name(place_cd))
            Dim frm As New frm_preview
            frm.MdiParent = Me.MdiParent
            If Me.list_kbn = 1 Then
                frm.Text = "日誌リスト(" & place_name & ")"
            Else
                frm.Text = "日誌リスト"
            End If
            frm.FpSpread1 = Me.FpSpread2
            ' A month list covers a single place, which is already named in the title, so columns
            ' 4 to 6 are hidden; a search list spans places and keeps the place name in column 6.
            ' wf_top_active makes these columns visible again on the next activation.
            If Me.list_kbn = 1 Then
                frm.FpSpread1.Sheets(0).Columns.Get(4).Visible = False
                frm.FpSpread1.Sheets(0).Columns.Get(5).Visible = False
                frm.FpSpread1.Sheets(0).Columns.Get(6).Visible = False
            Else
                frm.FpSpread1.Sheets(0).Columns.Get(5).Visible = False
            End If
            frm.Show()
        End With

    End Sub

    Private Sub b_kion_glph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_kion_glph.Click
        Dim wf As New ondoglaph
        wf.MdiParent = Me.MdiParent
        wf.Show()
        Return
    End Sub

    Private Sub b_web_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_web.Click
        Dim wf As New ondoglaph
        wf.MdiParent = Me.MdiParent
        wf.Show()
        ' The tab is selected only after Show, once the form exists on screen.
        wf.TabControl1.SelectedIndex = 2
        Return
    End Sub

    Private Sub wf_top_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'スプラッシュスクリーン処理
        Dim frmSS As New SplashScreen
        frmSS.Show()
        frmSS.Refresh()
        frmSS.SetLabel()
        Application.DoEvents()
        frmSS.Close()
        frmSS.Dispose()
        Me.Activate()
        Me.Text = Me.Text & "  ( " & DateTime.Today.ToString("yyyy/MM/dd") & " )  "

        ' Must run before anything below, since CreateYearDddw and CreateHojoDddw both query
        ' through db.
        Me.db.f_dbinfo()

        Dim fps As New c_func_fps(Me.FpSpread1)
        fps.Move_EnterKey(1)

        ' The year combo is built first; setting its text to the current year afterwards selects
        ' the matching item.
        Me.CreateYearDddw()
        Me.FpSpread1_Sheet1.Cells.Get(0, 1).Text = Year(Today)
        Me.FpSpread1_Sheet1.Cells.Get(0, 3).Text = Month(Today)
        Me.year1 = Year(Today)
        Me.CreateHojoDddw()
        ' Set before CreateSql so Query labels the rows with weekdays; the CheckedChanged this
        ' raises finds an empty grid and does nothing.
        rb_kyureki_off.Checked = True

        ' Selected columns land at fixed indexes that the rest of the form relies on: 0 date
        ' (shown as a button), 4 the linked c_diary_1ago text, 5 a second copy of the date, 6
        ' place name and 7 place code.
        Me.originalsql = " SELECT t_diary.diary_dt, " & _
                         " m_weather.weather_name, " & _
                         " t_diary.title, " & _
                         " t_diary.kiji, " & _
                         " c_diary_1ago.kiji, " & _
                         " t_diary.diary_dt as diary_dt2, " & _
                         " m_place.place_name, " & _
                         " t_diary.place_cd " & _
                         " FROM ((t_diary LEFT JOIN m_weather ON t_diary.weather_cd = m_weather.weather_cd) LEFT JOIN c_diary_1ago ON (t_diary.place_cd = c_diary_1ago.place_cd) AND (t_diary.diary_dt = c_diary_1ago.diary_dt)) LEFT JOIN m_place ON t_diary.place_cd = m_place.place_cd "
        Me.sortsql = " ORDER BY t_diary.place_cd, t_diary.diary_dt "
        ' originalsql is assigned only here, so wf_top_active, which returns while it is Nothing,
        ' starts working only once this point is reached.
        Call CreateSql()
        ' Mono raises Activated for an MDI child only once, so the list also refreshes as any other child comes or goes
        ' (not for the preview, which shows this form's own grid).
        If Me.IsMdiChild Then AddHandler Me.MdiParent.MdiChildActivate, Sub(s, ev) If Not Me.IsDisposed AndAlso Not TypeOf Me.MdiParent.ActiveMdiChild Is frm_preview Then wf_top_active(Me, ev)

    End Sub

    Private Sub b_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_search.Click
        CreateSql()

    End Sub

    Private Sub FpSpread2_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpSpread2.ButtonClicked
        Dim r As Integer
        Dim hiduke As Date
        Dim place As String
        ' Column 5 holds the row's date and column 7 its place code; both are also set on the
        ' filler rows that Query adds, so empty days open the entry form too.
        r = Me.FpSpread2_Sheet1.ActiveRowIndex
        hiduke = CType(Me.FpSpread2_Sheet1.Cells.Get(r, 5).Value, Date)
        place = CType(Me.FpSpread2_Sheet1.Cells.Get(r, 7).Value, String)
        Dim wf As New wf_diary_entry
        wf.MdiParent = Me.MdiParent
        wf.Show()
        wf.Query(hiduke, place, 2)
    End Sub

    Private Sub b_search2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_search2.Click
        Dim wf As New wf_topsearch
        wf.Show()
        ' The search form gets this form as caller after it is shown; SetPar is public so such a
        ' caller can run a search here.
        wf.SetCaller(Me)
    End Sub

    Sub SetPar(ByVal hiduke1 As Date, ByVal hiduke2 As Date, ByVal moji As String)
        Dim sql As String
        Dim where As String
        ' Limits rows to the inclusive date range; the dates are put into the SQL as text inside
        ' CDate.
        where = " where t_diary.diary_dt between CDate(""" & hiduke1 & """) and CDate(""" & hiduke2 & """)"
        If moji <> "" Then
            ' Wraps the keyword in % wildcards and doubles each double quote so it stays inside
            ' the SQL string literal; for example a"b becomes %a""b%.
            moji = "%" & moji.Replace("""", """""") & "%"
            where = where & " and ( t_diary.title like """ & moji & """ or t_diary.kiji like """ & moji & """)"
        End If
        sql = Me.originalsql & where & Me.sortsql
        ' kbn 2 lists only the matching entries, without filling in the empty days of a month.
        Me.list_kbn = 2
        Call Query(sql, 2)
    End Sub

    ''' <summary>
    ''' kbn 1 pads the bound rows to a full month of days; any other value only applies the date
    ''' labels.
    ''' </summary>
    Private Sub Query(ByVal sql As String, ByVal kbn As Integer)
        Dim ds As DataSet = Me.db.GetDataSet(sql, "t_diary")
        Me.FpSpread2_Sheet1.DataSource = ds
        Dim dat1, dat2 As Date
        Dim i As Integer = 0
        Dim placecd As Integer
        Dim placename As String
        If kbn = 1 Then
            ' Builds the 1st of the chosen month from the year combo index and the month cell.
            ' dat2 adds one month and steps back one day, which gives the month's last day, for
            ' example the 30th when the month is 6.
            dat1 = DateSerial(CInt(Me.cmb_year(CInt(Me.FpSpread1_Sheet1.Cells(0, 1).Value))), CInt(Me.FpSpread1_Sheet1.Cells(0, 3).Value), 1)
            dat2 = DateAdd("d", -1, DateAdd("m", 1, dat1))
            Try
                placecd = CLng(Me.cmb_cd(CInt(Me.FpSpread1_Sheet1.Cells(0, 6).Value)))
            Catch ex As Exception
                ' "000" converts to 0 because Option Strict is Off.
                placecd = "000"
            End Try
            placename = CType(Me.cmb_name(placecd), String)
            If Me.FpSpread2_Sheet1.RowCount > 0 Then
                ' Walks the sorted rows alongside a running date and inserts a row wherever the
                ' date is missing. This expects the rows to hold one row per day in date order.
                ' Example: with rows for the 3rd and 5th, rows are inserted for the 1st, 2nd and
                ' 4th, and the loop stops after five rows.
                Do Until i > Me.FpSpread2_Sheet1.RowCount - 1
                    If dat1 <> Me.FpSpread2_Sheet1.Cells(i, 5).Value Then
                        Me.FpSpread2_Sheet1.AddRows(i, 1)
                        Me.FpSpread2_Sheet1.Cells(i, 5).Value = dat1
                        Me.FpSpread2_Sheet1.Cells(i, 6).Value = placename
                        Me.FpSpread2_Sheet1.Cells(i, 7).Value = placecd
                    End If
                    dat1 = DateAdd("d", 1, dat1)
                    i = i + 1
                Loop
            End If
            ' Appends the days after the last bound row up to dat2; when no rows came back this
            ' fills the whole month.
            Do Until dat1 > dat2
                i = Me.FpSpread2_Sheet1.RowCount
                Me.FpSpread2_Sheet1.AddRows(i, 1)
                Me.FpSpread2_Sheet1.Cells(i, 5).Value = dat1
                Me.FpSpread2_Sheet1.Cells(i, 6).Value = placename
                Me.FpSpread2_Sheet1.Cells(i, 7).Value = placecd
                dat1 = DateAdd("d", 1, dat1)

            Loop
        End If
        ' Uses the same radio choice as the handlers below, so a reloaded list keeps the calendar
        ' the user picked.
        If Me.rb_kyureki_off.Checked Then
            Call ToShinreki()
        Else
            Call ToKyureki()
        End If
        Me.FpSpread2_Sheet1.Columns.Get(7).Visible = False
    End Sub

    Private Sub rb_kyureki_on_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_kyureki_on.CheckedChanged
        Call ToKyureki()
    End Sub

    Private Sub rb_kyureki_off_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_kyureki_off.CheckedChanged
        Call ToShinreki()
    End Sub

    ''' <summary>
    ''' Replaces the cell type of column 0 on each row with a button whose text is the old-calendar
    ''' form of the column 5 date, as produced by c_kyureki.
    ''' </summary>
    Private Sub ToKyureki()
        Dim i As Long
        Dim krk As c_kyureki
        Dim cell As FarPoint.Win.Spread.CellType.ButtonCellType
        If Me.FpSpread2_Sheet1.RowCount <= 0 Then Exit Sub
        krk = New c_kyureki
        For i = 0 To Me.FpSpread2_Sheet1.RowCount - 1
            krk.ChangeToKyureki(CDate(Me.FpSpread2_Sheet1.Cells.Get(i, 5).Value))
            cell = New FarPoint.Win.Spread.CellType.ButtonCellType
            cell.Text = krk.GetKyureki2
            With Me.FpSpread2_Sheet1.Cells
                .Get(i, 0).CellType = cell
            End With
        Next
    End Sub

    Private Sub ToShinreki()
        Dim i As Long
        Dim cell As FarPoint.Win.Spread.CellType.ButtonCellType
        Dim bi As String
        For i = 0 To Me.FpSpread2_Sheet1.RowCount - 1
            cell = New FarPoint.Win.Spread.CellType.ButtonCellType
            ' Weekday counts Sunday as 1, so cases 1 to 7 run from Sunday to Saturday.
            Select Case Weekday(CType(Me.FpSpread2_Sheet1.Cells.Get(i, 5).Value, Date))
                Case 1
                    bi = "(日)"
                Case 2
                    bi = "(月)"
                Case 3
                    bi = "(火)"
                Case 4
                    bi = "(水)"
                Case 5
                    bi = "(木)"
                Case 6
                    bi = "(金)"
                Case 7
                    bi = "(土)"
            End Select
            ' The button text is the column 5 date followed by the weekday label, for example a
            ' Monday ends in (月).
            cell.Text = Me.FpSpread2_Sheet1.Cells.Get(i, 5).Value & bi
            With Me.FpSpread2_Sheet1.Cells
                .Get(i, 0).CellType = cell
            End With
        Next
    End Sub

    ''' <summary>
    ''' Turns a database null into an empty string; any other value is cast to String.
    ''' </summary>
    Private Function nullstring(ByVal val As Object) As String
        If IsDBNull(val) Then
            Return ""
        Else
            Return CType(val, String)
        End If
    End Function

    Private Sub CreateHojoDddw()
        Dim sql As String = "select place_cd, place_name, koshin_dt from m_place order by place_cd"
        Dim ds As DataSet
        ds = Me.db.GetDataSet(sql, "m_place")
        ' The lists are cleared and refilled only when m_place returns rows, and both are filled
        ' in one pass so combo index i matches cmb_cd(i).
        If ds.Tables.Count <= 0 Then Exit Sub
        Dim cell As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim max As Integer = ds.Tables(0).Rows.Count - 1
        Dim itms(max) As String
        If max >= 0 Then
            Dim j As Integer = 0
            Dim rw As DataRow
            cmb_cd.Clear()
            cmb_name.Clear()
            For Each rw In ds.Tables(0).Select
                itms(j) = nullstring(rw("place_name"))
                Me.cmb_cd.Add(rw("place_cd"))
                Me.cmb_name.Add(rw("place_cd"), rw("place_name"))
                j = j + 1
            Next
        End If
        cell.Items = itms
        cell.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
        cell.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        Me.FpSpread1.ActiveSheet.Cells(0, 6).CellType = cell
        Try
            ' Reselects the remembered place; LastIndexOf gives -1 when no entry equals place_cd,
            ' which CreateSql treats as no selection.
            Me.FpSpread1_Sheet1.Cells(0, 6).Value = Me.cmb_cd.LastIndexOf(Me.place_cd)
        Catch ex As Exception
            Me.FpSpread1_Sheet1.Cells(0, 6).Value = 0
        End Try

    End Sub

    ''' <summary>
    ''' Runs both on Activated and, through the handler added in Load, whenever another MDI child is
    ''' activated, so changes made in other forms show up here.
    ''' </summary>
    Private Sub wf_top_active(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Mono raises Activated for an MDI child as its handle is made, before Load has readied db.
        If Me.originalsql Is Nothing Then Exit Sub
        ' Restores the column visibility that printing may have changed.
        Me.FpSpread2_Sheet1.Columns.Get(4).Visible = True
        Me.FpSpread2_Sheet1.Columns.Get(5).Visible = False
        Me.FpSpread2_Sheet1.Columns.Get(6).Visible = True
        Me.FpSpread2_Sheet1.Columns.Get(7).Visible = False
        Try
            ' Saves the current place before CreateHojoDddw rebuilds the combo and reselects it by
            ' this code.
            Me.place_cd = Me.cmb_cd(CInt(Me.FpSpread1_Sheet1.Cells(0, 6).Value))
        Catch ex As Exception
        End Try
        Me.CreateHojoDddw()
        Try
            Me.CreateYearDddw()
        Catch ex As Exception
        End Try
        Call CreateSql()
    End Sub

    Private Sub FpSpread1_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpSpread1.ComboCloseUp
        Call CreateSql()
    End Sub

    Private Sub CreateSql()
        Dim year1 As String
        Dim month1 As String
        Dim where As String
        With FpSpread1_Sheet1
            ' A negative combo value means no year is selected; the method then leaves the list as
            ' it is.
            If .Cells(0, 1).Value < 0 Then Exit Sub
            If Me.cmb_year.Count <= 0 Then Exit Sub
            year1 = CStr(Me.cmb_year(CInt(.Cells(0, 1).Value)))
            month1 = CType(.Cells(0, 3).Value, String)
            If Not IsNumeric(month1) Then Exit Sub
            ' Normalises the month text, so "06" becomes 6 in the SQL.
            month1 = CStr(CInt(month1))
            Try
                Me.place_cd = CInt(Me.cmb_cd(CInt(.Cells(0, 6).Value)))
            Catch ex As Exception
                Me.place_cd = "000"
            End Try
            Me.year1 = year1
        End With

        ' Year, month and place code are put into the SQL as bare numbers, so the query matches
        ' one place in one calendar month.
        where = " where year(t_diary.diary_dt) = " & year1 & " and " & " month(t_diary.diary_dt) = " & month1 & " and " & " t_diary.place_cd = " & Me.place_cd
        Dim sql As String = Me.originalsql & where & Me.sortsql
        Me.list_kbn = 1
        Call Query(sql, 1)

    End Sub

    Private Sub CreateYearDddw()
        Me.c_year.SetDb(Me.db)
        Me.c_year.f_get_diaryyear()
        Me.cmb_year = Me.c_year.GetYearList
        Dim cell As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        ' The array is sized from the year list, so an empty list gives a combo with no items.
        Dim itms(Me.cmb_year.Count - 1) As String
        Me.cmb_year.CopyTo(itms)
        cell.Items = itms
        cell.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
        cell.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        Me.FpSpread1.ActiveSheet.Cells(0, 1).CellType = cell

        Try
            ' Selecting by text picks the item equal to the last chosen year; if setting it fails,
            ' the first item is selected instead.
            Me.FpSpread1_Sheet1.Cells.Get(0, 1).Text = Me.year1
        Catch ex As Exception
            Me.FpSpread1_Sheet1.Cells(0, 1).Value = 0
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim wf As New ondoglaph
        wf.MdiParent = Me.MdiParent
        ' The flag is set before Show so the graph form has it while it opens; then the same tab
        ' as b_web is selected.
        wf.seica_login = True
        wf.Show()
        wf.TabControl1.SelectedIndex = 2
    End Sub
End Class
