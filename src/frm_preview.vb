''' <summary>
''' Shows the active sheet of FpSpread1 one page at a time in PrintPreviewControl1 and lets the user
''' page through it, zoom, print or export it. Every navigation method changes currentpage, builds a
''' new PrintDocument in the pd field and hands it to the preview control. The pd.PrintPage handler
''' then draws only that page and refreshes totalpage and the page labels. Printing uses its own
''' local document and handler, with a separate counter, printcurrentpage, so a print job never
''' moves the page shown in the preview. The function keys F1 to F8 call the same methods as the
''' buttons.
''' </summary>
Public Class frm_preview
    ''' <summary>
    ''' Page shown in the preview, starting at 1; the navigation methods keep it between 1 and
    ''' totalpage.
    ''' </summary>
    Dim currentpage As Integer = 1
    ''' <summary>
    ''' Stays 0 until the preview first renders, because only the preview PrintPage handler sets it
    ''' from the spread's page count.
    ''' </summary>
    Dim totalpage As Integer
    ''' <summary>
    ''' Counts pages during a print job only; pd_PrintPage sets it back to 1 when a job ends so the
    ''' next job starts over.
    ''' </summary>
    Dim printcurrentpage As Integer = 1
    Dim printtotalpage As Integer
    Private Sub frm_preview_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'ヘッダー、フッター設定
        Dim header As String = "/fn""ＭＳ Ｐゴシック""/fz""20""/fb1/fi0/fu0/fk0/fs1" '変な条件指定も含む
        Dim footer As String = "/fn""ＭＳ Ｐゴシック""/fz""12""/fb0/fi0/fu1/fk0/fs2" '変な条件指定も含む
        ' Both texts begin with the same two format strings and then add their own codes; the
        ' header ends with the form's title.
        Dim headertext As String = header + footer + "/f1/c" + Me.Text
        Dim footertext As String = header + footer + "/f2/c/rページ：/p///pc"
        With FpSpread1.ActiveSheet.PrintInfo
            .Header = headertext
            .Footer = footertext
            .ShowColor = False
            .Orientation = FarPoint.Win.Spread.PrintOrientation.Landscape
            .BestFitRows = True
        End With

        'デフォルトプリンタのセット
        pd = New Printing.PrintDocument
        'プリンタドキュメントのタイトル設定
        pd.DocumentName = Me.Text
        If FpSpread1.ActiveSheet.PrintInfo.Orientation = FarPoint.Win.Spread.PrintOrientation.Landscape Then
            pd.DefaultPageSettings.Landscape = False
        Else
            pd.DefaultPageSettings.Landscape = False
        End If
        FpSpread1.ActiveSheet.PrintInfo.ShowColor = False

        'プリンタドキュメントの設定
        PrintPreviewControl1.Document = pd

    End Sub

    ''' <summary>
    ''' Assigning a new PrintDocument to pd attaches this handler to it, which is how every
    ''' navigation method gets a fresh render.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        Dim rt As Rectangle
        rt = New Rectangle(e.PageBounds.X, e.PageBounds.Y, e.PageBounds.Width, e.PageBounds.Height)
        ' The count is worked out again on each render from the page bounds, so it follows the
        ' current paper size.
        totalpage = FpSpread1.GetOwnerPrintPageCount(e.Graphics, rt, FpSpread1.ActiveSheetIndex)
        lbl_totalpage.Text = totalpage
        lbl_page.Text = currentpage
        '描画
        FpSpread1.OwnerPrintDraw(e.Graphics, rt, FpSpread1.ActiveSheetIndex, currentpage)


        ' Only currentpage is drawn, so the preview always shows exactly one page.
        e.HasMorePages = False
    End Sub

    Private Sub cb_export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_export.Click
        export()
    End Sub
    Private Sub export()
        ' SaveFileDialogクラスのインスタンスを作成
        Dim sfd As New SaveFileDialog()
        'ファイルのフィルタを設定
        sfd.Filter = _
            "テキストファイル (*.csv)|*.csv|" & _
            "エクセルファイル (*.xls)|*.xls"
        '[ファイルの種類]ではじめに選択されるものを指定
        sfd.FilterIndex = 2
        '[ファイル名]の補完する機能を有効にする
        sfd.AddExtension = True

        'ダイアログを表示する
        If sfd.ShowDialog() = DialogResult.OK Then
            Dim 拡張子 As String = System.IO.Path.GetExtension(sfd.FileName)
            ' Matching ignores case. Any other extension saves nothing.
            Select Case LCase(拡張子)
                Case Is = ".csv"
                    ' No headers are written; vbCr and a comma are passed as the delimiters.
                    FpSpread1.ActiveSheet.SaveTextFile(sfd.FileName, True, FarPoint.Win.Spread.Model.IncludeHeaders.None, vbCr, ",", "")
                Case Is = ".xls"
                    FpSpread1.SaveExcel(sfd.FileName, FarPoint.Win.Spread.Model.IncludeHeaders.BothCustomOnly)
            End Select

        End If
    End Sub
    Private Sub nextpage()
        ' A currentpage past totalpage is pulled back to the last page, for example when a new
        ' render gives fewer pages.
        If currentpage > totalpage Then
            currentpage = totalpage
        Else
            ' On the last page nothing is rebuilt or drawn again, and only the message is shown.
            If currentpage = totalpage Then
                MsgBox("最終ページが表示されています。", MsgBoxStyle.OkOnly, "")
                Exit Sub
            Else
                currentpage = currentpage + 1
            End If

        End If

        ' A new document is needed each time; giving the preview control the same object again
        ' would not start a new render.
        pd = New Printing.PrintDocument
        'プリンタドキュメントのタイトル設定
        pd.DocumentName = Me.Text
        If FpSpread1.ActiveSheet.PrintInfo.Orientation = FarPoint.Win.Spread.PrintOrientation.Landscape Then
            pd.DefaultPageSettings.Landscape = False
        Else
            pd.DefaultPageSettings.Landscape = False
        End If

        'プリンタドキュメントの設定
        PrintPreviewControl1.Document = pd
        ' Setting Document does not render again under Mono.
        PrintPreviewControl1.InvalidatePreview()
    End Sub
    Private Sub previouspage()
        ' Mirrors nextpage: a value below 1 is set to 1, and on page 1 only the message is shown.
        If currentpage < 1 Then
            currentpage = 1
        Else
            If currentpage = 1 Then
                MsgBox("先頭ページが表示されています。", MsgBoxStyle.OkOnly, "")
                Exit Sub
            Else
                currentpage = currentpage - 1
            End If
        End If

        pd = New Printing.PrintDocument
        'プリンタドキュメントのタイトル設定
        pd.DocumentName = Me.Text
        If FpSpread1.ActiveSheet.PrintInfo.Orientation = FarPoint.Win.Spread.PrintOrientation.Landscape Then
            pd.DefaultPageSettings.Landscape = False
        Else
            pd.DefaultPageSettings.Landscape = False
        End If

        'プリンタドキュメントの設定
        PrintPreviewControl1.Document = pd
        PrintPreviewControl1.InvalidatePreview()

    End Sub
    Private Sub lastpage()
        ' Checks the label set by the last render rather than currentpage, comparing its text with
        ' totalpage.
        If lbl_page.Text = totalpage Then
            MsgBox("最終ページが表示されています。", MsgBoxStyle.OkOnly, "")
            Exit Sub
        Else
            currentpage = totalpage
        End If
        pd = New Printing.PrintDocument
        'プリンタドキュメントのタイトル設定
        pd.DocumentName = Me.Text
        If FpSpread1.ActiveSheet.PrintInfo.Orientation = FarPoint.Win.Spread.PrintOrientation.Landscape Then
            pd.DefaultPageSettings.Landscape = False
        Else
            pd.DefaultPageSettings.Landscape = False
        End If

        'プリンタドキュメントの設定
        PrintPreviewControl1.Document = pd
        PrintPreviewControl1.InvalidatePreview()

    End Sub
    Private Sub firstpage()
        ' Like lastpage, this reads the displayed label; from any other page it jumps to 1 and
        ' renders again.
        If lbl_page.Text = 1 Then
            MsgBox("先頭ページが表示されています。", MsgBoxStyle.OkOnly, "")
            Exit Sub
        Else
            currentpage = 1
        End If
        pd = New Printing.PrintDocument
        'プリンタドキュメントのタイトル設定
        pd.DocumentName = Me.Text
        If FpSpread1.ActiveSheet.PrintInfo.Orientation = FarPoint.Win.Spread.PrintOrientation.Landscape Then
            pd.DefaultPageSettings.Landscape = False
        Else
            pd.DefaultPageSettings.Landscape = False
        End If

        'プリンタドキュメントの設定
        PrintPreviewControl1.Document = pd
        PrintPreviewControl1.InvalidatePreview()
    End Sub

    Private Sub cb_first_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_first.Click
        firstpage()
    End Sub

    Private Sub cb_previous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_previous.Click
        previouspage()
    End Sub

    Private Sub cb_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_next.Click
        nextpage()
    End Sub

    Private Sub cb_last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_last.Click
        lastpage()
    End Sub

    Private Sub formclose()
        Me.Close()
    End Sub

    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        formclose()
    End Sub

    Private Sub cb_zoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_zoom.Click
        zoom()
    End Sub
    Private Sub zoom()
        Dim zw As New zoomwindow
        ' The preview zoom is a factor and the dialog works in percent, so 0.75 goes in as 75 and
        ' a result of 150 comes back as 1.5.
        zw.SetZoomButton(PrintPreviewControl1.Zoom * 100)
        zw.ShowDialog()
        PrintPreviewControl1.Zoom = zw.zoom / 100
    End Sub
    Private Sub print()
        ' This local document hides the pd field, so the preview's handler does not run for it;
        ' pd_PrintPage is attached by hand instead.
        Dim pd As New Printing.PrintDocument

        'プリンタドキュメントのタイトル設定
        pd.DocumentName = Me.Text
        If FpSpread1.ActiveSheet.PrintInfo.Orientation = FarPoint.Win.Spread.PrintOrientation.Landscape Then
            pd.DefaultPageSettings.Landscape = False
        Else
            pd.DefaultPageSettings.Landscape = False
        End If
        AddHandler pd.PrintPage, AddressOf pd_PrintPage

        Dim pdi As New PrintDialog
        pdi.Document = pd
        pdi.AllowSomePages = True
        pdi.PrinterSettings.MinimumPage = 1
        ' The page range offered in the dialog comes from totalpage as the preview last counted
        ' it.
        pdi.PrinterSettings.MaximumPage = totalpage
        pdi.PrinterSettings.FromPage = pdi.PrinterSettings.MinimumPage
        pdi.PrinterSettings.ToPage = pdi.PrinterSettings.MaximumPage

        If pdi.ShowDialog = Windows.Forms.DialogResult.OK Then
            pd.Print()
        End If

    End Sub
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        If e.PageSettings.PrinterSettings.PrintRange = Drawing.Printing.PrintRange.SomePages Then
            ' Only the first call of a job still has the counter at 1, so the jump to FromPage
            ' happens once per job.
            If printcurrentpage = 1 Then
                printcurrentpage = e.PageSettings.PrinterSettings.FromPage
            End If
        End If
        Dim rt As Rectangle
        rt = New Rectangle(e.PageBounds.X, e.PageBounds.Y, e.PageBounds.Width, e.PageBounds.Height)
        printtotalpage = FpSpread1.GetOwnerPrintPageCount(e.Graphics, rt, FpSpread1.ActiveSheetIndex)

        '描画
        FpSpread1.OwnerPrintDraw(e.Graphics, rt, FpSpread1.ActiveSheetIndex, printcurrentpage)

        ' Stops at the sheet's last page, or at ToPage when a range was chosen. For example, with
        ' From 3, To 5 and 10 pages, pages 3, 4 and 5 print, and the job stops after 5.
        If printcurrentpage >= printtotalpage OrElse _
            (e.PageSettings.PrinterSettings.PrintRange = Drawing.Printing.PrintRange.SomePages _
            AndAlso e.PageSettings.PrinterSettings.ToPage <= printcurrentpage) Then
            e.HasMorePages = False
            ' The reset keeps a later job from continuing where this one stopped.
            printcurrentpage = 1
        Else
            e.HasMorePages = True
            printcurrentpage += 1
        End If

    End Sub

    Private Sub cb_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_print.Click
        print()
    End Sub

    Private Sub frm_preview_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' F5 goes to the first page and F6 to F8 to the previous, next and last; F3 closes the
        ' form directly.
        Select Case e.KeyCode
            Case Keys.F1
                export()
            Case Keys.F2
                print()
            Case Keys.F3
                Me.Close()
            Case Keys.F4
                zoom()
            Case Keys.F6
                previouspage()
            Case Keys.F7
                nextpage()
            Case Keys.F8
                lastpage()
            Case Keys.F5
                firstpage()
        End Select
    End Sub
End Class
