''' <summary>
''' Starts the application only after two checks. It refuses to run when another process with the
''' same name already exists. It then runs taiken, a trial-period check that stores the first-run
''' date, encrypted, under two registry keys. Application.Run creates the main MDI form only when
''' taiken returns True.
''' </summary>
Module [global]
    <STAThread()>
    Sub Main()
        Dim pname As String
        Dim plist() As System.Diagnostics.Process

        '実行プロセス名を取得
        pname = System.Diagnostics.Process.GetCurrentProcess.ProcessName

        '同名プロセスの検索
        plist = System.Diagnostics.Process.GetProcessesByName(pname)

        '検索されたプロセス数を調べる
        If UBound(plist) > 0 Then
            MessageBox.Show("すでに起動しています")
            Application.Exit()
            Exit Sub

        End If

        If taiken() = False Then
            Application.Exit()
            Exit Sub
        End If
        Application.Run(New f_mdi)
    End Sub


    Private Function taiken()
        Dim mdg As New mdango
        Dim today As String
        Dim key1 As Microsoft.Win32.RegistryKey
        Dim key2 As Microsoft.Win32.RegistryKey
        Dim dt1 As DateTime
        Dim dt2 As DateTime
        Dim str1, str2 As String


        key1 = Microsoft.Win32.Registry.CurrentUser.OpenSubKey( _
        "Software\taiken\nissi", True)
        today = Date.Today.ToString
        key2 = Microsoft.Win32.Registry.CurrentUser.OpenSubKey( _
        "Software\synemex\nissi", True)
        str1 = ""
        '１回目の起動のとき、レジストリーに書き込む
        If IsNothing(key1) Then
            key1 = Microsoft.Win32.Registry.CurrentUser.
                CreateSubKey("Software\taiken\nissi")
            str1 = mdango.EncryptString(today, "ENCRYPTION_KEY_1")
            key1.SetValue("taiken", str1)
            If IsNothing(key2) Then
                str2 = ""
                key2 = Microsoft.Win32.Registry.CurrentUser.
                    CreateSubKey("Software\synemex\nissi")
                str2 = mdango.EncryptString(today, "ENCRYPTION_KEY_2")
                key2.SetValue("taiken", str2)
            Else
                key2 = Microsoft.Win32.Registry.CurrentUser.
                    CreateSubKey("Software\synemex\nissi")
                str2 = mdango.EncryptString(today, "ENCRYPTION_KEY_2")
                key2.SetValue("taiken", str2)
            End If
        End If

        key2 = Microsoft.Win32.Registry.CurrentUser.OpenSubKey( _
        "Software\synemex\nissi", True)
        ' If only the second key is missing, it is recreated with today's date, and the later
        ' equality check then passes only when the first key also holds today.
        If IsNothing(key2) Then
            str2 = ""
            key2 = Microsoft.Win32.Registry.CurrentUser.
                CreateSubKey("Software\synemex\nissi")
            str2 = mdango.EncryptString(today, "ENCRYPTION_KEY_2")
            key2.SetValue("taiken", str2)
        End If
        '１回目に起動されてから、何日後の起動かを調べる

        str1 = key1.GetValue("taiken")
        str2 = key2.GetValue("taiken")

        ' Any failure to decrypt or parse either stored value ends the check with False.
        Try
            dt1 = Date.Parse(mdango.DecryptString(str1, "ENCRYPTION_KEY_1"))
            dt2 = Date.Parse(mdango.DecryptString(str2, "ENCRYPTION_KEY_2"))

        Catch ex As Exception
            MsgBox("体験版の使用期限が切れています。")
            key2.Close()
            key1.Close()
            Return False
        End Try

        If Date.Compare(dt2, dt1) <> 0 Then
            MsgBox("体験版の使用期限が切れています。")
            key2.Close()
            key1.Close()
            Return False
        End If

        If Date.Compare(dt2, Date.Today) > 0 Then
            MsgBox("体験版の使用期限が切れています。")
            key2.Close()
            key1.Close()
            Return False
        End If

        ' Example: a first-run date ten days ago gives Days = 10 and reports 20 days left. At
        ' exactly 30 days the check still passes and reports 0, while 31 fails.
        Dim dt3 As TimeSpan = Date.Today.Subtract(dt2)

        If dt3.Days > 30 Or dt3.Days < 0 Then
            MsgBox("体験版の使用期限が切れています。")
            key2.Close()
            key1.Close()
            Return False
        End If

        MsgBox("あと、" & (30 - dt3.Days).ToString & "日間使用できます。")
        key2.Close()
        key1.Close()
        Return True


    End Function


End Module
