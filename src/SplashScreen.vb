' Borderless splash form shown while wf_top loads; SetLabel shows the program's title and version.
Public Class SplashScreen
    Inherits System.Windows.Forms.Form

    Private lbl_title As Label

    Public Sub New()
        MyBase.New()
        Me.lbl_title = New Label
        Me.lbl_title.Dock = DockStyle.Fill
        Me.lbl_title.TextAlign = ContentAlignment.MiddleCenter
        Me.lbl_title.Font = New Font(Me.Font.FontFamily, 14.0F, FontStyle.Bold)
        Me.Controls.Add(Me.lbl_title)
        Me.FormBorderStyle = FormBorderStyle.None
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ShowInTaskbar = False
        Me.BackColor = Color.White
        Me.ClientSize = New Size(360, 160)
    End Sub

    ''' <summary>
    ''' Refresh repaints the label at once instead of waiting for the message loop, so the text
    ''' appears even while the calling thread is still busy and not pumping messages.
    ''' </summary>
    Public Sub SetLabel()
        ' The title and the version go on two lines, and the centred alignment set in the
        ' constructor places both in the middle of the form.
        Me.lbl_title.Text = My.Application.Info.Title & vbCrLf & "Version " & My.Application.Info.Version.ToString()
        Me.lbl_title.Refresh()
    End Sub

End Class
