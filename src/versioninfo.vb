' Version dialog (ヘルプ menu): the program's name and version from the assembly, and an OK button.
Public Class versioninfo
    Inherits System.Windows.Forms.Form

    Friend lbl_name As Label
    Friend lbl_version As Label
    Friend btn_ok As Button

    Public Sub New()
        MyBase.New()
        Me.lbl_name = New Label
        ' Both labels span x 16 to 304 inside the 320-pixel client width, and the button's right
        ' edge also ends at 304, so the margins match on both sides.
        Me.lbl_name.SetBounds(16, 16, 288, 24)
        Me.lbl_name.Text = My.Application.Info.Title
        Me.lbl_version = New Label
        Me.lbl_version.SetBounds(16, 44, 288, 24)
        Me.lbl_version.Text = "Version " & My.Application.Info.Version.ToString()
        Me.btn_ok = New Button
        Me.btn_ok.SetBounds(224, 80, 80, 26)
        Me.btn_ok.Text = "OK"
        ' With DialogResult set, clicking the button closes a form shown by ShowDialog and returns
        ' OK without a Click handler.
        Me.btn_ok.DialogResult = DialogResult.OK
        Me.Controls.AddRange(New Control() {Me.lbl_name, Me.lbl_version, Me.btn_ok})
        Me.AcceptButton = Me.btn_ok
        ' The same button serves as AcceptButton and CancelButton, so Enter and Esc both close the
        ' dialog with the OK result.
        Me.CancelButton = Me.btn_ok
        Me.Text = "バージョン情報"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        ' CenterParent takes effect when the dialog is shown modally with an owner.
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(320, 120)
    End Sub

End Class
