Partial Class wf_farm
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

    'メモ: 以下のプロシージャは、Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents b_close As System.Windows.Forms.Button
    Friend WithEvents b_update As System.Windows.Forms.Button
    Friend WithEvents url2 As System.Windows.Forms.TextBox
    Friend WithEvents title2 As System.Windows.Forms.TextBox
    Friend WithEvents url1 As System.Windows.Forms.TextBox
    Friend WithEvents title1 As System.Windows.Forms.TextBox
    Friend WithEvents fax As System.Windows.Forms.TextBox
    Friend WithEvents tel As System.Windows.Forms.TextBox
    Friend WithEvents add1 As System.Windows.Forms.TextBox
    Friend WithEvents daihyo_name As System.Windows.Forms.TextBox
    Friend WithEvents farm_name As System.Windows.Forms.TextBox
    Friend WithEvents title3 As System.Windows.Forms.TextBox
    Friend WithEvents url3 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents seica_id As System.Windows.Forms.TextBox
    Friend WithEvents seica_pass As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents toroku_no As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents b_qrcode As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(wf_farm))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.url3 = New System.Windows.Forms.TextBox()
        Me.title3 = New System.Windows.Forms.TextBox()
        Me.url2 = New System.Windows.Forms.TextBox()
        Me.title2 = New System.Windows.Forms.TextBox()
        Me.url1 = New System.Windows.Forms.TextBox()
        Me.title1 = New System.Windows.Forms.TextBox()
        Me.fax = New System.Windows.Forms.TextBox()
        Me.tel = New System.Windows.Forms.TextBox()
        Me.add1 = New System.Windows.Forms.TextBox()
        Me.daihyo_name = New System.Windows.Forms.TextBox()
        Me.farm_name = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.b_qrcode = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.toroku_no = New System.Windows.Forms.TextBox()
        Me.seica_pass = New System.Windows.Forms.TextBox()
        Me.seica_id = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.b_update = New System.Windows.Forms.Button()
        Me.b_close = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1028, 702)
        Me.Panel1.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.url3)
        Me.Panel3.Controls.Add(Me.title3)
        Me.Panel3.Controls.Add(Me.url2)
        Me.Panel3.Controls.Add(Me.title2)
        Me.Panel3.Controls.Add(Me.url1)
        Me.Panel3.Controls.Add(Me.title1)
        Me.Panel3.Controls.Add(Me.fax)
        Me.Panel3.Controls.Add(Me.tel)
        Me.Panel3.Controls.Add(Me.add1)
        Me.Panel3.Controls.Add(Me.daihyo_name)
        Me.Panel3.Controls.Add(Me.farm_name)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Controls.Add(Me.GroupBox2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1028, 646)
        Me.Panel3.TabIndex = 1
        '
        'url3
        '
        Me.url3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.url3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.url3.Location = New System.Drawing.Point(272, 392)
        Me.url3.Name = "url3"
        Me.url3.Size = New System.Drawing.Size(408, 23)
        Me.url3.TabIndex = 15
        Me.url3.Text = ""
        '
        'title3
        '
        Me.title3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.title3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.title3.Location = New System.Drawing.Point(40, 392)
        Me.title3.Name = "title3"
        Me.title3.Size = New System.Drawing.Size(224, 23)
        Me.title3.TabIndex = 14
        Me.title3.Text = ""
        '
        'url2
        '
        Me.url2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.url2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.url2.Location = New System.Drawing.Point(272, 352)
        Me.url2.Name = "url2"
        Me.url2.Size = New System.Drawing.Size(408, 23)
        Me.url2.TabIndex = 13
        Me.url2.Text = ""
        '
        'title2
        '
        Me.title2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.title2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.title2.Location = New System.Drawing.Point(40, 352)
        Me.title2.Name = "title2"
        Me.title2.Size = New System.Drawing.Size(224, 23)
        Me.title2.TabIndex = 12
        Me.title2.Text = ""
        '
        'url1
        '
        Me.url1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.url1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.url1.Location = New System.Drawing.Point(272, 312)
        Me.url1.Name = "url1"
        Me.url1.Size = New System.Drawing.Size(408, 23)
        Me.url1.TabIndex = 11
        Me.url1.Text = ""
        '
        'title1
        '
        Me.title1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.title1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.title1.Location = New System.Drawing.Point(40, 312)
        Me.title1.MaxLength = 20
        Me.title1.Name = "title1"
        Me.title1.Size = New System.Drawing.Size(224, 23)
        Me.title1.TabIndex = 10
        Me.title1.Text = ""
        '
        'fax
        '
        Me.fax.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fax.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.fax.Location = New System.Drawing.Point(336, 200)
        Me.fax.MaxLength = 13
        Me.fax.Name = "fax"
        Me.fax.Size = New System.Drawing.Size(112, 23)
        Me.fax.TabIndex = 9
        Me.fax.Text = ""
        '
        'tel
        '
        Me.tel.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tel.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.tel.Location = New System.Drawing.Point(112, 200)
        Me.tel.MaxLength = 13
        Me.tel.Name = "tel"
        Me.tel.Size = New System.Drawing.Size(112, 23)
        Me.tel.TabIndex = 8
        Me.tel.Text = ""
        '
        'add1
        '
        Me.add1.AcceptsReturn = True
        Me.add1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.add1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.add1.Location = New System.Drawing.Point(112, 96)
        Me.add1.Multiline = True
        Me.add1.Name = "add1"
        Me.add1.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.add1.Size = New System.Drawing.Size(336, 88)
        Me.add1.TabIndex = 7
        Me.add1.Text = ""
        '
        'daihyo_name
        '
        Me.daihyo_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.daihyo_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.daihyo_name.Location = New System.Drawing.Point(112, 56)
        Me.daihyo_name.MaxLength = 20
        Me.daihyo_name.Name = "daihyo_name"
        Me.daihyo_name.Size = New System.Drawing.Size(224, 23)
        Me.daihyo_name.TabIndex = 6
        Me.daihyo_name.Text = ""
        '
        'farm_name
        '
        Me.farm_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.farm_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.farm_name.Location = New System.Drawing.Point(112, 16)
        Me.farm_name.MaxLength = 40
        Me.farm_name.Name = "farm_name"
        Me.farm_name.Size = New System.Drawing.Size(336, 23)
        Me.farm_name.TabIndex = 5
        Me.farm_name.Text = ""
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(240, 200)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 23)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "FAX："
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 200)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 23)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "TEL："
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 23)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "住所："
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 23)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "代表者名："
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "農園名："
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 256)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(696, 176)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "お気に入りURL"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(264, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "URL"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(32, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(224, 23)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "タイトル"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.b_qrcode)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.toroku_no)
        Me.GroupBox2.Controls.Add(Me.seica_pass)
        Me.GroupBox2.Controls.Add(Me.seica_id)
        Me.GroupBox2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 448)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(592, 160)
        Me.GroupBox2.TabIndex = 17
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "SEICA[青果ネットカタログ]"
        '
        'PictureBox1
        '
        Me.PictureBox1.AccessibleDescription = ""
        Me.PictureBox1.AccessibleName = ""
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(352, 72)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(75, 75)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Tag = ""
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "サンプル")
        '
        'b_qrcode
        '
        Me.b_qrcode.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.b_qrcode.Location = New System.Drawing.Point(224, 120)
        Me.b_qrcode.Name = "b_qrcode"
        Me.b_qrcode.Size = New System.Drawing.Size(112, 24)
        Me.b_qrcode.TabIndex = 19
        Me.b_qrcode.Text = "QRコード作成"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(28, 120)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "登録番号："
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(36, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(92, 23)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "パスワード："
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(16, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 23)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "メールアドレス："
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'toroku_no
        '
        Me.toroku_no.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.toroku_no.Location = New System.Drawing.Point(136, 120)
        Me.toroku_no.MaxLength = 8
        Me.toroku_no.Name = "toroku_no"
        Me.toroku_no.Size = New System.Drawing.Size(72, 19)
        Me.toroku_no.TabIndex = 18
        Me.toroku_no.Text = ""
        Me.toroku_no.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'seica_pass
        '
        Me.seica_pass.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.seica_pass.Location = New System.Drawing.Point(136, 80)
        Me.seica_pass.Name = "seica_pass"
        Me.seica_pass.Size = New System.Drawing.Size(168, 19)
        Me.seica_pass.TabIndex = 17
        Me.seica_pass.Text = ""
        '
        'seica_id
        '
        Me.seica_id.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.seica_id.Location = New System.Drawing.Point(136, 40)
        Me.seica_id.Name = "seica_id"
        Me.seica_id.Size = New System.Drawing.Size(328, 19)
        Me.seica_id.TabIndex = 16
        Me.seica_id.Text = ""
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.b_update)
        Me.Panel2.Controls.Add(Me.b_close)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 646)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1028, 56)
        Me.Panel2.TabIndex = 0
        '
        'b_update
        '
        Me.b_update.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.b_update.Location = New System.Drawing.Point(152, 8)
        Me.b_update.Name = "b_update"
        Me.b_update.Size = New System.Drawing.Size(96, 40)
        Me.b_update.TabIndex = 1
        Me.b_update.Text = "更新"
        '
        'b_close
        '
        Me.b_close.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.b_close.Location = New System.Drawing.Point(8, 8)
        Me.b_close.Name = "b_close"
        Me.b_close.Size = New System.Drawing.Size(96, 40)
        Me.b_close.TabIndex = 0
        Me.b_close.Text = "閉じる"
        '
        'wf_farm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(1028, 702)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "wf_farm"
        Me.Text = "農園情報"
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
