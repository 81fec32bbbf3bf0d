''' <summary>
''' マスタ画面の基底フォーム：p_main に一覧、p_footer に行追加・行削除・更新・閉じるのボタン。
''' </summary>
Public Class wf_anc1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Protected WithEvents lets derived master forms put their grid in p_main and still reach the
    ''' footer buttons.
    ''' </summary>
    Protected WithEvents p_main As New Panel
    Protected WithEvents p_footer As New Panel
    Protected WithEvents BtnAddRow As New Button
    Protected WithEvents BtnDelRow As New Button
    Protected WithEvents BtnUpd As New Button
    Protected WithEvents BtnClose As New Button
    Private del_flg As Boolean

    Public Sub New()
        MyBase.New()
        Me.p_footer.Dock = DockStyle.Bottom
        Me.p_footer.Height = 56
        Me.p_main.Dock = DockStyle.Fill
        Dim btns() As Button = {Me.BtnAddRow, Me.BtnDelRow, Me.BtnUpd, Me.BtnClose}
        Dim labels() As String = {"行追加", "行削除", "更新", "閉じる"}
        For i As Integer = 0 To btns.Length - 1
            btns(i).Text = labels(i)
            btns(i).Size = New Size(96, 32)
            ' The buttons sit at x = 8 + i*104 (8, 112, 216, 320), which leaves an 8-pixel gap
            ' between 96-wide buttons. y = 12 centres the 32-pixel height in the 56-pixel footer.
            btns(i).Location = New Point(8 + i * 104, 12)
            Me.p_footer.Controls.Add(btns(i))
        Next
        ' Order matters: docking is laid out from the last-added control backwards. Because the
        ' footer is added after p_main, it docks to the bottom first and p_main fills what is
        ' left. Reversing the order would let p_main cover the footer.
        Me.Controls.Add(Me.p_main)
        Me.Controls.Add(Me.p_footer)
    End Sub

    ''' <summary>
    ''' The base form does nothing on 行追加, 行削除 or 更新. Each derived form overrides these to act on
    ''' its own grid.
    ''' </summary>
    Public Overridable Sub AddRow()
    End Sub

    Public Overridable Sub DelRow()
    End Sub

    Public Overridable Sub DbUpdate()
    End Sub

    ''' <summary>直前の行削除で行を消したかどうかを記録する。</summary>
    Public Sub SetDelFlg(ByVal flg As Boolean)
        Me.del_flg = flg
    End Sub

    ''' <summary>
    ''' The click handlers only forward to the overridable methods, so subclasses should override
    ''' AddRow, DelRow and DbUpdate rather than handle the Click events again.
    ''' </summary>
    Private Sub BtnAddRow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAddRow.Click
        AddRow()
    End Sub

    Private Sub BtnDelRow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDelRow.Click
        DelRow()
    End Sub

    Private Sub BtnUpd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnUpd.Click
        DbUpdate()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
End Class
