<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class wf_qrcode
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(wf_qrcode))
        Me.qr_joho = New System.Windows.Forms.RichTextBox
        Me.b_savedata = New System.Windows.Forms.Button
        Me.b_saveqr = New System.Windows.Forms.Button
        Me.b_close = New System.Windows.Forms.Button
        Me.b_opendata = New System.Windows.Forms.Button
        Me.p_qr = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'qr_joho
        '
        Me.qr_joho.DetectUrls = False
        Me.qr_joho.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.qr_joho.Location = New System.Drawing.Point(8, 8)
        Me.qr_joho.Name = "qr_joho"
        Me.qr_joho.Size = New System.Drawing.Size(360, 304)
        Me.qr_joho.TabIndex = 0
        Me.qr_joho.Text = ""
        '
        'b_savedata
        '
        Me.b_savedata.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.b_savedata.Location = New System.Drawing.Point(376, 8)
        Me.b_savedata.Name = "b_savedata"
        Me.b_savedata.Size = New System.Drawing.Size(136, 32)
        Me.b_savedata.TabIndex = 1
        Me.b_savedata.Text = "編集データの保存"
        '
        'b_saveqr
        '
        Me.b_saveqr.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.b_saveqr.Location = New System.Drawing.Point(376, 112)
        Me.b_saveqr.Name = "b_saveqr"
        Me.b_saveqr.Size = New System.Drawing.Size(136, 32)
        Me.b_saveqr.TabIndex = 2
        Me.b_saveqr.Text = "QRコードの保存"
        '
        'b_close
        '
        Me.b_close.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.b_close.Location = New System.Drawing.Point(376, 280)
        Me.b_close.Name = "b_close"
        Me.b_close.Size = New System.Drawing.Size(136, 32)
        Me.b_close.TabIndex = 3
        Me.b_close.Text = "閉じる"
        '
        'b_opendata
        '
        Me.b_opendata.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.b_opendata.Location = New System.Drawing.Point(376, 48)
        Me.b_opendata.Name = "b_opendata"
        Me.b_opendata.Size = New System.Drawing.Size(136, 32)
        Me.b_opendata.TabIndex = 4
        Me.b_opendata.Text = "編集データを開く"
        '
        'p_qr
        '
        Me.p_qr.Location = New System.Drawing.Point(392, 160)
        Me.p_qr.Name = "p_qr"
        Me.p_qr.Size = New System.Drawing.Size(104, 104)
        Me.p_qr.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.p_qr.TabIndex = 5
        Me.p_qr.TabStop = False
        '
        'wf_qrcode
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(520, 318)
        Me.Controls.Add(Me.p_qr)
        Me.Controls.Add(Me.b_opendata)
        Me.Controls.Add(Me.b_close)
        Me.Controls.Add(Me.b_saveqr)
        Me.Controls.Add(Me.b_savedata)
        Me.Controls.Add(Me.qr_joho)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "wf_qrcode"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QRコード作成"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents qr_joho As System.Windows.Forms.RichTextBox
    Friend WithEvents b_close As System.Windows.Forms.Button
    Friend WithEvents b_savedata As System.Windows.Forms.Button
    Friend WithEvents b_saveqr As System.Windows.Forms.Button
    Friend WithEvents b_opendata As System.Windows.Forms.Button
    Friend WithEvents p_qr As System.Windows.Forms.PictureBox
End Class
