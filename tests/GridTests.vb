Imports farm_diary

Public Class GridTests

    Private Shared Function Grid(ByVal fp As FarPoint.Win.Spread.FpSpread) As DataGridView
        Pump(100)
        Return DirectCast(fp.Controls(0), DataGridView)
    End Function

    ''' <summary>Picks an item in a combo cell as a user does: opens its editor, chooses, closes the list.</summary>
    Private Shared Sub Choose(ByVal fp As FarPoint.Win.Spread.FpSpread, ByVal c As Integer, ByVal item As String)
        Dim g As DataGridView = Grid(fp)
        g.Focus()
        g.CurrentCell = g.Rows(0).Cells(c)
        If Not g.IsCurrentCellInEditMode Then Assert.True(g.BeginEdit(False))
        Dim cb As ComboBox = DirectCast(g.EditingControl, ComboBox)
        cb.SelectedIndex = cb.Items.IndexOf(item)
        CallPrivate(cb, "OnSelectionChangeCommitted", EventArgs.Empty)
        CallPrivate(cb, "OnDropDownClosed", EventArgs.Empty)
        Pump(100)
    End Sub

    Private Shared Function Scalar(ByVal sql As String) As Object
        Dim db As New c_dbinfo
        db.f_dbinfo()
        Return db.GetScalar(sql)
    End Function

    Private Shared Function OpenTop() As wf_top
        Dim mdi As New f_mdi
        mdi.Show()
        Pump()
        Return mdi.MdiChildren.OfType(Of wf_top).Single()
    End Function

    Private Shared Sub Seed()
        FreshDb()
        Sql("INSERT INTO m_place (place_cd, place_name) VALUES (1, '田んぼ'), (2, '畑')")
        Sql("INSERT INTO m_weather (weather_cd, weather_name) VALUES (1, '晴れ')")
        For Each e As String() In {New String() {"2024-02-03", "1", "田起こし"}, New String() {"2024-02-29", "1", "畦塗り"},
                                   New String() {"2024-02-10", "2", "大根"}, New String() {"2023-02-03", "1", "去年"}}
            Sql("INSERT INTO t_diary (diary_dt, place_cd, weather_cd, title, kiji) VALUES (@p0, @p1, 1, @p2, @p2)", e(0) & " 00:00:00", CInt(e(1)), e(2))
        Next
    End Sub

    <Fact>
    Public Sub Month_list_fills_every_day_with_the_entries_in_place()
        Seed()
        Dim top As wf_top = OpenTop()
        top.FpSpread1_Sheet1.Cells(0, 1).Text = "2024"
        top.FpSpread1_Sheet1.Cells(0, 3).Text = "2"
        top.FpSpread1_Sheet1.Cells(0, 6).Text = "田んぼ"
        Click(top, "b_search")
        Dim sh As FarPoint.Win.Spread.SheetView = top.FpSpread2_Sheet1
        Assert.Equal(29, sh.RowCount)
        For i As Integer = 0 To 28
            Assert.Equal(#2/1/2024#.AddDays(i), CDate(sh.Cells(i, 5).Value))
            Assert.Equal(1L, CLng(sh.Cells(i, 7).Value))
        Next
        Dim g As DataGridView = Grid(top.FpSpread2)
        Assert.Equal(29, g.RowCount)
        Assert.Equal({"晴れ", "田起こし", "田起こし", "去年"}, {g(1, 2).Value, g(2, 2).Value, g(3, 2).Value, g(4, 2).Value})
        Assert.Equal("畦塗り", g(2, 28).Value)
        Assert.Equal("", g(2, 9).Value)
        Assert.Equal(CStr(#2/29/2024#) & "(木)", g(0, 28).Value)
        top.MdiParent.Close()
        Pump()
    End Sub

    <Fact>
    Public Sub Combo_choices_change_the_month_list()
        Seed()
        Dim top As wf_top = OpenTop()
        top.FpSpread1_Sheet1.Cells(0, 1).Text = "2024"
        Choose(top.FpSpread1, 3, "2")
        Assert.Equal(29, top.FpSpread2_Sheet1.RowCount)
        Assert.Equal("", Grid(top.FpSpread2)(2, 2).Value)
        Choose(top.FpSpread1, 6, "田んぼ")
        Assert.Equal("田起こし", Grid(top.FpSpread2)(2, 2).Value)
        Choose(top.FpSpread1, 6, "畑")
        Assert.Equal("大根", Grid(top.FpSpread2)(2, 9).Value)
        Assert.Equal("", Grid(top.FpSpread2)(2, 2).Value)
        Choose(top.FpSpread1, 3, "3")
        Assert.Equal(31, top.FpSpread2_Sheet1.RowCount)
        top.MdiParent.Close()
        Pump()
    End Sub

    <Fact>
    Public Sub Master_name_edited_in_its_grid_reaches_the_dataset_and_the_table()
        Seed()
        Dim top As wf_top = OpenTop()
        Click(top, "b_plase")
        Dim wf As wf_place = top.MdiParent.MdiChildren.OfType(Of wf_place).Single()
        Dim g As DataGridView = Grid(wf.FpSpread1)
        Assert.Equal("畑", g(1, 1).Value)
        g.Focus()
        g.CurrentCell = g(1, 1)
        Pump(100)
        If Not g.IsCurrentCellInEditMode Then g.BeginEdit(True)
        g.EditingControl.Text = "畑地"
        Assert.True(g.EndEdit())
        Dim row As DataRow = wf.Ds_place.m_place.Select("place_cd = 2")(0)
        Assert.Equal("畑地", row("place_name"))
        Assert.Equal(DataRowState.Modified, row.RowState)
        Click(wf, "BtnUpd")
        Assert.Equal("畑地", Scalar("select place_name from m_place where place_cd = 2"))
        top.MdiParent.Close()
        Pump()
    End Sub

    <Fact>
    Public Sub Master_rows_added_and_removed_in_the_grid_reach_the_table()
        Seed()
        Dim top As wf_top = OpenTop()
        Click(top, "b_plase")
        Dim wf As wf_place = top.MdiParent.MdiChildren.OfType(Of wf_place).Single()
        Using d As New Dialogs
            Click(wf, "BtnAddRow")
            Dim g As DataGridView = Grid(wf.FpSpread1)
            Assert.Equal(3, g.RowCount)
            g.CurrentCell = g(1, 2)
            g.BeginEdit(True)
            g.EditingControl.Text = "果樹園"
            g.EndEdit()
            Click(wf, "BtnUpd")
            Assert.Equal(3L, CLng(Scalar("select place_cd from m_place where place_name = '果樹園'")))
            wf.Close()
            Click(top, "b_plase")
            wf = top.MdiParent.MdiChildren.OfType(Of wf_place).Single()

            ' 畑 has an entry: refused. The new row has none: removed.
            wf.FpSpread1_Sheet1.SetActiveCell(1, 1)
            Click(wf, "BtnDelRow")
            Assert.Equal("このデータはすでに、日誌入力がされています。", d.Messages.Single())
            wf.FpSpread1_Sheet1.SetActiveCell(2, 1)
            Click(wf, "BtnDelRow")
            Click(wf, "BtnUpd")
            Assert.Equal(2, Grid(wf.FpSpread1).RowCount)
            Assert.Equal(0L, CLng(Scalar("select count(*) from m_place where place_cd = 3")))
        End Using
        top.MdiParent.Close()
        Pump()
    End Sub
End Class
