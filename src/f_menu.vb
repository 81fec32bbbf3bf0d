Option Strict On

Partial Public Class f_menu

    ''' <summary>
    ''' Builds the menu form's controls; it does not set MdiParent, so the caller must do that
    ''' before the other handlers use Me.MdiParent.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Each click creates a new weather form as a child of this menu's MDI parent, so it opens
    ''' inside the main window, and repeated clicks open separate copies.
    ''' </summary>
    Private Sub b_weather_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_weather.Click
        Dim f As New wf_weather
        f.MdiParent = Me.MdiParent
        f.Show()
    End Sub

    Private Sub b_place_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_place.Click
        Dim f As New wf_place
        f.MdiParent = Me.MdiParent
        f.Show()
    End Sub

    Private Sub b_sysclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_sysclose.Click
        ' Closing the MDI parent ends the main window, which also closes this menu and every open
        ' child form.
        Me.MdiParent.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim f As New wf_bunrui
        f.MdiParent = Me.MdiParent
        f.Show()
    End Sub
End Class
