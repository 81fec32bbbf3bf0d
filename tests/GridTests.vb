Imports farm_diary

Public Class GridTests

    ''' <summary>Picks an item in a combo cell as a user does: opens its editor, chooses, closes the list.</summary>
    Private Shared Sub Choose(ByVal fp As FarPoint.Win.Spread.FpSpread, ByVal c As Integer, ByVal item As String)
        Dim g As DataGridView = Grid(fp)
        g.Focus()
        g.CurrentCell = g.Rows(0).Cells(c)
        ' Combo cells need edit mode before their ComboBox exists as the EditingControl.
        If Not g.IsCurrentCellInEditMode Then Assert.True(g.BeginEdit(False))
        Dim cb As ComboBox = DirectCast(g.EditingControl, ComboBox)
        ' IndexOf gives -1 for a missing item, which clears the selection instead of failing.
        cb.SelectedIndex = cb.Items.IndexOf(item)
        ' Raises commit and then close, in the order a user's pick raises them.
        CallPrivate(cb, "OnSelectionChangeCommitted", EventArgs.Empty)
        CallPrivate(cb, "OnDropDownClosed", EventArgs.Empty)
        Pump(100)
    End Sub

    ''' <summary>Types text into a cell through the grid's editing control.</summary>
    Private Shared Sub Type(ByVal g As DataGridView, ByVal c As Integer, ByVal r As Integer, ByVal text As String)
        g.Focus()
        g.CurrentCell = g(c, r)
        Pump(100)
        If Not g.IsCurrentCellInEditMode Then g.BeginEdit(True)
        g.EditingControl.Text = text
        ' EndEdit must succeed, so a refused value fails the test here.
        Assert.True(g.EndEdit())
    End Sub

    Private Shared Sub Seed()
        FreshDb()
        Masters()
        ' Field 1 has 3 Feb and 29 Feb 2024, field 2 has 10 Feb, and 3 Feb 2023 feeds the
        ' last-year column.
        Entry(#2/3/2024#, 1, "田起こし", "田起こし")
        Entry(#2/29/2024#, 1, "畦塗り", "畦塗り")
        Entry(#2/10/2024#, 2, "大根", "大根")
        Entry(#2/3/2023#, 1, "去年", "去年")
    End Sub

    <Fact>
    Public Sub Month_list_follows_the_combos_with_a_row_a_day_and_its_entries()
        Seed()
        Dim top As wf_top = OpenTop()
        top.FpSpread1_Sheet1.Cells(0, 1).Text = "2024"
        Choose(top.FpSpread1, 3, "2")
        ' Leap February gives 29 rows; with no field chosen yet, the titles are blank.
        Assert.Equal(29, top.FpSpread2_Sheet1.RowCount)
        Assert.Equal("", Grid(top.FpSpread2)(2, 2).Value)
        Choose(top.FpSpread1, 6, "トマト")
        Dim sh As FarPoint.Win.Spread.SheetView = top.FpSpread2_Sheet1
        For i As Integer = 0 To 28
            Assert.Equal(#2/1/2024#.AddDays(i), CDate(sh.Cells(i, 5).Value))
            ' Columns 5 and 7 hold each row's date and place code, with the code as a Long.
            Assert.Equal(1L, CLng(sh.Cells(i, 7).Value))
        Next
        Dim g As DataGridView = Grid(top.FpSpread2)
        Assert.Equal(29, g.RowCount)
        ' Row 2 is 3 Feb: weather, title, article, then the title from 3 Feb 2023.
        Assert.Equal({"晴れ", "田起こし", "田起こし", "去年"}, {g(1, 2).Value, g(2, 2).Value, g(3, 2).Value, g(4, 2).Value})
        Assert.Equal("畦塗り", g(2, 28).Value)
        Assert.Equal("", g(2, 9).Value)
        Assert.Equal("トマト", sh.Cells(9, 6).Value)
        ' The date text is CStr of the date plus the weekday; 29 Feb 2024 is a Thursday (木).
        Assert.Equal(CStr(#2/29/2024#) & "(木)", g(0, 28).Value)
        Choose(top.FpSpread1, 6, "キュウリ")
        Assert.Equal("大根", Grid(top.FpSpread2)(2, 9).Value)
        ' Switching to キュウリ clears the 3 Feb title that belongs to トマト.
        Assert.Equal("", Grid(top.FpSpread2)(2, 2).Value)
        Choose(top.FpSpread1, 3, "3")
        Assert.Equal(31, top.FpSpread2_Sheet1.RowCount)
        top.MdiParent.Close()
        Pump()
    End Sub

    <Fact>
    Public Sub Master_rows_edited_and_added_in_the_grid_reach_the_dataset_and_the_table()
        Seed()
        Dim top As wf_top = OpenTop()
        Click(top, "b_plase")
        Dim wf As wf_place = top.MdiParent.MdiChildren.OfType(Of wf_place).Single()
        Dim g As DataGridView = Grid(wf.FpSpread1)
        Assert.Equal("キュウリ", g(1, 1).Value)
        Type(g, 1, 1, "畑地")
        Dim row As DataRow = wf.Ds_place.m_place.Select("place_cd = 2")(0)
        Assert.Equal("畑地", row("place_name"))
        ' The grid edit reaches the bound dataset row as Modified before any save.
        Assert.Equal(DataRowState.Modified, row.RowState)
        Click(wf, "BtnAddRow")
        Assert.Equal(3, Grid(wf.FpSpread1).RowCount)
        Type(g, 1, 2, "果樹園")
        Click(wf, "BtnUpd")
        ' The added row gets code 3, and the row with code 0 is left out of the check.
        Assert.Equal("1 トマト|2 畑地|3 果樹園", Sql("select place_cd, place_name from m_place where place_cd <> 0"))
        top.MdiParent.Close()
        Pump()
    End Sub
End Class
