
''' <summary>Test data written straight into diary.mdb beside the program.</summary>
Public Module DiaryData
    ''' <summary>Fields トマト (1) and キュウリ (2), weather 晴れ (1).</summary>
    Public Sub Masters()
        ' Place codes 1 and 2 and weather code 1 are the values later tests select and assert. For
        ' example, choosing トマト is expected to give SelectedValue 1.
        Sql("insert into m_place (place_cd, place_name) values (1, 'トマト'), (2, 'キュウリ')")
        Sql("insert into m_weather (weather_cd, weather_name) values (1, '晴れ')")
    End Sub

    Public Sub Entry(ByVal day As Date, ByVal place As Integer, ByVal title As String, ByVal kiji As String)
        ' Weather is always 1 and both flags 0 here, so a test that needs another weather writes
        ' its own insert. The values bind to @p0 to @p3 in order: day, place, title, kiji.
        Sql("insert into t_diary (diary_dt, place_cd, weather_cd, title, kiji, sagyo_flg, bojo_flg) values (@p0, @p1, 1, @p2, @p3, 0, 0)", day, place, title, kiji)
    End Sub

    ''' <summary>Reads through the program's own c_dbinfo.</summary>
    Public Function Rows(ByVal sql As String) As DataRowCollection
        ' Each call makes a new c_dbinfo and runs f_dbinfo before GetDataSet, so reads go through
        ' the program's own connection settings; only the first table's rows are returned.
        Dim db As New farm_diary.c_dbinfo
        db.f_dbinfo()
        Return db.GetDataSet(sql, "t").Tables(0).Rows
    End Function
End Module

Public Class DbTests

    <Fact>
    Public Sub Entry_form_row_reads_back_with_its_date_numbers_and_flags()
        FreshDb()
        Masters()
        Dim f As New farm_diary.wf_diary_entry
        f.Show()
        Pump()
        ' VB date literals are month/day/year whatever the culture, so this is 5 March 2026.
        f.dtp_hiduke0.Value = #3/5/2026#
        f.cb_place0.SelectedValue = 1
        f.cb_weather0.SelectedValue = 1
        f.tb_title0.Text = "It's planted"
        f.tb_maxon0.Text = "18.5"
        f.tb_minon0.Text = "-2"
        f.cb_sagyo0.Checked = True
        ' Saves the panel directly, with no button click and no message box.
        CallPrivate(f, "wf_update")
        Dim r As DataRow = Rows("select * from t_diary").Cast(Of DataRow).Single()
        Assert.Equal(#3/5/2026#, r("diary_dt"))
        Assert.Equal({1, 1}, {CInt(r("place_cd")), CInt(r("weather_cd"))})
        Assert.Equal("It's planted", r("title"))
        ' The texts 18.5 and -2 are stored as numbers; humidity was left blank and must come back
        ' as NULL.
        Assert.Equal({18.5, -2.0}, {CDbl(r("kion_max")), CDbl(r("kion_min"))})
        Assert.True(IsDBNull(r("sitsudo")))
        Assert.Equal({True, False}, {CBool(r("sagyo_flg")), CBool(r("bojo_flg"))})
        f.Dispose()
    End Sub

    <Fact>
    Public Sub Year_month_and_CDate_in_the_given_SQL()
        FreshDb()
        Dim years As New farm_diary.diary_year
        Dim db As New farm_diary.c_dbinfo
        db.f_dbinfo()
        years.SetDb(db)
        years.f_get_diaryyear()
        ' With no entries the list is last year, this year and next year.
        Assert.Equal({CStr(Today.Year - 1), CStr(Today.Year), CStr(Today.Year + 1)}, years.GetYearList.Cast(Of String))
        Entry(#12/31/2023#, 1, "a", "")
        Entry(#1/1/2025#, 1, "b", "")
        years.f_get_diaryyear()
        ' With entries in 2023 and 2025 the expected list runs from 2022 to 2026, one year past
        ' each end.
        Assert.Equal({"2022", "2023", "2024", "2025", "2026"}, years.GetYearList.Cast(Of String))
        Assert.Equal("b", Rows("select title from t_diary where year(diary_dt) = 2025 and month(diary_dt) = 1")(0)("title"))
        ' CDate reads date text in the current culture, as the code builds it.
        Dim sql As String = "select title from t_diary where diary_dt between CDate(""" & #12/31/2023# & """) and CDate(""" & #12/31/2024# & """)"
        ' BETWEEN is inclusive, so the 31 Dec 2023 row matches and the 1 Jan 2025 row falls
        ' outside.
        Assert.Equal("a", Rows(sql).Cast(Of DataRow).Single()("title"))
        ' No matching row yields Nothing rather than an empty string.
        Assert.Null(db.GetScalar("select title from t_diary where place_cd = 9"))
    End Sub

    <Fact>
    Public Sub Previous_years_article_comes_through_c_diary_1ago()
        FreshDb()
        Entry(#12/15/2025#, 1, "", "old")
        Entry(#12/15/2026#, 1, "", "new")
        Entry(#12/15/2026#, 2, "", "other field")
        Entry(#2/29/2024#, 1, "", "leap day")
        Entry(#2/28/2025#, 1, "", "")
        Dim sql As String = "SELECT t_diary.kiji, c_diary_1ago.kiji AS ago FROM t_diary LEFT JOIN c_diary_1ago ON (t_diary.place_cd = c_diary_1ago.place_cd) AND (t_diary.diary_dt = c_diary_1ago.diary_dt) ORDER BY t_diary.place_cd, t_diary.diary_dt"
        ' Keyed by kiji, which is distinct in every row here, so ToDictionary meets no duplicate
        ' key.
        Dim ago = Rows(sql).Cast(Of DataRow).ToDictionary(Function(r) CStr(r("kiji")), Function(r) r("ago"))
        Assert.Equal("old", ago("new"))
        ' The view lines the 2024 leap-day entry up with 28 Feb 2025, the row with the empty
        ' article.
        Assert.Equal("leap day", ago(""))
        ' Place 2 has no entry a year earlier, so the left join gives NULL.
        Assert.True(IsDBNull(ago("other field")))
    End Sub
End Class
