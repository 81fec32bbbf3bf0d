' File dialogs for wf_qrcode: each returns the chosen path, or "" when cancelled.
Public Class c_filesosa

    Public Function f_SaveFileDialog(ByVal filter As String, ByVal name As String) As String
        Using dlg As New SaveFileDialog
            Return ShowFileDialog(dlg, filter, name)
        End Using
    End Function

    Public Function f_OpenFileDialog(ByVal filter As String, ByVal name As String) As String
        Using dlg As New OpenFileDialog
            Return ShowFileDialog(dlg, filter, name)
        End Using
    End Function

    Private Function ShowFileDialog(ByVal dlg As FileDialog, ByVal filter As String, ByVal name As String) As String
        ' The callers' filters end in "|", which FileDialog.Filter refuses.
        dlg.Filter = filter.TrimEnd("|"c)
        dlg.FileName = name
        If dlg.ShowDialog() <> DialogResult.OK Then Return ""
        Return dlg.FileName
    End Function

End Class
