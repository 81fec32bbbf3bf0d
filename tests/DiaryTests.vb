Imports farm_diary

Public Class DiaryTests

    ''' <summary>Chooses in the month list's combos as a user does: the cell takes the item, then ComboCloseUp.</summary>
    Private Shared Sub Choose(ByVal top As wf_top, ByVal year As String, ByVal month As String, ByVal field As String)
        ' Cells (0,1), (0,3) and (0,6) of the top sheet hold the year, month and field. The
        ' handler gets Nothing as its event args, so this works only while it does not read them.
        top.FpSpread1_Sheet1.Cells(0, 1).Text = year
        top.FpSpread1_Sheet1.Cells(0, 3).Text = month
        top.FpSpread1_Sheet1.Cells(0, 6).Text = field
        CallPrivate(top, "FpSpread1_ComboCloseUp", top.FpSpread1, Nothing)
    End Sub

    Private Shared Function OpenEntry() As wf_diary_entry
        Dim top As wf_top = OpenTop()
        Click(top, "b_diary_inp")
        ' Single fails if the button opened no entry form or more than one.
        Return top.MdiParent.MdiChildren.OfType(Of wf_diary_entry).Single()
    End Function

    Private Shared Function Titles() As String()
        ' Titles come in date order, so assertions read the oldest first.
        Return Rows("select title from t_diary order by diary_dt").Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray()
    End Function

    <Fact>
    Public Sub Date_button_opens_the_entry_with_date_and_field_locked()
        FreshDb()
        Masters()
        Entry(#2/29/2024#, 1, "Planting", "40 seedlings")
        Dim top As wf_top = OpenTop()
        Choose(top, "2024", "2", "トマト")
        ' Row 28 is the 29th day, the last row of February 2024.
        top.FpSpread2_Sheet1.SetActiveCell(28, 0)
        CallPrivate(top, "FpSpread2_ButtonClicked", top.FpSpread2, Nothing)
        Dim f As wf_diary_entry = top.MdiParent.MdiChildren.OfType(Of wf_diary_entry).Single()
        Assert.Equal(#2/29/2024#, f.dtp_hiduke0.Value)
        Assert.Equal(1, f.cb_place0.SelectedValue)
        Assert.Equal("Planting", f.tb_title0.Text)
        ' Or makes this pass only when both the date picker and the field combo are disabled.
        Assert.False(f.dtp_hiduke0.Enabled Or f.cb_place0.Enabled)
        top.MdiParent.Close()
    End Sub

    <Fact>
    Public Sub Entry_saved_in_the_form_shows_in_the_month_list_on_return()
        FreshDb()
        Masters()
        Dim f As wf_diary_entry = OpenEntry()
        Dim top As wf_top = f.MdiParent.MdiChildren.OfType(Of wf_top).Single()
        ' The month list is set to today's month so that the saved entry can show up in it on
        ' return.
        Choose(top, CStr(Today.Year), CStr(Today.Month), "トマト")
        f.cb_place0.SelectedValue = 1
        f.cb_weather0.SelectedValue = 1
        f.tb_title0.Text = "Planting"
        f.rtb_kiji0.Text = "40 seedlings"
        Using d As New Dialogs
            Click(f, "b_upd")
            Pump()
            Assert.Equal("更新しました。", d.Messages.Single())
        End Using
        ' This edit comes after the save and is never saved by a button, yet the later asserts
        ' expect it in the table, so closing the form must store it.
        f.tb_title0.Text = "Planting done"
        f.Close()
        top.Activate()
        Pump()
        Assert.Equal({"Planting done"}, Titles())
        ' Row Today.Day - 1 is today's row, and column 2 is its title.
        Assert.Equal("Planting done", top.FpSpread2_Sheet1.Cells(Today.Day - 1, 2).Value)
        top.MdiParent.Close()
    End Sub

    <Fact>
    Public Sub Previous_and_next_day_save_before_moving()
        FreshDb()
        Masters()
        Dim f As wf_diary_entry = OpenEntry()
        f.cb_place0.SelectedValue = 1
        f.dtp_hiduke0.Value = #3/10/2026#
        f.tb_title0.Text = "Day 10"
        ' Previous day stores Day 10 first, then shows the empty 9 March.
        Click(f, "cb_zenjitu")
        Assert.Equal(#3/9/2026#, f.dtp_hiduke0.Value)
        Assert.Equal("", f.tb_title0.Text)
        f.tb_title0.Text = "Day 9"
        Click(f, "cb_nextjitu")
        ' Next day stores Day 9 and shows the Day 10 row again, so both rows now exist.
        Assert.Equal("Day 10", f.tb_title0.Text)
        Assert.Equal({"Day 9", "Day 10"}, Titles())
        ' A date picked in the picker saves the panel under the day it showed; blank days get no row.
        f.tb_title0.Text = "Day 10 edited"
        f.dtp_hiduke0.Value = #3/12/2026#
        Assert.Equal("", f.tb_title0.Text)
        ' Leaving the blank 12 March for 14 March adds no row for the 12th.
        f.dtp_hiduke0.Value = #3/14/2026#
        Assert.Equal({"Day 9", "Day 10 edited"}, Titles())
        f.MdiParent.Close()
    End Sub

    <Fact>
    Public Sub Show_keeps_the_saved_entry_of_the_day()
        FreshDb()
        Masters()
        Entry(Today, 1, "Harvest A", "")
        Dim f As wf_diary_entry = OpenEntry()
        f.cb_place0.SelectedValue = 1
        Click(f, "b_query")
        ' Show loads today's saved row into the panel and leaves the table at one row.
        Assert.Equal("Harvest A", f.tb_title0.Text)
        Assert.Equal({"Harvest A"}, Titles())
        f.MdiParent.Close()
    End Sub

    <Fact>
    Public Sub Delete_asks_and_deletes_only_on_yes()
        FreshDb()
        Masters()
        Entry(#3/10/2026#, 1, "Day 10", "")
        Dim f As wf_diary_entry = OpenEntry()
        ' Loads the 10 March entry into the panel so that Delete acts on it.
        f.Query(#3/10/2026#, "1", 1)
        Using d As New Dialogs
            ' Each Enqueue answers the next question box: No first, then Yes.
            d.Answers.Enqueue(DialogResult.No)
            Click(f, "b_del")
            Pump()
            Assert.Equal({"Day 10"}, Titles())
            d.Answers.Enqueue(DialogResult.Yes)
            Click(f, "b_del")
            Pump()
            Assert.Empty(Titles())
            ' The question appears for both clicks, and the success message only after Yes.
            Assert.Equal({"削除しますがよろしいですか？", "削除しますがよろしいですか？", "削除しました。"}, d.Messages)
        End Using
        f.MdiParent.Close()
        ' Closing the form after the delete does not write the row back.
        Assert.Empty(Titles())
    End Sub

    <Fact>
    Public Sub A_save_that_fails_keeps_the_old_entry_and_reports_no_success()
        FreshDb()
        Masters()
        ' Weather 7 is not in the master, so the combo has no value to save.
        Sql("insert into t_diary (diary_dt, place_cd, weather_cd, title, kiji, sagyo_flg, bojo_flg) values (@p0, 1, 7, 'Old', '', 0, 0)", #3/10/2026#)
        Dim f As wf_diary_entry = OpenEntry()
        f.Query(#3/10/2026#, "1", 1)
        Using d As New Dialogs
            f.tb_title0.Text = "New"
            ' This save fails because the combo holds no value for weather 7.
            Click(f, "b_upd")
            f.cb_weather0.SelectedValue = 1
            ' A lone minus passes the key filter but is not a number, so the second save fails
            ' too.
            f.tb_maxon0.Text = "-"
            Click(f, "b_upd")
            Pump()
            ' There is one message per failed save and no success message, and the stored title
            ' stays Old.
            Assert.Equal(2, d.Messages.Count)
            Assert.DoesNotContain("更新しました。", d.Messages)
            Assert.Equal({"Old"}, Titles())
            ' The bad number is cleared before the form closes.
            f.tb_maxon0.Text = ""
            f.MdiParent.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Calendar_shows_the_month_of_a_date_set_in_another_year_in_any_culture()
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' en-GB writes dates day first, unlike the month-first literals elsewhere; the Finally
        ' puts the thread's culture back for the other tests.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Try
            Using c As New MDSCalendar
                Dim day As New Date(Today.Year - 1, 3, 10)
                Dim clicked As Date
                ' Records the date that the DateClicked event reports.
                AddHandler c.DateClicked, Sub(x As Date) clicked = x
                c.SelectedDate = day
                Dim days = c.pnButtons.Controls.OfType(Of MDSCalendar.CalButton).Where(Function(b) b.Enabled).ToList()
                ' The enabled buttons are exactly 1 to 31 March of last year, in order.
                Assert.Equal(Enumerable.Range(1, 31).Select(Function(i) New Date(day.Year, 3, i)), days.Select(Function(b) b.ButtonDate))
                Assert.Equal({day}, days.Where(Function(b) b.Selected).Select(Function(b) b.ButtonDate))
                ' Setting SelectedDate is expected to raise DateClicked with the same date.
                Assert.Equal({day, day}, {c.SelectedDate, clicked})
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub Right_panels_show_the_same_day_one_and_two_years_back()
        FreshDb()
        Masters()
        Entry(#2/28/2023#, 1, "one year", "")
        Entry(#2/28/2022#, 1, "two years", "")
        Dim f As wf_diary_entry = OpenEntry()
        f.Query(#2/29/2024#, "1", 1)
        ' 29 Feb 2024 has no entry itself; one and two years back fall on 28 Feb 2023 and 28 Feb
        ' 2022.
        Assert.Equal({"", "one year", "two years"}, {f.tb_title0.Text, f.tb_title1.Text, f.tb_title2.Text})
        Assert.Equal(#2/28/2022#, f.dtp_hiduke2.Value)
        ' A day with no entry keeps the field and shows the "none" weather.
        Assert.Equal({1, 1, 0}, {CInt(f.cb_place0.SelectedValue), CInt(f.cb_place1.SelectedValue), CInt(f.cb_weather0.SelectedValue)})
        f.MdiParent.Close()
    End Sub

    <Fact>
    Public Sub Number_boxes_take_digits_minus_and_one_dot_and_Enter_moves_on()
        FreshDb()
        Dim f As wf_diary_entry = OpenEntry()
        Dim refused = Function(text As String, c As Char) As Boolean
                          f.tb_maxon0.Text = text
                          Dim e As New KeyPressEventArgs(c)
                          CallPrivate(f, "tb_maxon0_KeyPress", f.tb_maxon0, e)
                          Return e.Handled
                      End Function
        ' Traced: a 5 after 1, a dot after 12 and backspace (8) are let through; a letter and a
        ' second dot are refused; a minus into an empty box is let through.
        Assert.Equal({False, False, False, True, True, False}, {refused("1", "5"c), refused("12", "."c), refused("12", ChrW(8)), refused("12", "a"c), refused("12.5", "."c), refused("", "-"c)})
        f.ActiveControl = f.tb_maxon0
        ' Enter (13) moves focus from tb_maxon0 to tb_minon0.
        CallPrivate(f, "conKeyPress", f.tb_maxon0, New KeyPressEventArgs(ChrW(13)))
        Assert.Same(f.tb_minon0, f.ActiveControl)
        f.MdiParent.Close()
    End Sub

    <Fact>
    Public Sub Search_lists_the_entries_in_the_range_that_hold_the_text()
        FreshDb()
        Masters()
        Entry(#12/15/2025#, 1, "Sowing", "seeds")
        Entry(#12/15/2026#, 2, "Seedlings", "")
        Entry(#12/16/2026#, 1, "Weeding", "rows")
        ' This entry falls outside the range once the end date is set to 4 Jan 2027, though its
        ' title holds the search text.
        Entry(#1/5/2027#, 1, "seed", "")
        Dim top As wf_top = OpenTop()
        Click(top, "b_search2")
        Dim s As wf_topsearch = Application.OpenForms.OfType(Of wf_topsearch).Single()
        s.hiduke1.Value = #12/1/2025#
        s.hiduke2.Value = #1/31/2027#
        ' Focus on the end date makes the calendar click below set hiduke2.
        s.hiduke2.Focus()
        Pump()
        s.MdsCalendar1.pnButtons.Controls.OfType(Of MDSCalendar.CalButton).Single(Function(b) b.Enabled AndAlso b.ButtonDate = #1/4/2027#).PerformClick()
        Assert.Equal(#1/4/2027#, s.hiduke2.Value)
        s.moji.Text = "seed"
        ' The expected rows are Sowing, through its article seeds, and Seedlings, through its
        ' title despite the capital S; Weeding has no match.
        Click(s, "b_search")
        ' The search form closes itself after filling the month list.
        Assert.True(s.IsDisposed)
        With top.FpSpread2_Sheet1
            Assert.Equal(2, .RowCount)
            Assert.Equal({"Sowing", "Seedlings"}, {.Cells(0, 2).Value, .Cells(1, 2).Value})
            ' The date button text is yyyy/MM/dd followed by the weekday; 15 Dec 2026 is a Tuesday
            ' (火).
            Assert.Equal("2026/12/15(火)", DirectCast(.Cells(1, 0).CellType, FarPoint.Win.Spread.CellType.ButtonCellType).Text)
        End With
        top.MdiParent.Close()
    End Sub
End Class
