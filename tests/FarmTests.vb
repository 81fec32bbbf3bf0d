
''' <summary>
''' Tests the farm information form opened from the month list: saving a farm row and loading it
''' back, and building, saving and reloading a QR code of the farm text. Each test starts on a fresh
''' database and opens forms through the MDI window. A Dialogs scope records message boxes and
''' supplies file names, and every form is closed in Finally. The QR test also decodes the written
''' bitmap with ZXing and compares it with the text shown on the form.
''' </summary>
Public Class FarmTests
    ''' <summary>Opens 農園情報 from the month list.</summary>
    Private Shared Function OpenFarm(ByVal mdi As farm_diary.f_mdi) As farm_diary.wf_farm
        Click(TopOf(mdi), "b_farm")
        ' Single fails if the button opened no farm form or a second one.
        Return mdi.MdiChildren.OfType(Of farm_diary.wf_farm).Single()
    End Function

    <Fact>
    Public Sub Farm_row_saves_on_update_and_close_and_loads_back()
        FreshDb()
        Sql("delete from m_farm")
        Using d As New Dialogs
            Try
                Dim mdi As farm_diary.f_mdi = Start()
                Dim farm As farm_diary.wf_farm = OpenFarm(mdi)
                Assert.Equal("http://", farm.url1.Text)
                Assert.Equal("", farm.farm_name.Text)
                ' Double quotes in the name and a CRLF in the address check that both come back
                ' unchanged.
                farm.farm_name.Text = "山田""農園"""
                farm.add1.Text = "茨城県" & vbCrLf & "つくば市"
                farm.url2.Text = "http://example.jp/"
                farm.toroku_no.Text = "123"
                Click(farm, "b_update")
                Assert.Equal("更新しました。", d.Messages.Last())
                ' Set after the update and stored only by closing the form, as the reopen below
                ' expects.
                farm.seica_id.Text = "taro@example.jp"
                farm.Close()
                Pump()

                farm = OpenFarm(mdi)
                Assert.Equal("山田""農園""", farm.farm_name.Text)
                Assert.Equal("茨城県" & vbCrLf & "つくば市", farm.add1.Text)
                Assert.Equal("http://example.jp/", farm.url2.Text)
                Assert.Equal("123", farm.toroku_no.Text)
                Assert.Equal("taro@example.jp", farm.seica_id.Text)

                ' An insert that fails keeps the saved row and reports no success.
                Sql("create trigger refuse before insert on m_farm begin select raise(abort, 'refused'); end")
                ' Only the messages after this count are checked.
                Dim n As Integer = d.Messages.Count
                farm.farm_name.Text = "changed"
                Click(farm, "b_update")
                Assert.DoesNotContain("更新しました。", d.Messages.Skip(n))
                ' The trigger aborts the insert, and the earlier name is still the stored one.
                Assert.Equal("山田""農園""", Sql("select farm_name from m_farm"))
                Sql("drop trigger refuse")
            Finally
                CloseAll()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub QR_code_of_the_farm_text_is_saved_shown_and_decodes()
        FreshDb()
        Dim bmp As String = IO.Path.Combine(Dir, "qr_test.bmp")
        Dim rtf As String = IO.Path.Combine(Dir, "qr_test.rtf")
        For Each f As String In {bmp, rtf}
            ' Old files are removed so that the Exists checks reflect this run.
            If IO.File.Exists(f) Then IO.File.Delete(f)
        Next
        Using d As New Dialogs
            Try
                Dim farm As farm_diary.wf_farm = OpenFarm(Start())
                farm.farm_name.Text = "山田農園"
                farm.tel.Text = "029-123-4567"
                farm.toroku_no.Text = "123"
                Click(farm, "b_qrcode")
                Dim qr As farm_diary.wf_qrcode = Application.OpenForms.OfType(Of farm_diary.wf_qrcode).Single()
                Dim text As String = qr.qr_joho.Text
                ' The registration number 123 appears zero-padded to eight digits, as 00000123.
                Assert.StartsWith("http://seica.info?00000123", text)
                Assert.Contains("農園名：山田農園", text)
                Assert.Contains("TEL：029-123-4567", text)

                ' A cancelled dialog writes and shows nothing.
                Click(qr, "b_saveqr")
                Pump()
                Assert.False(IO.File.Exists(bmp))
                Assert.Null(qr.p_qr.Image)

                d.Files.Enqueue(bmp)
                Click(qr, "b_saveqr")
                Pump()
                Assert.Equal("保存しました。", d.Messages.Last())
                Assert.NotNull(qr.p_qr.Image)
                Using b As New Bitmap(bmp)
                    Dim reader As New ZXing.BarcodeReader
                    reader.Options.CharacterSet = "UTF-8"
                    Dim result As ZXing.Result = reader.Decode(b)
                    ' Line ends are compared as LF only, since the decoded text may carry either
                    ' form.
                    Assert.Equal(text.Replace(vbCrLf, vbLf), result.Text.Replace(vbCrLf, vbLf))
                End Using

                ' The edited text goes to RTF and comes back from it.
                d.Files.Enqueue(rtf)
                Click(qr, "b_savedata")
                qr.qr_joho.Text = ""
                d.Files.Enqueue(rtf)
                Click(qr, "b_opendata")
                ' The RTF round trip is compared ignoring CRLF versus LF and trailing whitespace.
                Assert.Equal(text.Replace(vbCrLf, vbLf).TrimEnd(), qr.qr_joho.Text.Replace(vbCrLf, vbLf).TrimEnd())

                ' A file that can't be written says so.
                Using IO.File.Open(rtf, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.None)
                    d.Files.Enqueue(rtf)
                    Click(qr, "b_savedata")
                    Pump()
                End Using
                Assert.Equal("保存に失敗しました。", d.Messages.Last())
            Finally
                CloseAll()
            End Try
        End Using
    End Sub
End Class
