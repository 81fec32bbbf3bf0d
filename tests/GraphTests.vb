Imports FarPoint.Win.Spread

Public Class GraphTests
    ''' <summary>
    ''' Weather is always 0 and sun goes into sitsudo; sun is Object so that DBNull.Value can be
    ''' passed for a missing value.
    ''' </summary>
    Private Shared Sub Entry(ByVal d As Date, ByVal place As Integer, ByVal max As Double, ByVal min As Double, ByVal sun As Object)
        Sql("insert into t_diary (diary_dt, place_cd, weather_cd, kion_max, kion_min, sitsudo) values (@p0, @p1, 0, @p2, @p3, @p4)",
            d, place, max, min, sun)
    End Sub

    Private Shared Sub ChooseField(ByVal g As farm_diary.ondoglaph, ByVal row As Integer)
        ' Clicks the given row of column 0 in the grid behind FpSpread1, then pumps messages.
        CallPrivate(Grid(g.FpSpread1), "OnCellClick", New DataGridViewCellEventArgs(0, row))
        Pump(50)
    End Sub

    <Fact>
    Public Sub A_fields_entries_in_the_range_fill_the_table_and_the_chart()
        FreshDb()
        Dim first As Date = New Date(Today.Year, Today.Month, 1)
        Sql("insert into m_place (place_cd, place_name) values (1, '畑'), (2, '田')")
        ' The rows are the day before this month, its first and last days, the first of next
        ' month, and one in field 2; only the first and last days are expected in the default
        ' range.
        Entry(first.AddDays(-1), 1, 15, 5, 2)
        Entry(first, 1, 20, 10, DBNull.Value)
        Entry(first.AddMonths(1).AddDays(-1), 1, 22, 12, 6)
        Entry(first.AddMonths(1), 1, 30, 20, 9)
        Entry(first.AddDays(3), 2, 40, 30, 9)
        Try
            Dim g As farm_diary.ondoglaph = OpenGraph("b_kion_glph")
            Assert.Equal({"畑", "田"}, {g.FpSpread1_Sheet1.Cells(0, 0).Text, g.FpSpread1_Sheet1.Cells(1, 0).Text})

            ChooseField(g, 0)
            Dim cells As FarPoint.Win.Spread.CellType.ButtonCellType = g.FpSpread1_Sheet1.Cells(0, 0).CellType
            ' The chosen field's button turns (224, 238, 238).
            Assert.Equal(Color.FromArgb(224, 238, 238).ToArgb, cells.ButtonColor.ToArgb)
            Assert.Equal(2, g.FpSpread2_Sheet1.RowCount)
            Assert.Equal("22", g.FpSpread2_Sheet1.Cells(1, 1).Text)
            ' The NULL sunshine of the first day shows as an empty cell.
            Assert.Equal("", g.FpSpread2_Sheet1.Cells(0, 3).Text)
            Assert.True(Double.IsNaN(g.Chart1.Value(0, 0)))
            ' Value(series, point): series 0 is sunshine, 1 the maximum, 2 the minimum, and the
            ' NULL sunshine reads as NaN.
            Assert.Equal({20.0, 10.0, 6.0, 22.0, 12.0}, {g.Chart1.Value(1, 0), g.Chart1.Value(2, 0), g.Chart1.Value(0, 1), g.Chart1.Value(1, 1), g.Chart1.Value(2, 1)})
            ' Legend 0 is the first point's date in yyyy/MM/dd.
            Assert.Equal(first.ToString("yyyy/MM/dd"), g.Chart1.Legend(0))
            Assert.Equal({"日照時間", "最高気温", "最低気温"}, {g.Chart1.SerLeg(0), g.Chart1.SerLeg(1), g.Chart1.SerLeg(2)})

            ' A wider range from the month before; the chart keeps no point of the earlier query.
            g.FpSpread3_Sheet1.Cells(0, 1).Text = first.AddDays(-1).Year.ToString
            g.FpSpread3_Sheet1.Cells(0, 3).Text = first.AddDays(-1).Month.ToString
            ' Row 0, column 3 of FpSpread3 is the month combo that was just changed.
            CallPrivate(g, "FpSpread3_ComboCloseUp", g.FpSpread3, New EditorNotifyEventArgs(g.FpSpread3, 0, 3))
            Assert.Equal(3, g.FpSpread2_Sheet1.RowCount)
            Assert.Equal({15.0, 20.0, 22.0}, {g.Chart1.Value(1, 0), g.Chart1.Value(1, 1), g.Chart1.Value(1, 2)})
            ' There are only three dates now, so point 3 holds no value.
            Assert.True(Double.IsNaN(g.Chart1.Value(1, 3)))

            ChooseField(g, 1)
            Assert.Equal(1, g.FpSpread2_Sheet1.RowCount)
            ' Choosing field 2 gives one row and puts field 1's button back to the Control colour.
            Assert.Equal(Color.FromKnownColor(KnownColor.Control).ToArgb, cells.ButtonColor.ToArgb)
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub Export_saves_the_table_as_csv_whatever_the_case_of_the_extension()
        FreshDb()
        Sql("insert into m_place (place_cd, place_name) values (1, '畑')")
        ' The values 21.5, 9 and 4 are expected back as 21.5,9,4 in the CSV line.
        Entry(Today, 1, 21.5, 9, 4)
        Dim csv As String = IO.Path.Combine(IO.Path.GetTempPath(), "ondo_test.csv")
        Dim upper As String = IO.Path.Combine(IO.Path.GetTempPath(), "ondo_test2.CSV")
        ' File.Delete does nothing for a missing file, so this is fine on a first run and clears
        ' earlier runs otherwise.
        IO.File.Delete(csv)
        IO.File.Delete(upper)
        Try
            Dim g As farm_diary.ondoglaph = OpenGraph("b_kion_glph")
            ChooseField(g, 0)
            Using d As New Dialogs
                d.Files.Enqueue(csv)
                Click(g, "Button1")
                d.Files.Enqueue(upper)
                Click(g, "Button1")
            End Using
            Assert.Equal(Today.ToString("yyyy/MM/dd") & ",21.5,9,4", IO.File.ReadAllText(csv).Trim())
            ' The .CSV name is expected to get the same content as the .csv one.
            Assert.Equal(IO.File.ReadAllText(csv), IO.File.ReadAllText(upper))
        Finally
            CloseAll()
        End Try
    End Sub
End Class
