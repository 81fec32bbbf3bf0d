' Stand-in for the QR encoder DLL (QR_Encode_Class.QR_Encode): EncodeData hands the text on to the QRCoder
' package and writes the code as a bitmap file; only the member this program calls.
Namespace QR_Encode_Class

    Public Class QR_Encode

        ' nLevel: error correction 0 = L, 1 = M, 2 = Q, 3 = H. nVersion: 1 to 40, 0 for the smallest that fits;
        ' with bAutoExtent a larger one is taken when the text does not fit the given one. nMaskingNo: QRCoder
        ' picks the mask itself, so it is not used. nModuleSize: pixels per module. bQuietZone: draw the margin.
        ' The last two arguments are not used. Returns 0 when the file is written, 1 when the text can't be
        ' encoded, 2 when the file can't be written.
        Public Function EncodeData(ByVal nLevel As Integer, ByVal nVersion As Integer, ByVal bAutoExtent As Boolean, _
                                   ByVal nMaskingNo As Integer, ByVal nModuleSize As Integer, ByVal strSource As String, _
                                   ByVal strFilePath As String, ByVal bQuietZone As Boolean, _
                                   ByVal nOption1 As Integer, ByVal nOption2 As Integer) As Integer
            Dim level As QRCoder.QRCodeGenerator.ECCLevel
            Select Case nLevel
                Case 0 : level = QRCoder.QRCodeGenerator.ECCLevel.L
                Case 1 : level = QRCoder.QRCodeGenerator.ECCLevel.M
                Case 2 : level = QRCoder.QRCodeGenerator.ECCLevel.Q
                Case Else : level = QRCoder.QRCodeGenerator.ECCLevel.H
            End Select
            Dim version As Integer = nVersion
            If version < 1 OrElse version > 40 Then version = -1
            If strSource = "" Then Return 1

            Dim data As QRCoder.QRCodeData
            Using gen As New QRCoder.QRCodeGenerator
                Try
                    data = gen.CreateQrCode(strSource, level, True, False, QRCoder.QRCodeGenerator.EciMode.Default, version)
                Catch ex As QRCoder.Exceptions.DataTooLongException
                    If Not bAutoExtent OrElse version = -1 Then Return 1
                    Try
                        data = gen.CreateQrCode(strSource, level, True, False, QRCoder.QRCodeGenerator.EciMode.Default, -1)
                    Catch ex2 As QRCoder.Exceptions.DataTooLongException
                        Return 1
                    End Try
                End Try
            End Using

            Try
                Using code As New QRCoder.QRCode(data)
                    Using bmp As Bitmap = code.GetGraphic(Math.Max(1, nModuleSize), Color.Black, Color.White, bQuietZone)
                        bmp.Save(strFilePath, System.Drawing.Imaging.ImageFormat.Bmp)
                    End Using
                End Using
            Catch ex As Exception
                Return 2
            End Try
            Return 0
        End Function

    End Class

End Namespace
