''' <summary>
''' MDIウィンドウ！！　すべてのMDIとなる！
''' </summary>
''' <remarks></remarks>
Public Class f_mdi

    ''' <summary>
    ''' Each child form gets MdiParent before Show, so the menu form and wf_top both open inside
    ''' this window as soon as it is created.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。
        Dim menu As New f_menu()
        menu.MdiParent = Me
        menu.Show()
        Dim wf As New wf_top()
        wf.MdiParent = Me
        wf.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        ' The help file is named with no directory.
        System.Windows.Forms.Help.ShowHelp(Me, "農業日誌システム.chm", HelpNavigator.Topic)
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        ' Shown modally with this form as owner, so the main window is blocked until the dialog
        ' closes.
        Dim vinfo As New versioninfo()
        vinfo.ShowDialog(Me)
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        ' The database is taken to be diary.mdb in the folder holding the running assembly, and
        ' the backup copies that file.
        Dim dbfile As String = IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
        dbfile = dbfile + "\diary.mdb"

        Me.sfd_backup.DefaultExt = "mdk"
        Me.sfd_backup.Filter = "日誌バックアップファイル|*.mdk|すべてのファイル|*.*"
        ' The suggested name is the database path with its extension swapped, so C:\app\diary.mdb
        ' is offered as C:\app\diary.mdk.
        Me.sfd_backup.FileName = System.IO.Path.ChangeExtension(dbfile, ".mdk")
        Me.sfd_backup.InitialDirectory = System.IO.Path.GetDirectoryName(dbfile)
        Dim r As DialogResult = Me.sfd_backup.ShowDialog()
        Dim backupStr As String
        If r = DialogResult.OK Then
            backupStr = Me.sfd_backup.FileName
            Try
                ' The extension is forced to .mdk whatever the user typed, so "save.bak" becomes
                ' "save.mdk", and an existing backup is overwritten. Any failure, such as a locked
                ' or missing database, only shows the failure message.
                System.IO.File.Copy(dbfile, System.IO.Path.ChangeExtension(backupStr, ".mdk"), True)
                MessageBox.Show("バックアップが完了しました。")
            Catch ex As Exception
                MessageBox.Show("バックアップに失敗しました。")
            End Try

        End If
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        Me.ofd_fileopen.DefaultExt = "mdk"
        Me.ofd_fileopen.Filter = "日誌バックアップファイル|*.mdk|すべてのファイル|*.*"
        Dim r As DialogResult = Me.ofd_fileopen.ShowDialog()
        Dim backupStr As String
        If r = DialogResult.OK Then
            ' Restoring copies the chosen backup next to itself under the .mdb extension:
            ' D:\bk\diary.mdk becomes D:\bk\diary.mdb. It does not write to the database path used
            ' by the backup command.
            backupStr = Me.ofd_fileopen.FileName

            ' If that .mdb name is already taken, Yes lets the user pick another destination and
            ' No overwrites the existing file.
            If System.IO.File.Exists(System.IO.Path.ChangeExtension(backupStr, ".mdb")) Then
                If MessageBox.Show( _
                    "読込もうとするするファイルは既に存在しています。" & _
                       "読込み場所もしくはファイル名を変更しますか？", "", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    Me.sfd_backup.DefaultExt = "mdb"
                    Me.sfd_backup.Filter = "日誌ファイル|*.mdb|すべてのファイル|*.*"
                    Me.sfd_backup.FileName = System.IO.Path.ChangeExtension(backupStr, ".mdb")
                    r = Me.sfd_backup.ShowDialog()
                    Dim restoreStr As String
                    If r = DialogResult.OK Then
                        restoreStr = Me.sfd_backup.FileName
                        Try
                            ' Here too the extension is forced to .mdb and an existing file is
                            ' overwritten.
                            ' A file is not copied onto itself: the copy would empty it.
                            If String.Compare(System.IO.Path.GetFullPath(backupStr), System.IO.Path.GetFullPath(System.IO.Path.ChangeExtension(restoreStr, ".mdb")), True) = 0 Then Throw New System.IO.IOException()
                            System.IO.File.Copy(backupStr, System.IO.Path.ChangeExtension(restoreStr, ".mdb"), True)
                        Catch ex As Exception
                            MessageBox.Show("読み込みに失敗しました。")
                        End Try

                    End If
                Else
                    If MessageBox.Show("ファイルが上書きされますがよろしいですか？", "", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                        Try
                            ' Picking D:\bk\diary.mdb through the all-files filter gives the same
                            ' path as source and target, so the IOException sends control to the
                            ' failure message.
                            If String.Compare(System.IO.Path.GetFullPath(backupStr), System.IO.Path.GetFullPath(System.IO.Path.ChangeExtension(backupStr, ".mdb")), True) = 0 Then Throw New System.IO.IOException()
                            System.IO.File.Copy(backupStr, System.IO.Path.ChangeExtension(backupStr, ".mdb"), True)
                            MessageBox.Show("バックアップの読込が完了しました。")
                        Catch ex As Exception
                            MessageBox.Show("読み込みに失敗しました。")
                        End Try
                    Else
                        MessageBox.Show("バックアップの読み込みをキャンセルしました。")
                        Return
                    End If
                End If
            Else
                Try
                    ' A chosen file that already ends in .mdb, and exists, would have been caught
                    ' by the File.Exists test above. So here the source and target paths differ,
                    ' and no self-copy check is needed.
                    System.IO.File.Copy(backupStr, System.IO.Path.ChangeExtension(backupStr, ".mdb"), True)
                    MessageBox.Show("バックアップの読込が完了しました。")
                Catch ex As Exception
                    MessageBox.Show("読み込みに失敗しました。")
                End Try
            End If
        End If
    End Sub
End Class
