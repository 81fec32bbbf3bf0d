Imports farm_diary

''' <summary>
''' Known_dates_through_c_kyureki checks fixed days against c_kyureki's output, and
''' Lunar_dates_agree_with_the_framework_calendar checks every day of a span against the framework
''' calendar; both reuse one c_kyureki across several ChangeToKyureki calls.
''' </summary>
Public Class LunarTests

    <Fact>
    Public Sub Known_dates_through_c_kyureki()
        Dim k As New c_kyureki
        k.ChangeToKyureki(#12/31/2024#)
        ' 12/31/2024 is lunar 12/1 in a non-leap month, and GetKyureki5 gives the two solar terms
        ' of that Gregorian month as MM/dd and name.
        Assert.Equal("平月 12/1 赤口", k.GetKyureki2)
        Assert.Equal("12/07 大雪  12/21 冬至", k.GetKyureki5)
        ' Full moon of 2024/09/18 (02:34 UT).
        k.ChangeToKyureki(#9/18/2024#)
        Assert.Equal("平月 8/16 大安", k.GetKyureki2)
        ' GetKyureki3 is split on ':' and '%', and its second piece is read as a number, which
        ' must pass 99.5 on a full-moon day; the whole text is the failure message.
        Assert.True(CDbl(k.GetKyureki3.Split(":"c, "%"c)(1)) > 99.5, k.GetKyureki3)
        Assert.Contains("月相 : 15", k.GetKyureki4)
    End Sub

    <Fact>
    Public Sub Lunar_dates_agree_with_the_framework_calendar()
        Dim cal As New Globalization.JapaneseLunisolarCalendar
        Dim k As New c_kyureki
        Dim d As Date = #1/1/1990#
        ' Checks each day from 1990/01/01 to the end of 2048.
        Do While d.Year < 2049
            Dim era As Integer = cal.GetEra(d)
            Dim m As Integer = cal.GetMonth(d)
            Dim leap As Integer = cal.GetLeapMonth(cal.GetYear(d), era)
            ' In a leap year the framework numbers months 1 to 13, and GetLeapMonth gives the
            ' index of the repeated month; e.g. leap=3 makes m=3 "閏月 2" and m=4 "平月 3", so months
            ' at or after leap are shifted down by one.
            Dim want As String = If(leap = m, "閏月 ", "平月 ") & If(leap > 0 AndAlso m >= leap, m - 1, m) & "/" & cal.GetDayOfMonth(d)
            k.ChangeToKyureki(d)
            Dim got As String = k.GetKyureki2
            ' The word after the last space is cut from the program's text, and the date prefix
            ' makes a failure name the day.
            Assert.Equal(d.ToString("yyyy/MM/dd ") & want, d.ToString("yyyy/MM/dd ") & got.Substring(0, got.LastIndexOf(" ")))
            d = d.AddDays(1)
        Loop
    End Sub

    <Fact>
    Public Sub Kyureki_toggle_on_the_month_list()
        FreshDb()
        Sql("INSERT INTO t_diary (diary_dt, place_cd, title) VALUES ('2023-03-22 00:00:00', 0, @p0)", "種まき")
        Dim top As wf_top = OpenTop()
        top.FpSpread1_Sheet1.Cells(0, 1).Text = "2023"
        top.FpSpread1_Sheet1.Cells(0, 3).Text = "3"
        Click(top, "b_search")
        ' March 2023 gives one row per day.
        Assert.Equal(31, top.FpSpread2_Sheet1.RowCount)

        top.rb_kyureki_on.PerformClick()
        ' The DataGridView indexer takes column then row, so (0, 21) is the first column of
        ' 2023/03/22, the first day of a leap second month, and (2, 21) is that day's title.
        Assert.Equal("平月 2/10 大安", Grid(top.FpSpread2)(0, 0).Value)
        Assert.Equal("閏月 2/1 友引", Grid(top.FpSpread2)(0, 21).Value)
        Assert.Equal("種まき", Grid(top.FpSpread2)(2, 21).Value)

        ' A new month keeps the lunar view.
        top.FpSpread1_Sheet1.Cells(0, 3).Text = "4"
        Click(top, "b_search")
        ' The lunar view stays on after a new search: 2023/04/20 starts lunar month 3.
        Assert.Equal("平月 3/1 先負", Grid(top.FpSpread2)(0, 19).Value)

        top.rb_kyureki_off.PerformClick()
        ' With the lunar view off, the first column holds the date as CStr gives it, followed by
        ' the weekday in brackets.
        Assert.Equal(CStr(#4/20/2023#) & "(木)", Grid(top.FpSpread2)(0, 19).Value)
        ' Closing the MDI parent and pumping lets the windows go before the next test.
        top.MdiParent.Close()
        Pump()
    End Sub
End Class
