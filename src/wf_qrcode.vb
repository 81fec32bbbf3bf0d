''' <summary>
''' Builds a text block of farm details, lets the user save or reload it as RTF, and encodes it into
''' a QR bitmap shown as a preview. setfarminfo fills the qr_joho box from a wf_farm form's fields.
''' That box is the one shared source for all three handlers: saving reads its RTF, opening replaces
''' it, and the QR save encodes its current plain text. Each handler gets its path from the
''' c_filesosa dialogs and stops early on an empty path.
''' </summary>
Public Class wf_qrcode
    Dim file As New c_filesosa
    Dim QR As New QR_Encode_Class.QR_Encode

    Public Sub setfarminfo(ByVal pa As wf_farm)
        Dim farm_info As String
        Dim toroku_no As String
        '--------------------------------------------------------------------
        ' パラメータの登録No.を取得
        '--------------------------------------------------------------------
        toroku_no = pa.toroku_no.Text
        ' Pads the registration number with leading zeros to at least eight characters, e.g. "123"
        ' becomes "00000123"; a longer value is kept unchanged.
        toroku_no = toroku_no.PadLeft(8, "0")
        '--------------------------------------------------------------------
        ' パラメータを農園情報、QRコードに埋め込む情報をセット
        ' (http://www.seica.info/ には鍵となる登録Noをつける)
        '--------------------------------------------------------------------
        farm_info = ""
        ' Each line ends in vbCrLf, so the box and the QR payload hold one field per line, with
        ' the padded number appended as the query of the first line.
        farm_info &= "http://seica.info?" + toroku_no + vbCrLf
        farm_info &= "農園名：" + pa.farm_name.Text + vbCrLf
        farm_info &= "代表者名：" + pa.daihyo_name.Text + vbCrLf
        farm_info &= "住所：" + pa.add1.Text + vbCrLf
        farm_info &= "TEL：" + pa.tel.Text + vbCrLf
        farm_info &= "FAX：" + pa.fax.Text + vbCrLf
        ' Replaces whatever the box held, discarding earlier edits.
        qr_joho.Text = farm_info
    End Sub

    '-------------
    ' 閉じる
    '-------------
    Private Sub b_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_close.Click
        Me.Close()
    End Sub

    '-------------------------------------------------
    ' RichTextBoxに入っている農園情報を保存
    '-------------------------------------------------
    Private Sub b_savedata_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_savedata.Click

        Dim file_y As String
        '----------------------------------------------------------------
        ' ファイル保存用ダイアログから入力したファイル名とパスを取得
        '----------------------------------------------------------------
        file_y = file.f_SaveFileDialog("リッチテキストファイル(*.rtf)|*.rtf|", "農園情報.rtf")
        ' An empty path means no file was chosen, so nothing is written.
        If file_y = "" Then Exit Sub
        '-------------------------------------------
        ' RichTextBoxの書式付きテキストを保存
        '-------------------------------------------
        ' Mono's RichTextBox writes a non-ASCII character as \' and its whole hex code, which no
        ' reader, Mono's own included, reads back; each is written as \uN? instead.
        Dim rtf As String = qr_joho.Rtf
        For Each c As Char In qr_joho.Text.Where(Function(ch) AscW(ch) > 127)
            Dim i As Integer = rtf.IndexOf("\'" & Hex(AscW(c)), StringComparison.Ordinal)
            If i >= 0 Then rtf = rtf.Remove(i, 2 + Hex(AscW(c)).Length).Insert(i, "\u" & CShort(AscW(c) - If(AscW(c) > 32767, 65536, 0)) & "?")
        Next
        '-------------------------------------------
        ' 上書きの訊ねは不用と判断
        '-------------------------------------------
        Try
            ' Encoding.ASCII writes any character still outside ASCII as '?'; WriteAllText
            ' replaces an existing file.
            System.IO.File.WriteAllText(file_y, rtf, System.Text.Encoding.ASCII)
            MsgBox("保存しました。")
        Catch ex As Exception
            MsgBox("保存に失敗しました。", MsgBoxStyle.Critical)
        End Try
    End Sub

    '-----------------------------------------------------------
    ' 農園情報が保存されたテキストファイルを読み込む
    '-----------------------------------------------------------
    Private Sub b_opendata_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_opendata.Click

        Dim file_y As String

        '----------------------------------------------------------------
        ' ファイルを開くダイアログから入力したファイル名とパスを取得
        '----------------------------------------------------------------
        file_y = file.f_OpenFileDialog("リッチテキストファイル(*.rtf)|*.rtf|", "農園情報.rtf")
        If file_y = "" Then Exit Sub
        '-------------------------------------------
        ' RichTextBoxに書式付きテキストを読み込み
        '-------------------------------------------
        qr_joho.LoadFile(file_y, RichTextBoxStreamType.RichText)

    End Sub

    '-----------------------------------------------------
    ' QRコードを作成しビットマップ形式にて保存
    '-----------------------------------------------------
    Private Sub b_saveqr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_saveqr.Click
        Dim strFilePath As String
        Dim strCharInput As String
        Dim rtnCode As Integer
        Dim pic_qr As System.IO.FileStream
        '-----------------------------------------------------------------------
        ' ファイル保存用ダイアログから入力したファイル名とパスを取得
        ' ビットマップ形式で指定(*.bmp)
        '-----------------------------------------------------------------------
        strFilePath = file.f_SaveFileDialog("ビットマップファイル(*.bmp)|*.bmp|", "QRコード.bmp")
        If strFilePath = "" Then Exit Sub
        '-------------------------------------------
        ' QRエンコード対象文字列の取得(RichTextBoxの内容)
        '-------------------------------------------
        strCharInput = qr_joho.Text
        ' QRコードを作成しビットマップに保存
        rtnCode = QR.EncodeData(2, 0, False, -1, 4, strCharInput, strFilePath, True, 255, 255)
        ' エラーリターン
        If rtnCode <> 0 Then Exit Sub
        Try
            ' The success message comes before the bitmap is read back, so a failure while loading
            ' the preview shows the failure message right after it.
            MsgBox("保存しました。")
            '-------------------------------------------
            ' QRコードの画像をPicture.Imageに描画
            '-------------------------------------------
            pic_qr = New System.IO.FileStream(strFilePath, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            p_qr.Image = System.Drawing.Image.FromStream(pic_qr)
            pic_qr.Close()
        Catch ex As Exception
            MsgBox("保存に失敗しました。", MsgBoxStyle.Critical)
        End Try
    End Sub


End Class
