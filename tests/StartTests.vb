''' <summary>
''' Starts the program after a first-day trial check and expects the month list to hold one row per
''' day of the current month. It then closes everything through b_sysclose, with the trial notice as
''' the only message.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub Start_behind_the_trial_check_opens_the_month_list()
        FreshDb()
        Using d As New Dialogs
            Dim mdi As farm_diary.f_mdi = Start()
            Dim top As farm_diary.wf_top = TopOf(mdi)
            Assert.Equal(Date.DaysInMonth(Now.Year, Now.Month), top.FpSpread2_Sheet1.RowCount)
            Click(top, "b_sysclose")
            Pump()
            Assert.True(mdi.IsDisposed)
            Assert.Equal({"あと、30日間使用できます。"}, d.Messages)
        End Using
    End Sub
End Class
