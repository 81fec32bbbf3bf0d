Option Strict On
Public Class mdango

    '文字列を暗号化するメソッド
    Public Shared Function EncryptString(ByVal str As String, ByVal key As String) As String
        '暗号化する文字列をバイト型配列に
        Dim str_b() As Byte = System.Text.Encoding.UTF8.GetBytes(str)

        'DESCryptoServiceProviderオブジェクトの作成
        Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()

        ' Key and IV are both derived from these same bytes, so equal text and key always give
        ' equal output. DecryptString rebuilds the same Key and IV the same way.
        Dim key_b() As Byte = System.Text.Encoding.UTF8.GetBytes(key)

        'key_bを、要求するキーの長さの配列にリサイズする
        des.Key = ResizeBytesArray(key_b, des.Key.Length)
        ' For DES both lengths are 8 bytes, so Key and IV receive identical arrays.
        des.IV = ResizeBytesArray(key_b, des.IV.Length)

        '暗号化する
        Dim enc_b() As Byte
        Using msEnc As New System.IO.MemoryStream()
            Using encStream As New System.Security.Cryptography.CryptoStream( _
                    msEnc, des.CreateEncryptor(), _
                    System.Security.Cryptography.CryptoStreamMode.Write)
                encStream.Write(str_b, 0, str_b.Length)
                ' FlushFinalBlock writes the padded last block, so reading msEnc before this call
                ' would miss the final bytes.
                encStream.FlushFinalBlock()
                enc_b = msEnc.ToArray()
            End Using
        End Using

        'Base64で文字列に変更して結果を返す
        Return System.Convert.ToBase64String(enc_b)
    End Function

    '暗号化された文字列を復号化するメソッド
    Public Shared Function DecryptString(ByVal str As String, ByVal key As String) As String
        'DESCryptoServiceProviderオブジェクトの作成
        Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()

        Dim key_b() As Byte = System.Text.Encoding.UTF8.GetBytes(key)

        'key_bを、要求するキーの長さの配列にリサイズする
        des.Key = ResizeBytesArray(key_b, des.Key.Length)
        des.IV = ResizeBytesArray(key_b, des.IV.Length)

        'Base64で文字列をバイト型配列に変更
        Dim enc_b() As Byte = System.Convert.FromBase64String(str)

        '復号化する
        Dim dec_str As String
        Using msDec As New System.IO.MemoryStream(enc_b)
            Using decStream As New System.Security.Cryptography.CryptoStream( _
                    msDec, des.CreateDecryptor(), _
                    System.Security.Cryptography.CryptoStreamMode.Read)
                ' The decrypted bytes are decoded as UTF-8, matching the encoding EncryptString
                ' used.
                Using sr As New System.IO.StreamReader(decStream, System.Text.Encoding.UTF8)
                    dec_str = sr.ReadToEnd()
                End Using
            End Using
        End Using
        Return dec_str
    End Function
    'バイト型配列の内容を、長さsizeの配列にシャッフルしながら変換する
    Private Shared Function ResizeBytesArray(ByVal bytes() As Byte, ByVal newSize As Integer) As Byte()
        ' Shorter input is zero-padded. Longer input is folded by XOR-ing byte i into position i
        ' mod newSize, so 16 bytes into 8 gives newBytes(k) = bytes(k) Xor bytes(k+8).
        Dim newBytes(newSize - 1) As Byte
        'newBytesの配列の長さがbytesの配列の長さ以上の時の処理
        If bytes.Length <= newSize Then
            'コピーする
            For i As Integer = 0 To bytes.Length - 1
                newBytes(i) = bytes(i)
            Next
        Else
            '長い時の処理
            Dim j As Integer = 0
            For i As Integer = 0 To bytes.Length - 1
                newBytes(j) = CType(newBytes(j) Xor bytes(i), Byte)
                j = j + 1
                If j >= newBytes.Length Then
                    j = 0
                End If
            Next
        End If

        Return newBytes
    End Function

End Class
