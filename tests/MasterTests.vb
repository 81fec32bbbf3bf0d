
''' <summary>The crops/fields, weather and classification masters, opened from wf_top and f_menu.</summary>
Public Class MasterTests
    ''' <summary>
    ''' Message expected when deleting a row whose code t_diary already uses.
    ''' </summary>
    Private Const Used As String = "このデータはすでに、日誌入力がされています。"
    ''' <summary>
    ''' Message expected when a second unsaved row is added.
    ''' </summary>
    Private Const OneNew As String = "新規行は1行しか追加できません。"

    ''' <summary>Clicks a button on owner and returns the master form it opens in the MDI parent.</summary>
    Private Shared Function Open(Of T As Form)(ByVal mdi As farm_diary.f_mdi, ByVal owner As Type, ByVal button As String) As T
        ' The owner must be the only open MDI child of exactly that type.
        Click(mdi.MdiChildren.Single(Function(f) f.GetType Is owner), button)
        Pump()
        Return mdi.MdiChildren.OfType(Of T).Single()
    End Function

    ''' <summary>Codes 1 "used" (an entry has it as its field and its weather) and 2 "old" in m_place or m_weather.</summary>
    Private Shared Sub Seed(ByVal master As String)
        FreshDb()
        ' The diary entry points both place_cd and weather_cd at code 1, so the same seed makes
        ' code 1 used in either master.
        Sql("insert into m_" & master & " values (1, 'used', null), (2, 'old', null)")
        Sql("insert into t_diary (diary_dt, place_cd, weather_cd) values ('2026-01-01 00:00:00', 1, 1)")
    End Sub

    <Fact>
    Public Sub Place_master_refuses_a_used_code_and_writes_add_edit_delete()
        Seed("place")
        Using d As New Dialogs, mdi As farm_diary.f_mdi = OpenMdi()
            Dim f As farm_diary.wf_place = Open(Of farm_diary.wf_place)(mdi, GetType(farm_diary.wf_top), "b_plase")
            Dim sh As FarPoint.Win.Spread.SheetView = f.FpSpread1_Sheet1
            Assert.Equal(2, sh.RowCount)
            sh.SetActiveCell(0, 1)
            ' Row 0 holds code 1, which is used, so the delete is refused with Used and the row
            ' stays.
            Click(f, "BtnDelRow")
            sh.Cells(1, 1).Text = "renamed"
            Click(f, "BtnAddRow")
            sh.Cells(2, 1).Text = "new1"
            ' Row 2 is still unsaved, so this second add is refused with OneNew.
            Click(f, "BtnAddRow")
            Click(f, "BtnUpd")
            ' Each row is code, name and whether koshin_dt is set: only the edited row gets a
            ' date, the new row takes the next code 3 without one, and the used row is untouched.
            Assert.Equal("1 used 0|2 renamed 1|3 new1 0", Sql("select place_cd, place_name, koshin_dt is not null from m_place where place_cd <> 0"))
            ' After 更新 the saved row holds its code: it can be deleted and a further row added.
            sh.SetActiveCell(2, 1)
            Click(f, "BtnDelRow")
            Click(f, "BtnAddRow")
            sh.Cells(2, 1).Text = "new2"
            Click(f, "BtnUpd")
            Assert.Equal("used|renamed|new2", Sql("select group_concat(place_name, '|') from m_place where place_cd <> 0"))
            ' Only the refused delete and the refused add speak; the later delete, add and saves
            ' are silent.
            Assert.Equal({Used, OneNew}, d.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub Weather_master_refuses_used_and_code_0_rows_and_writes_add_edit_delete()
        Seed("weather")
        Using d As New Dialogs, mdi As farm_diary.f_mdi = OpenMdi()
            Dim f As farm_diary.wf_weather = Open(Of farm_diary.wf_weather)(mdi, GetType(farm_diary.wf_top), "b_weather")
            Dim sh As FarPoint.Win.Spread.SheetView = f.FpSpread1_Sheet1
            sh.SetActiveCell(0, 1)
            Click(f, "BtnDelRow")
            Click(f, "BtnAddRow")
            sh.Cells(2, 1).Text = "snow"
            ' The unsaved row has no code yet: it reads as code 0.
            Click(f, "BtnDelRow")
            sh.Cells(1, 1).Text = "rain"
            Click(f, "BtnUpd")
            Assert.Equal("1 used 0|2 rain 1|3 snow 0", Sql("select weather_cd, weather_name, koshin_dt is not null from m_weather where weather_cd <> 0"))
            sh.SetActiveCell(2, 1)
            Click(f, "BtnDelRow")
            Click(f, "BtnUpd")
            ' Code 3 is deleted, while code 1 stays because its delete was refused.
            Assert.Equal("1|2", Sql("select group_concat(weather_cd, '|') from m_weather where weather_cd <> 0"))
            Assert.Equal({Used, "このデータは削除できません。"}, d.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub Bunrui_master_from_the_menu_takes_its_code_and_writes_add_edit_delete()
        FreshDb()
        Sql("insert into m_bunrui values ('A01', 'one', null)")
        Using d As New Dialogs, mdi As farm_diary.f_mdi = OpenMdi()
            ' Button1 on f_menu opens wf_bunrui.
            Dim f As farm_diary.wf_bunrui = Open(Of farm_diary.wf_bunrui)(mdi, GetType(farm_diary.f_menu), "Button1")
            Dim sh As FarPoint.Win.Spread.SheetView = f.FpSpread1_Sheet1
            Click(f, "BtnAddRow")
            ' Unlike the place and weather masters, the bunrui code is typed by hand in column 0.
            sh.Cells(1, 0).Text = "B02"
            sh.Cells(1, 1).Text = "two"
            sh.Cells(0, 1).Text = "uno"
            Click(f, "BtnUpd")
            ' The edited A01 gets koshin_dt; the new B02 does not.
            Assert.Equal("A01 uno 1|B02 two 0", Sql("select bunrui_cd, bunrui_name, koshin_dt is not null from m_bunrui"))
            sh.SetActiveCell(0, 1)
            Click(f, "BtnDelRow")
            Click(f, "BtnUpd")
            Assert.Equal("B02 two", Sql("select bunrui_cd, bunrui_name from m_bunrui"))
            ' Here each 更新 confirms itself, one message per save.
            Assert.Equal({"更新しました。", "更新しました。"}, d.Messages)
        End Using
    End Sub
End Class
