<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_preview
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Public FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cb_export As System.Windows.Forms.Button
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents cb_last As System.Windows.Forms.Button
    Friend WithEvents cb_next As System.Windows.Forms.Button
    Friend WithEvents cb_previous As System.Windows.Forms.Button
    Friend WithEvents cb_first As System.Windows.Forms.Button
    Friend WithEvents cb_zoom As System.Windows.Forms.Button
    Friend WithEvents cb_print As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PrintPreviewControl1 As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents lbl_totalpage As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_page As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frm_preview))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cb_close = New System.Windows.Forms.Button
        Me.cb_last = New System.Windows.Forms.Button
        Me.cb_next = New System.Windows.Forms.Button
        Me.cb_previous = New System.Windows.Forms.Button
        Me.cb_first = New System.Windows.Forms.Button
        Me.cb_zoom = New System.Windows.Forms.Button
        Me.cb_print = New System.Windows.Forms.Button
        Me.cb_export = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PrintPreviewControl1 = New System.Windows.Forms.PrintPreviewControl
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lbl_page = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_totalpage = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Controls.Add(Me.cb_last)
        Me.Panel1.Controls.Add(Me.cb_next)
        Me.Panel1.Controls.Add(Me.cb_previous)
        Me.Panel1.Controls.Add(Me.cb_first)
        Me.Panel1.Controls.Add(Me.cb_zoom)
        Me.Panel1.Controls.Add(Me.cb_print)
        Me.Panel1.Controls.Add(Me.cb_export)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(144, 516)
        Me.Panel1.TabIndex = 0
        '
        'cb_close
        '
        Me.cb_close.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cb_close.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Image = CType(resources.GetObject("cb_close.Image"), System.Drawing.Image)
        Me.cb_close.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cb_close.Location = New System.Drawing.Point(0, 458)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(144, 58)
        Me.cb_close.TabIndex = 7
        Me.cb_close.Text = "　　F3:閉じる"
        '
        'cb_last
        '
        Me.cb_last.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_last.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_last.Dock = System.Windows.Forms.DockStyle.Top
        Me.cb_last.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_last.Image = CType(resources.GetObject("cb_last.Image"), System.Drawing.Image)
        Me.cb_last.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cb_last.Location = New System.Drawing.Point(0, 348)
        Me.cb_last.Name = "cb_last"
        Me.cb_last.Size = New System.Drawing.Size(144, 58)
        Me.cb_last.TabIndex = 6
        Me.cb_last.Text = "　F8:最後"
        '
        'cb_next
        '
        Me.cb_next.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_next.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_next.Dock = System.Windows.Forms.DockStyle.Top
        Me.cb_next.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_next.Image = CType(resources.GetObject("cb_next.Image"), System.Drawing.Image)
        Me.cb_next.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cb_next.Location = New System.Drawing.Point(0, 290)
        Me.cb_next.Name = "cb_next"
        Me.cb_next.Size = New System.Drawing.Size(144, 58)
        Me.cb_next.TabIndex = 5
        Me.cb_next.Text = "　F7:次へ"
        '
        'cb_previous
        '
        Me.cb_previous.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_previous.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_previous.Dock = System.Windows.Forms.DockStyle.Top
        Me.cb_previous.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_previous.Image = CType(resources.GetObject("cb_previous.Image"), System.Drawing.Image)
        Me.cb_previous.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cb_previous.Location = New System.Drawing.Point(0, 232)
        Me.cb_previous.Name = "cb_previous"
        Me.cb_previous.Size = New System.Drawing.Size(144, 58)
        Me.cb_previous.TabIndex = 4
        Me.cb_previous.Text = "　F6:前へ"
        '
        'cb_first
        '
        Me.cb_first.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_first.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_first.Dock = System.Windows.Forms.DockStyle.Top
        Me.cb_first.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_first.Image = CType(resources.GetObject("cb_first.Image"), System.Drawing.Image)
        Me.cb_first.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cb_first.Location = New System.Drawing.Point(0, 174)
        Me.cb_first.Name = "cb_first"
        Me.cb_first.Size = New System.Drawing.Size(144, 58)
        Me.cb_first.TabIndex = 3
        Me.cb_first.Text = "　F5:最初"
        '
        'cb_zoom
        '
        Me.cb_zoom.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_zoom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_zoom.Dock = System.Windows.Forms.DockStyle.Top
        Me.cb_zoom.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_zoom.Image = CType(resources.GetObject("cb_zoom.Image"), System.Drawing.Image)
        Me.cb_zoom.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cb_zoom.Location = New System.Drawing.Point(0, 116)
        Me.cb_zoom.Name = "cb_zoom"
        Me.cb_zoom.Size = New System.Drawing.Size(144, 58)
        Me.cb_zoom.TabIndex = 2
        Me.cb_zoom.Text = "F4:倍率変更"
        Me.cb_zoom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_print
        '
        Me.cb_print.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_print.Dock = System.Windows.Forms.DockStyle.Top
        Me.cb_print.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_print.Image = CType(resources.GetObject("cb_print.Image"), System.Drawing.Image)
        Me.cb_print.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cb_print.Location = New System.Drawing.Point(0, 58)
        Me.cb_print.Name = "cb_print"
        Me.cb_print.Size = New System.Drawing.Size(144, 58)
        Me.cb_print.TabIndex = 1
        Me.cb_print.Text = "　F2:印刷"
        '
        'cb_export
        '
        Me.cb_export.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_export.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_export.Dock = System.Windows.Forms.DockStyle.Top
        Me.cb_export.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_export.Image = CType(resources.GetObject("cb_export.Image"), System.Drawing.Image)
        Me.cb_export.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cb_export.Location = New System.Drawing.Point(0, 0)
        Me.cb_export.Name = "cb_export"
        Me.cb_export.Size = New System.Drawing.Size(144, 58)
        Me.cb_export.TabIndex = 0
        Me.cb_export.Text = "　F1:出力"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.PrintPreviewControl1)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(144, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(491, 516)
        Me.Panel2.TabIndex = 1
        '
        'PrintPreviewControl1
        '
        Me.PrintPreviewControl1.AutoZoom = False
        Me.PrintPreviewControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PrintPreviewControl1.Location = New System.Drawing.Point(0, 0)
        Me.PrintPreviewControl1.Name = "PrintPreviewControl1"
        Me.PrintPreviewControl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrintPreviewControl1.Size = New System.Drawing.Size(491, 488)
        Me.PrintPreviewControl1.TabIndex = 1
        Me.PrintPreviewControl1.Zoom = 1
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lbl_page)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.lbl_totalpage)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 488)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(491, 28)
        Me.Panel3.TabIndex = 0
        '
        'lbl_page
        '
        Me.lbl_page.Dock = System.Windows.Forms.DockStyle.Right
        Me.lbl_page.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_page.Location = New System.Drawing.Point(296, 0)
        Me.lbl_page.Name = "lbl_page"
        Me.lbl_page.Size = New System.Drawing.Size(100, 28)
        Me.lbl_page.TabIndex = 2
        Me.lbl_page.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(396, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 28)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "/"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_totalpage
        '
        Me.lbl_totalpage.Dock = System.Windows.Forms.DockStyle.Right
        Me.lbl_totalpage.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_totalpage.Location = New System.Drawing.Point(416, 0)
        Me.lbl_totalpage.Name = "lbl_totalpage"
        Me.lbl_totalpage.Size = New System.Drawing.Size(75, 28)
        Me.lbl_totalpage.TabIndex = 0
        Me.lbl_totalpage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frm_preview
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(635, 516)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm_preview"
        Me.Text = "frm_preview"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pd As System.Drawing.Printing.PrintDocument
End Class
