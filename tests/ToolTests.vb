Imports Microsoft.Win32

Public Class ToolTests
    Private Shared Function FarmName(Optional ByVal value As String = Nothing) As String
        ' The where clause turns a Nothing value into a no-op, so FarmName() only reads; the
        ' select expects a single m_farm row.
        Sql("update m_farm set farm_name = @p0 where @p0 is not null", value)
        Return Sql("select farm_name from m_farm")
    End Function

    <Fact>
    Public Sub Backup_then_restore_gives_back_the_data()
        FreshDb()
        ' The backup goes in the program's folder, beside diary.mdb.
        Dim mdk As String = IO.Path.Combine(Dir, "diary.mdk")
        If IO.File.Exists(mdk) Then IO.File.Delete(mdk)
        Using d As New Dialogs
            Dim mdi As farm_diary.f_mdi = Start()
            Try
                FarmName("backed up")
                ' The save dialog gets the mdk path, and MenuItem7 writes the backup.
                d.Files.Enqueue(mdk)
                mdi.MenuItem7.PerformClick()
                Assert.Equal("バックアップが完了しました。", d.Messages.Last())
                FarmName("changed")

                ' diary.mdb is beside the backup: No (keep the place), then No (do not overwrite).
                d.Files.Enqueue(mdk)
                d.Answers.Enqueue(DialogResult.No)
                d.Answers.Enqueue(DialogResult.No)
                ' MenuItem9 reads a backup back; its two questions take the queued answers in
                ' order, and the second No cancels, so the changed name stays.
                mdi.MenuItem9.PerformClick()
                Assert.Equal("バックアップの読み込みをキャンセルしました。", d.Messages.Last())
                Assert.Equal("changed", FarmName())

                d.Files.Enqueue(mdk)
                d.Answers.Enqueue(DialogResult.No)
                ' Answering Yes to the second question overwrites the data, bringing back the name
                ' saved before.
                d.Answers.Enqueue(DialogResult.Yes)
                mdi.MenuItem9.PerformClick()
                Assert.Equal("バックアップの読込が完了しました。", d.Messages.Last())
                Assert.Equal("backed up", FarmName())

                ' A backup that can't be read, locked or the .mdb itself, says so; the .mdb keeps its bytes.
                Dim other As String = IO.Path.Combine(Dir, "restore_test.mdk")
                IO.File.Copy(mdk, other, True)
                ' Without a .mdb beside this copy, the two questions are not asked and no answers
                ' are queued.
                IO.File.Delete(IO.Path.ChangeExtension(other, ".mdb"))
                ' FileShare.None keeps the restore from reading the copy, so it reports failure.
                Using IO.File.Open(other, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.None)
                    d.Files.Enqueue(other)
                    mdi.MenuItem9.PerformClick()
                End Using
                Assert.Equal("読み込みに失敗しました。", d.Messages.Last())
                IO.File.Copy(mdk, IO.Path.ChangeExtension(other, ".mdb"), True)
                d.Files.Enqueue(IO.Path.ChangeExtension(other, ".mdb"))
                d.Answers.Enqueue(DialogResult.No)
                d.Answers.Enqueue(DialogResult.Yes)
                ' Picking the .mdb itself, even with Yes to overwrite, fails too.
                mdi.MenuItem9.PerformClick()
                Assert.Equal("読み込みに失敗しました。", d.Messages.Last())
                ' The chosen .mdb still has the backup's bytes.
                Assert.Equal(IO.File.ReadAllBytes(mdk), IO.File.ReadAllBytes(IO.Path.ChangeExtension(other, ".mdb")))
            Finally
                ' Closing in Finally keeps a failed assertion from leaving forms open for the next
                ' test.
                CloseAll()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Writes the trial record that taiken reads: each date goes, encrypted with its own key, into
    ''' one of two registry keys, and the two dates may differ so that a mismatch can be tested.
    ''' </summary>
    Private Shared Sub Record(ByVal day1 As Date, ByVal day2 As Date)
        ClearTrial()
        Registry.CurrentUser.CreateSubKey("Software\taiken\nissi").SetValue("taiken", farm_diary.mdango.EncryptString(day1.ToString, "ENCRYPTION_KEY_1"))
        Registry.CurrentUser.CreateSubKey("Software\synemex\nissi").SetValue("taiken", farm_diary.mdango.EncryptString(day2.ToString, "ENCRYPTION_KEY_2"))
    End Sub

    <Fact>
    Public Sub Trial_check_records_the_first_day_counts_and_refuses()
        FreshDb()
        Using d As New Dialogs
            Try
                ClearTrial()
                ' With no record, the check stores today under both keys and allows 30 days.
                Assert.True(Trial())
                Assert.Equal("あと、30日間使用できます。", d.Messages.Last())
                Dim v1 As Object = Registry.CurrentUser.OpenSubKey("Software\taiken\nissi").GetValue("taiken")
                Dim v2 As Object = Registry.CurrentUser.OpenSubKey("Software\synemex\nissi").GetValue("taiken")
                Assert.Equal(Date.Today, Date.Parse(farm_diary.mdango.DecryptString(v1, "ENCRYPTION_KEY_1")))
                Assert.Equal(Date.Today, Date.Parse(farm_diary.mdango.DecryptString(v2, "ENCRYPTION_KEY_2")))

                ' A first day ten days back leaves 20 days.
                Record(Date.Today.AddDays(-10), Date.Today.AddDays(-10))
                Assert.True(Trial())
                Assert.Equal("あと、20日間使用できます。", d.Messages.Last())

                ' Three refused cases: 31 days back, past the 30 days; a first day in the future;
                ' and two records that differ by a day.
                For Each days As Date() In {New Date() {Date.Today.AddDays(-31), Date.Today.AddDays(-31)},
                                            New Date() {Date.Today.AddDays(1), Date.Today.AddDays(1)},
                                            New Date() {Date.Today, Date.Today.AddDays(-1)}}
                    Record(days(0), days(1))
                    ' Counting first lets each case check that it raised exactly one new message.
                    Dim n As Integer = d.Messages.Count
                    Assert.False(Trial())
                    Assert.Equal("体験版の使用期限が切れています。", d.Messages.Skip(n).Single())
                Next
            Finally
                ' Clearing the record lets a later Start see a first day.
                ClearTrial()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Help_menu_manual_runs_and_version_dialog_shows_name_and_version()
        FreshDb()
        Using d As New Dialogs
            Dim mdi As farm_diary.f_mdi = Start()
            Try
                ' No splash screen is left open once the main window is up.
                Assert.Empty(Application.OpenForms.OfType(Of farm_diary.SplashScreen))
                mdi.MenuItem3.PerformClick()
                Dim shown As String = Nothing
                ' Armed before MenuItem5 shows versioninfo modally, the handler reads both labels
                ' and closes the dialog with OK.
                OnDialog(Function(f) TypeOf f Is farm_diary.versioninfo, Sub(f)
                                                                            Dim v As farm_diary.versioninfo = DirectCast(f, farm_diary.versioninfo)
                                                                            shown = v.lbl_name.Text & "|" & v.lbl_version.Text
                                                                            v.btn_ok.PerformClick()
                                                                        End Sub)
                mdi.MenuItem5.PerformClick()
                Dim asm As Reflection.AssemblyName = GetType(farm_diary.f_mdi).Assembly.GetName()
                ' The dialog shows the program's assembly name, then "Version " and its assembly
                ' version.
                Assert.Equal(asm.Name & "|Version " & asm.Version.ToString, shown)
                Assert.Empty(Application.OpenForms.OfType(Of farm_diary.versioninfo))
            Finally
                CloseAll()
            End Try
        End Using
    End Sub
End Class
