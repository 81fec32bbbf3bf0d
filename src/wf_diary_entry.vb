''' <summary>
''' Edits a diary record for one day and one place, and shows the records for the same day one and
''' two years earlier beside it. Load binds the place and weather combos, sets the two older dates,
''' wires Enter-key navigation and calls Query. Query fills all three panels from t_diary and
''' records the shown day in hiduke0. wf_update writes only the panel-0 controls, under hiduke0. A
''' day change or a close saves first, and Query must run before the next save so hiduke0 matches
''' the panel.
''' </summary>
Public Class wf_diary_entry
    Inherits System.Windows.Forms.Form


    Dim db As New c_dbinfo
    ''' <summary>
    ''' The day the entry panel shows. A change of date saves the panel under this day first.
    ''' </summary>
    Dim hiduke0 As DateTime

    Private Sub wf_diary_entry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Runs ahead of every GetDataSet call in this form.
        db.f_dbinfo()
        'コンボボックス設定

        Dim sql As String = "select place_cd, place_name, koshin_dt from m_place order by place_cd"

        ' Each combo gets its own DataSet, because combos bound to one shared table share a
        ' CurrencyManager, and picking a place in one panel would move the other two.
        Dim ds, ds1, ds2 As System.Data.DataSet

        ds = db.GetDataSet(sql, "m_place")
        ds1 = db.GetDataSet(sql, "m_place")
        ds2 = db.GetDataSet(sql, "m_place")
        'コンボボックス設定
        '-作物０
        Me.cb_place0.DataSource = ds.Tables("m_place")
        Me.cb_place0.DisplayMember = "place_name"
        Me.cb_place0.ValueMember = "place_cd"
        '-作物１
        Me.cb_place1.DataSource = ds1.Tables("m_place")
        Me.cb_place1.DisplayMember = "place_name"
        Me.cb_place1.ValueMember = "place_cd"
        '-作物２
        Me.cb_place2.DataSource = ds2.Tables("m_place")
        Me.cb_place2.DisplayMember = "place_name"
        Me.cb_place2.ValueMember = "place_cd"

        Dim sql_w As String = "select weather_cd, weather_name from m_weather order by weather_cd"

        Dim ds_w, ds1_w, ds2_w As System.Data.DataSet

        ds_w = db.GetDataSet(sql_w, "m_weather")
        ds1_w = db.GetDataSet(sql_w, "m_weather")
        ds2_w = db.GetDataSet(sql_w, "m_weather")

        Me.cb_weather0.DataSource = ds_w.Tables("m_weather")
        Me.cb_weather0.DisplayMember = "weather_name"
        Me.cb_weather0.ValueMember = "weather_cd"

        Me.cb_weather1.DataSource = ds1_w.Tables("m_weather")
        Me.cb_weather1.DisplayMember = "weather_name"
        Me.cb_weather1.ValueMember = "weather_cd"

        Me.cb_weather2.DataSource = ds2_w.Tables("m_weather")
        Me.cb_weather2.DisplayMember = "weather_name"
        Me.cb_weather2.ValueMember = "weather_cd"

        '日付初期化
        '-日誌入力日付－１年前
        Me.dtp_hiduke1.Value = DateAdd("yyyy", -1, Me.dtp_hiduke0.Value)
        '-日誌入力日付－２年前
        Me.dtp_hiduke2.Value = DateAdd("yyyy", -2, Me.dtp_hiduke0.Value)

        Dim con As Object
        ' Only panel-0 controls get the Enter handler, so Enter steps through the entry fields in
        ' tab order. rtb_kiji0 and cb_bojo0 are not in this list.
        For Each con In New Object() {dtp_hiduke0, cb_place0, tb_title0, cb_weather0, tb_maxon0, tb_minon0, tb_shitudo0, cb_sagyo0}
            Dim tn As String
            tn = con.GetType.Name
            ' The match is on the exact runtime type name, so a control of a derived type falls
            ' through and gets no handler.
            Select Case tn
                Case "NumericUpDown"
                    AddHandler CType(con, NumericUpDown).KeyPress, New KeyPressEventHandler(AddressOf conKeyPress)
                Case "DateTimePicker"
                    AddHandler CType(con, DateTimePicker).KeyPress, New KeyPressEventHandler(AddressOf conKeyPress)
                Case "TextBox"
                    AddHandler CType(con, TextBox).KeyPress, New KeyPressEventHandler(AddressOf conKeyPress)
                Case "ComboBox"
                    AddHandler CType(con, ComboBox).KeyPress, New KeyPressEventHandler(AddressOf conKeyPress)
                Case "CheckBox"
                    AddHandler CType(con, CheckBox).KeyPress, New KeyPressEventHandler(AddressOf conKeyPress)
            End Select
        Next

        ' The first load uses the place the combo selects after binding, ordered by place_cd.
        Query(Me.dtp_hiduke0.Value, Me.cb_place0.SelectedValue, 1)
        tb_title0.Focus()

    End Sub

    Private Sub b_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_close.Click
        Me.Close()
    End Sub

    Private Sub b_query_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_query.Click
        ' Query would also exit silently on Nothing, but this check warns the user first.
        If Me.cb_place0.SelectedValue = Nothing Then
            MsgBox("作物・区分を選択してください。", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If

        Query(Me.dtp_hiduke0.Value, Me.cb_place0.SelectedValue, 1)
    End Sub


    ''' <summary>
    ''' Fills panel i (0, 1, 2) for the day hiduke minus i years and the same place. A found row is
    ''' copied into the panel, and a missing row clears it. kbn 2 also locks the date and place of
    ''' panel 0.
    ''' </summary>
    Public Sub Query(ByVal hiduke As DateTime, ByVal placecd As String, ByVal kbn As Integer)

        If placecd Is Nothing Then Exit Sub
        ' A blank code becomes "0" so the SQL below stays well formed.
        If placecd = "" Then placecd = 0

        ' DateValue drops the time of day, so a picker value with a time still matches the row
        ' stored for that calendar day.
        Dim sql_d() As String = {" where t_diary.diary_dt = CDate(""" & DateValue(hiduke) & """) and t_diary.place_cd = " & placecd & "", _
                                 " where t_diary.diary_dt = CDate(""" & DateAdd("yyyy", -1, DateValue(hiduke)) & """) and t_diary.place_cd = " & placecd & "", _
                                 " where t_diary.diary_dt = CDate(""" & DateAdd("yyyy", -2, DateValue(hiduke)) & """) and t_diary.place_cd = " & placecd & ""}

        Dim sql As String = "SELECT t_diary.diary_dt, " _
                    & "t_diary.place_cd, " _
                    & "t_diary.weather_cd, " _
                    & "t_diary.title, " _
                    & "t_diary.kiji, " _
                    & "t_diary.kion_max, " _
                    & "t_diary.kion_min, " _
                    & "t_diary.sitsudo, " _
                    & "t_diary.sagyo_flg, " _
                    & "t_diary.bojo_flg " _
                    & "FROM t_diary "

        ' The entries line up with sql_d and the control arrays below, so index i names the same
        ' panel in all of them.
        Dim d() As DateTime = {hiduke, DateAdd("yyyy", -1, DateValue(hiduke)), DateAdd("yyyy", -2, DateValue(hiduke))}

        Dim ds As System.Data.DataSet

        ds = New System.Data.DataSet
        Dim i As Integer = 0

        Dim dtpa() As DateTimePicker = {dtp_hiduke0, dtp_hiduke1, dtp_hiduke2}
        Dim cba() As ComboBox = {cb_place0, cb_place1, cb_place2}
        Dim tba() As TextBox = {Me.tb_title0, Me.tb_title1, Me.tb_title2}
        Dim rtba() As RichTextBox = {rtb_kiji0, rtb_kiji1, rtb_kiji2}
        Dim tba_m() As TextBox = {Me.tb_maxon0, Me.tb_maxon1, Me.tb_maxon2}
        Dim tba_n() As TextBox = {Me.tb_minon0, Me.tb_minon1, Me.tb_minon2}
        Dim tba_s() As TextBox = {Me.tb_shitudo0, Me.tb_shitudo1, Me.tb_shitudo2}
        Dim cba_w() As ComboBox = {cb_weather0, cb_weather1, cb_weather2}
        Dim cba_sa() As CheckBox = {cb_sagyo0, cb_sagyo1, cb_sagyo2}
        Dim cba_bo() As CheckBox = {cb_bojo0, cb_bojo1, cb_bojo2}

        For Each s As String In sql_d
            ' The Clear has no lasting effect, because the next line replaces ds with the DataSet
            ' that GetDataSet returns.
            ds.Clear()
            ds = db.GetDataSet(sql & s, "t_diary")

            If ds.Tables(0).Rows.Count > 0 Then
                ' If several rows match, each one overwrites the panel, so the last row returned
                ' is what shows.
                For Each r As DataRow In ds.Tables(0).Select

                    ' For panel 0 with a date other than the picker's, this assignment raises
                    ' ValueChanged. That saves the old panel under the old hiduke0 and reruns
                    ' Query before this loop goes on.
                    dtpa(i).Value = d(i)
                    cba(i).SelectedValue = r("place_cd")
                    tba(i).Text = r("title")
                    rtba(i).Text = r("kiji")
                    tba_m(i).Text = nulltoblank(r("kion_max"))
                    tba_n(i).Text = nulltoblank(r("kion_min"))
                    tba_s(i).Text = nulltoblank(r("sitsudo"))
                    cba_w(i).SelectedValue = r("weather_cd")
                    cba_sa(i).Checked = r("sagyo_flg")
                    cba_bo(i).Checked = r("bojo_flg")

                Next
            Else
                ' An empty day keeps the requested place and resets weather to code 0 and every
                ' other field to blank or unchecked.
                dtpa(i).Value = d(i)
                cba(i).SelectedValue = CInt(placecd)
                tba(i).Clear()
                rtba(i).Clear()
                tba_m(i).Text = ""
                tba_n(i).Text = ""
                tba_s(i).Text = ""
                cba_w(i).SelectedValue = 0
                cba_sa(i).Checked = False
                cba_bo(i).Checked = False
            End If
            i += 1
        Next
        ' Set only after the panels are filled, so wf_update always saves under the day the panel
        ' now shows.
        hiduke0 = Me.dtp_hiduke0.Value

        ' Locks panel 0 to the loaded day and place, so ValueChanged can't move it to another day.
        If kbn = 2 Then
            Me.dtp_hiduke0.Enabled = False
            Me.cb_place0.Enabled = False
        End If

    End Sub

    Private Sub b_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_del.Click

        '-削除

        If MessageBox.Show("削除しますがよろしいですか？", "", MessageBoxButtons.YesNo) = DialogResult.No Then
            Exit Sub
        End If

        ' Deletes the row directly, outside the transaction that wf_update uses.
        Delete(Me.dtp_hiduke0.Value, Me.cb_place0.SelectedValue)

        ' The zeros set here last only until the Query below. With the row gone, Query clears the
        ' three number boxes to blank.
        Me.tb_title0.Clear()
        Me.rtb_kiji0.Clear()
        Me.tb_maxon0.Text = "0"
        Me.tb_minon0.Text = "0"
        Me.tb_shitudo0.Text = "0"
        Me.cb_weather0.SelectedValue = 0
        Me.cb_sagyo0.Checked = False
        Me.cb_bojo0.Checked = False

        MsgBox("削除しました。", MsgBoxStyle.OkOnly, "")
        Query(Me.dtp_hiduke0.Value, Me.cb_place0.SelectedValue, 1)

    End Sub

    Private Sub Delete(ByVal hiduke As DateTime, ByVal placecd As String)

        Dim sql As String

        ' Matches the same calendar day and place that Query reads and wf_update replaces.
        sql = "delete from t_diary where t_diary.diary_dt = CDate(""" & DateValue(hiduke) & """) and t_diary.place_cd = " & placecd & ""

        Dim ds As System.Data.DataSet
        ds = db.GetDataSet(sql, "t_diary")

    End Sub

    Private Sub b_upd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_upd.Click
        If wf_update() Then MsgBox("更新しました。", MsgBoxStyle.OkOnly, "")
    End Sub


    ''' <summary>
    ''' Saves the entry panel under the day it shows. False when nothing was saved.
    ''' </summary>
    Private Function wf_update() As Boolean

        ' Place 0 is treated as no place: the function returns its default False without saving or
        ' warning.
        If Me.cb_place0.SelectedValue = 0 Then
            Exit Function
        End If

        If Me.cb_place0.SelectedValue = Nothing Then
            MsgBox("作物・区分を選択してください。", MsgBoxStyle.Exclamation, "")
            Exit Function
        End If

        Dim sql As String

        Try
            ' The statement is built before the delete runs. A non-numeric value in a number box
            ' makes Convert.ToDecimal throw here, which skips the Delete and Insert below and
            ' shows the error. Single quotes are doubled so text such as "it's" stays inside its
            ' literal. The checkboxes are concatenated as True or False.
            sql = "insert into t_diary ( diary_dt, place_cd, weather_cd,  title, kiji, kion_max, kion_min, sitsudo, sagyo_flg, bojo_flg )  " _
                & "values ( CDate(""" & DateValue(hiduke0) & """), " _
                & Me.cb_place0.SelectedValue _
                & ", " & Me.cb_weather0.SelectedValue _
                & ", '" & Me.tb_title0.Text.Replace("'", "''") _
                & "', '" & Me.rtb_kiji0.Text.Replace("'", "''") _
                & "', " & blanktonull(Me.tb_maxon0.Text) _
                & ", " & blanktonull(Me.tb_minon0.Text) _
                & ", " & blanktonull(Me.tb_shitudo0.Text) _
                & ", " & Me.cb_sagyo0.Checked _
                & ", " & Me.cb_bojo0.Checked _
                & " ) "

            ' Saving deletes the row for this date and place and then inserts a new one, in one
            ' transaction, so a failed insert keeps the old row. This keeps at most one row per
            ' date and place. A blank panel is not inserted: the day is left without a row.
            db.BeginTransaction()
            Delete(hiduke0, Me.cb_place0.SelectedValue)
            ' A panel counts as blank only if all five text boxes are empty, the weather code is 0
            ' and both checkboxes are clear. Any one filled field causes an insert.
            If Me.tb_title0.Text <> "" Or Me.rtb_kiji0.Text <> "" Or Me.tb_maxon0.Text <> "" Or Me.tb_minon0.Text <> "" _
                Or Me.tb_shitudo0.Text <> "" Or Me.cb_weather0.SelectedValue <> 0 Or Me.cb_sagyo0.Checked Or Me.cb_bojo0.Checked Then
                Dim ds As System.Data.DataSet
                ds = db.GetDataSet(sql, "t_diary")
            End If
            db.EndTransaction(True)
            ' True also covers a blank panel, where the day's row was deleted and nothing was
            ' inserted.
            Return True
        Catch ex As Exception
            db.EndTransaction(False)
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Function

    ''' <summary>
    ''' Blank becomes the SQL keyword null. Otherwise the text goes through Decimal and back to a
    ''' string, so "12.50" is written as 12.50 and "abc" throws.
    ''' </summary>
    Function blanktonull(ByVal value) As String
        If value = "" Then
            Return "null"
        Else
            Return Convert.ToDecimal(value)
        End If
    End Function

    ''' <summary>
    ''' DBNull becomes "" so it can go into a TextBox, and any other value passes through unchanged.
    ''' </summary>
    Function nulltoblank(ByVal value)
        If IsDBNull(value) Then
            Return ""
        Else
            Return value
        End If
    End Function

    Private Sub tb_maxon0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb_maxon0.KeyPress
        ' Digits, backspace, minus and dot are allowed. A dot or minus is kept only if the current
        ' text with that character and a 0 appended parses with CLng. For example, a lone "-"
        ' gives "-0" and "12" followed by "." gives "12.0", both accepted, but "12.5" followed by
        ' "." is rejected. The check always appends at the end, wherever the caret is.
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack And e.KeyChar <> "-"c And e.KeyChar <> "."c Then
            e.Handled = True
        ElseIf e.KeyChar = "."c Or e.KeyChar = "-"c Then
            Try
                Dim i As Long
                i = CLng(Me.tb_maxon0.Text & e.KeyChar & "0")
            Catch ex As Exception
                e.Handled = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Uses the same key rule as tb_maxon0, checked against this box's own text.
    ''' </summary>
    Private Sub tb_minon0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb_minon0.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack And e.KeyChar <> "-"c And e.KeyChar <> "."c Then
            e.Handled = True
        ElseIf e.KeyChar = "."c Or e.KeyChar = "-"c Then
            Try
                Dim i As Long
                i = CLng(Me.tb_minon0.Text & e.KeyChar & "0")
            Catch ex As Exception
                e.Handled = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Uses the same key rule as tb_maxon0, checked against this box's own text.
    ''' </summary>
    Private Sub tb_shitudo0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb_shitudo0.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack And e.KeyChar <> "-"c And e.KeyChar <> "."c Then
            e.Handled = True
        ElseIf e.KeyChar = "."c Or e.KeyChar = "-"c Then
            Try
                Dim i As Long
                i = CLng(Me.tb_shitudo0.Text & e.KeyChar & "0")
            Catch ex As Exception
                e.Handled = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' A key other than Enter is left to the control. Enter moves forward to the next tab stop,
    ''' wrapping at the end, and searches nested containers.
    ''' </summary>
    Private Sub conKeyPress( _
    ByVal sender As Object, _
    ByVal e As KeyPressEventArgs)

        'Enter キーが押されたか調べる
        If e.KeyChar <> CChar(vbCr) Then
            Return
        End If

        'Enterキーによるフォーカス移動
        Me.SelectNextControl( _
            Me.ActiveControl, True, True, True, True)

        ' ActiveControl is now the control that just got focus. Its text is selected so typing
        ' replaces it. Other control types keep their caret.
        Dim tn As String
        tn = Me.ActiveControl.GetType.Name
        Select Case tn
            Case "NumericUpDown"
                CType(Me.ActiveControl, NumericUpDown).Select(0, CType(Me.ActiveControl, NumericUpDown).Text.Length)
            Case "TextBox"
                CType(Me.ActiveControl, TextBox).SelectAll()
        End Select

    End Sub

    ''' <summary>
    ''' Selecting all on click lets a value be retyped without deleting it first. The three number
    ''' boxes below do the same.
    ''' </summary>
    Private Sub tb_title0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_title0.Click
        CType(sender, TextBox).Select(0, CType(sender, TextBox).Text.Length)
    End Sub

    Private Sub tb_maxon0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_maxon0.Click
        CType(sender, TextBox).Select(0, CType(sender, TextBox).Text.Length)
    End Sub

    Private Sub tb_minon0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_minon0.Click
        CType(sender, TextBox).Select(0, CType(sender, TextBox).Text.Length)
    End Sub

    Private Sub tb_shitudo0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_shitudo0.Click
        CType(sender, TextBox).Select(0, CType(sender, TextBox).Text.Length)
    End Sub


    ''' <summary>
    ''' Saves on every close. The result is not checked, so a failed save still lets the form close
    ''' after its error message.
    ''' </summary>
    Private Sub wf_diary_entry_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        wf_update()

    End Sub

    Private Sub dtp_hiduke0_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_hiduke0.ValueChanged
        ' The panel is saved under the day it shows before Query overwrites it.
        wf_update()
        ' Query also resets hiduke0 to the new day, so the next save goes under the new date.
        Query(Me.dtp_hiduke0.Value, Me.cb_place0.SelectedValue, 1)
    End Sub

    Private Sub cb_zenjitu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_zenjitu.Click

        ' Setting Value raises ValueChanged, which saves the current day before Query overwrites
        ' the entry panel, and also runs Query.
        Me.dtp_hiduke0.Value = Me.dtp_hiduke0.Value.AddDays(-1)
        ' This explicit Query repeats the one that ValueChanged has already run for the new day.
        Query(Me.dtp_hiduke0.Value, Me.cb_place0.SelectedValue, 1)
    End Sub

    Private Sub cb_nextjitu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_nextjitu.Click
        ' As in cb_zenjitu_Click, the assignment saves the current day and reloads, and this call
        ' loads the new day again.
        Me.dtp_hiduke0.Value = Me.dtp_hiduke0.Value.AddDays(1)
        Query(Me.dtp_hiduke0.Value, Me.cb_place0.SelectedValue, 1)
    End Sub

    Private Sub tb_shitudo0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_shitudo0.TextChanged

    End Sub
End Class
