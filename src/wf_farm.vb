' Shows and edits the one farm record whose farm_cd is "001" in table m_farm. On load, the row's
' columns are copied into the form's text boxes, or defaults are shown when no row exists, and
' Enter and click handlers are attached to the input controls. Saving goes through wf_update,
' which deletes that row and inserts a new one built from the text boxes. It runs both from the
' update button and whenever the form closes. All queries go through the one db object, which Load
' prepares with f_dbinfo before its first query.
Imports System.ComponentModel

Public Class wf_farm
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared by Load, wf_update and delete, so the delete and the insert run on the same object
    ''' where BeginTransaction was called.
    ''' </summary>
    Dim db As New c_dbinfo

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Private Sub wf_farm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim obj, ctls As Object
        Dim typenm As String
        Dim ds As DataSet
        Dim sql As String
        Dim dtr As DataRow

        'インスタンスの作成
        db.f_dbinfo()

        '農園情報の表示    
        sql = "select m_farm.farm_cd,  " & _
              "       m_farm.farm_name,  " & _
              "       m_farm.daihyo_name,  " & _
              "       m_farm.address1,  " & _
              "       m_farm.tel,  " & _
              "       m_farm.fax,  " & _
              "       m_farm.url_title1,  " & _
              "       m_farm.url_title2,  " & _
              "       m_farm.url_title3,  " & _
              "       m_farm.url1,  " & _
              "       m_farm.url2,  " & _
              "       m_farm.url3,  " & _
              "       m_farm.seica_id,  " & _
              "       m_farm.seica_pass " & _
              ", m_farm.toroku_no " & _
              "FROM m_farm  " & _
              "WHERE m_farm.farm_cd = ""001"""

        ' Table 0 of the result holds the matching m_farm rows, and the WHERE clause fixes the
        ' code to "001".
        ds = db.GetDataSet(sql, "m_farm")

        If ds.Tables(0).Rows.Count > 0 Then
            ' Each row found overwrites the same boxes, so if several rows share the code, the
            ' last one returned is what is shown.
            For Each dtr In ds.Tables(0).Select()
                farm_name.Text = dtr.Item("farm_name")
                daihyo_name.Text = dtr.Item("daihyo_name")
                add1.Text = dtr.Item("address1")
                tel.Text = dtr.Item("tel")
                fax.Text = dtr.Item("fax")
                title1.Text = dtr.Item("url_title1")
                title2.Text = dtr.Item("url_title2")
                title3.Text = dtr.Item("url_title3")
                url1.Text = dtr.Item("url1")
                url2.Text = dtr.Item("url2")
                url3.Text = dtr.Item("url3")
                seica_id.Text = dtr.Item("seica_id")
                seica_pass.Text = dtr.Item("seica_pass")
                ' Only toroku_no passes through nullstring, so a NULL in that column appears as an
                ' empty box.
                toroku_no.Text = nullstring(dtr.Item("toroku_no"))
            Next
        Else
            farm_name.Text = ""
            daihyo_name.Text = ""
            add1.Text = ""
            tel.Text = ""
            fax.Text = ""
            title1.Text = ""
            title2.Text = ""
            title3.Text = ""
            ' With no stored row, the three URL boxes start with the scheme prefix instead of
            ' being empty.
            url1.Text = "http://"
            url2.Text = "http://"
            url3.Text = "http://"
            seica_id.Text = ""
            seica_pass.Text = ""

        End If

        ' Only the direct children of Panel3 and GroupBox2 are scanned, so controls elsewhere on
        ' the form get none of these handlers.
        For Each ctls In New Object() {Me.Panel3.Controls, Me.GroupBox2.Controls()}
            For Each obj In ctls
                typenm = obj.GetType.Name
                ' Matching is by exact runtime type name, so a class derived from one of these
                ' controls is not matched and gets no handler.
                If typenm = "NumericUpDown" Then
                    AddHandler CType(obj, System.Windows.Forms.NumericUpDown).KeyPress, AddressOf conKeyPress
                ElseIf typenm = "DateTimePicker" Then
                    AddHandler CType(obj, System.Windows.Forms.DateTimePicker).KeyPress, AddressOf conKeyPress
                ElseIf typenm = "TextBox" Then
                    ' add1 gets neither handler, so Enter and clicks there keep the text box's
                    ' default behavior.
                    If obj.name <> "add1" Then
                        AddHandler CType(obj, System.Windows.Forms.TextBox).KeyPress, AddressOf conKeyPress
                        AddHandler CType(obj, System.Windows.Forms.TextBox).Click, AddressOf conClick
                    End If
                ElseIf typenm = "ComboBox" Then
                    AddHandler CType(obj, System.Windows.Forms.ComboBox).KeyPress, AddressOf conKeyPress
                ElseIf typenm = "CheckBox" Then
                    AddHandler CType(obj, System.Windows.Forms.CheckBox).KeyPress, AddressOf conKeyPress
                End If
            Next obj
        Next ctls


    End Sub

    '*******************************************************************************
    '機能：null値を変換する
    '引数：なし
    '戻値：なし
    '備考：Nullの場合、空白に変換
    '*******************************************************************************
    Private Function nullstring(ByVal value As Object) As String

        ' DBNull becomes "", and any other value is returned through Visual Basic's implicit
        ' conversion to String.
        If (IsDBNull(value)) Then

            Return ""
        Else
            Return value
        End If

    End Function

    Private Sub b_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_update.Click
        ' wf_update yields False after showing its error, so the confirmation message appears only
        ' when the save succeeded.
        If wf_update() Then MsgBox("更新しました。", , "")
    End Sub

    '*******************************************************************************
    '機能：ＳＱＬ文字列内の引用符をエスケープする
    '*******************************************************************************
    Private Function sqlquote(ByVal value As String) As String
        ' Doubles each double quote so a value stays inside the double-quoted literals built in
        ' wf_update; for example, ab"c becomes ab""c.
        Return Replace(value, """", """""")
    End Function

    '*******************************************************************************
    '機能：ＳＱＬを発行
    '引数：なし
    '戻値：保存できたとき True
    '備考：なし
    '*******************************************************************************
    Function wf_update() As Boolean

        Dim sql As String

        ' Columns and values must line up pairwise, and toroku_no comes before seica_pass in both
        ' lists.
        sql = " insert into m_farm (  farm_cd,  farm_name,  daihyo_name,  address1,  tel,  fax,  url_title1,  url_title2,  url_title3,  " & _
              "  url1,  url2,  url3,  seica_id, toroku_no,   seica_pass) " & _
              " values (  ""001"",  """ & sqlquote(farm_name.Text) & """,  """ & sqlquote(daihyo_name.Text) & """,  """ & sqlquote(add1.Text) & """,  """ & sqlquote(tel.Text) & """,  """ & sqlquote(fax.Text) & """,  """ & sqlquote(title1.Text) & """,  """ & sqlquote(title2.Text) & """,  """ & sqlquote(title3.Text) & """,  """ & sqlquote(url1.Text) & """,  """ & sqlquote(url2.Text) & """,  """ & sqlquote(url3.Text) & """,  """ & sqlquote(seica_id.Text) & """, """ & sqlquote(toroku_no.Text) & """,  """ & sqlquote(seica_pass.Text) & """ ) "

        Try
            ' Saving replaces the row. The farm_cd "001" row is deleted and then inserted again,
            ' in one transaction so that a failed insert keeps the old row, and the insert must
            ' write every column.
            db.BeginTransaction()
            Call delete()
            db.GetDataSet(sql, "m_farm")
            db.EndTransaction(True)
            Return True
        Catch ex As Exception
            ' Any exception from the delete or the insert ends the transaction with False and
            ' reports the message; the function then falls through and returns its default, False.
            db.EndTransaction(False)
            MsgBox(ex.Message)
        End Try

    End Function


    '*******************************************************************************
    '機能：データを削除する
    '引数：なし
    '戻値：なし
    '備考：なし
    '*******************************************************************************
    Private Sub delete()

        Dim sql As String

        sql = " delete from m_farm where m_farm.farm_cd = ""001"" "
        ' The delete statement is sent through GetDataSet, the same call used for the select and
        ' the insert.
        db.GetDataSet(sql, "m_farm")

    End Sub


    Private Sub b_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_close.Click
        Me.Close()
    End Sub

    Private Sub b_qrcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_qrcode.Click
        ' The new form is shown first and then given a reference to this form through setfarminfo.
        Dim openform As New wf_qrcode
        openform.Show()
        Call openform.setfarminfo(Me)
    End Sub

    '*******************************************************************************
    '機能：Enterキーが押された時の処理
    '引数：sender イベント発生元のオブジェクト
    '      e    イベント発生引数
    '戻値：なし
    '備考：Enterキーが押された時にフォーカスを次に移す
    '*******************************************************************************
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim typenm As String

        If e.KeyChar = Chr(Keys.Enter) Then
            ' Moves focus forward in tab order, to tab-stop controls only, into nested containers,
            ' and wraps from the last control to the first.
            SelectNextControl(ActiveControl, True, True, True, True)

            '選択できるコントロールじゃない場合の処理
            typenm = ActiveControl.GetType.Name
            If typenm = "NumericUpDown" Then
                ' Selects the whole displayed text of the newly focused NumericUpDown, so typing
                ' replaces the value.
                CType(ActiveControl, System.Windows.Forms.NumericUpDown).Select(0, CType(ActiveControl, System.Windows.Forms.NumericUpDown).Text.Length)
            ElseIf typenm = "TextBox" Then
                CType(ActiveControl, System.Windows.Forms.TextBox).SelectAll()
            End If
        End If
    End Sub

    Private Sub conClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Casts ActiveControl rather than sender; the handler is attached only to text boxes,
        ' which become active once clicked.
        CType(ActiveControl, System.Windows.Forms.TextBox).SelectAll()
    End Sub

    Private Sub wf_farm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Every close saves, whether it comes from b_close or the window's close box; a failed
        ' save shows its message but does not cancel the close.
        Call wf_update()
    End Sub

End Class
