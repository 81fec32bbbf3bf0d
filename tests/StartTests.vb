Imports Microsoft.Win32

Public Class StartTests
    Private Shared ReadOnly Main As Type = GetType(farm_diary.f_mdi).Assembly.GetType("farm_diary.global")

    Public Shared Sub ClearTrial()
        Registry.CurrentUser.DeleteSubKeyTree("Software\taiken", False)
        Registry.CurrentUser.DeleteSubKeyTree("Software\synemex", False)
    End Sub

    ''' <summary>Runs the program's trial check; True when it lets the program start.</summary>
    Public Shared Function Trial(ByVal d As Dialogs) As Boolean
        Return CBool(CallPrivate(Main, "taiken"))
    End Function

    <Fact>
    Public Sub Start_behind_the_trial_check_opens_the_month_list()
        FreshDb()
        ClearTrial()
        Using d As New Dialogs
            Assert.True(Trial(d))
            Assert.Equal("あと、30日間使用できます。", d.Messages.Single())
            Dim mdi As New farm_diary.f_mdi
            mdi.Show()
            Pump()
            Dim top As farm_diary.wf_top = mdi.MdiChildren.OfType(Of farm_diary.wf_top).Single()
            Assert.Equal(Date.DaysInMonth(Now.Year, Now.Month), top.FpSpread2_Sheet1.RowCount)
            Click(top, "b_sysclose")
            Pump()
            Assert.True(mdi.IsDisposed)
            Assert.Empty(d.Messages.Skip(1))
        End Using
    End Sub
End Class
