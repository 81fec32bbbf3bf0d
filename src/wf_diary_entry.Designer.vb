<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class wf_diary_entry
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents b_close As System.Windows.Forms.Button
    Friend WithEvents b_upd As System.Windows.Forms.Button
    Friend WithEvents b_del As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtp_hiduke0 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cb_place0 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtp_hiduke1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents cb_place1 As System.Windows.Forms.ComboBox
    Friend WithEvents dtp_hiduke2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tb_title0 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tb_title1 As System.Windows.Forms.TextBox
    Friend WithEvents tb_title2 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tb_minon0 As System.Windows.Forms.TextBox
    Friend WithEvents tb_maxon0 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents rtb_kiji0 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtb_kiji1 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtb_kiji2 As System.Windows.Forms.RichTextBox
    Friend WithEvents cb_place2 As System.Windows.Forms.ComboBox
    Friend WithEvents tb_shitudo0 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents tb_maxon1 As System.Windows.Forms.TextBox
    Friend WithEvents tb_minon1 As System.Windows.Forms.TextBox
    Friend WithEvents tb_shitudo1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents tb_maxon2 As System.Windows.Forms.TextBox
    Friend WithEvents tb_minon2 As System.Windows.Forms.TextBox
    Friend WithEvents tb_shitudo2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cb_sagyo0 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_bojo0 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_weather0 As System.Windows.Forms.ComboBox
    Friend WithEvents cb_sagyo1 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_bojo1 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_sagyo2 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_bojo2 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_weather1 As System.Windows.Forms.ComboBox
    Friend WithEvents cb_weather2 As System.Windows.Forms.ComboBox
    Friend WithEvents b_query As System.Windows.Forms.Button
    Friend WithEvents cb_zenjitu As System.Windows.Forms.Button
    Friend WithEvents cb_nextjitu As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(wf_diary_entry))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.rtb_kiji2 = New System.Windows.Forms.RichTextBox
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.cb_weather2 = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cb_bojo2 = New System.Windows.Forms.CheckBox
        Me.cb_sagyo2 = New System.Windows.Forms.CheckBox
        Me.tb_shitudo2 = New System.Windows.Forms.TextBox
        Me.tb_minon2 = New System.Windows.Forms.TextBox
        Me.tb_maxon2 = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.tb_title2 = New System.Windows.Forms.TextBox
        Me.cb_place2 = New System.Windows.Forms.ComboBox
        Me.dtp_hiduke2 = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.rtb_kiji1 = New System.Windows.Forms.RichTextBox
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.cb_weather1 = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cb_bojo1 = New System.Windows.Forms.CheckBox
        Me.cb_sagyo1 = New System.Windows.Forms.CheckBox
        Me.tb_shitudo1 = New System.Windows.Forms.TextBox
        Me.tb_minon1 = New System.Windows.Forms.TextBox
        Me.tb_maxon1 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.tb_title1 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cb_place1 = New System.Windows.Forms.ComboBox
        Me.dtp_hiduke1 = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.rtb_kiji0 = New System.Windows.Forms.RichTextBox
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.cb_weather0 = New System.Windows.Forms.ComboBox
        Me.tb_shitudo0 = New System.Windows.Forms.TextBox
        Me.tb_maxon0 = New System.Windows.Forms.TextBox
        Me.tb_minon0 = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cb_bojo0 = New System.Windows.Forms.CheckBox
        Me.cb_sagyo0 = New System.Windows.Forms.CheckBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.tb_title0 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cb_place0 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtp_hiduke0 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cb_nextjitu = New System.Windows.Forms.Button
        Me.cb_zenjitu = New System.Windows.Forms.Button
        Me.b_query = New System.Windows.Forms.Button
        Me.b_del = New System.Windows.Forms.Button
        Me.b_upd = New System.Windows.Forms.Button
        Me.b_close = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel8.SuspendLayout()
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
        Me.Panel1.Size = New System.Drawing.Size(1028, 526)
        Me.Panel1.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.Splitter1)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1028, 470)
        Me.Panel3.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Panel7)
        Me.Panel5.Controls.Add(Me.Splitter2)
        Me.Panel5.Controls.Add(Me.Panel6)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(345, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(683, 470)
        Me.Panel5.TabIndex = 0
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel7.Controls.Add(Me.Panel16)
        Me.Panel7.Controls.Add(Me.Panel13)
        Me.Panel7.Controls.Add(Me.Panel10)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(345, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(338, 470)
        Me.Panel7.TabIndex = 0
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.rtb_kiji2)
        Me.Panel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel16.Location = New System.Drawing.Point(0, 144)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(334, 138)
        Me.Panel16.TabIndex = 0
        '
        'rtb_kiji2
        '
        Me.rtb_kiji2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtb_kiji2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rtb_kiji2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.rtb_kiji2.Location = New System.Drawing.Point(0, 0)
        Me.rtb_kiji2.Name = "rtb_kiji2"
        Me.rtb_kiji2.ReadOnly = True
        Me.rtb_kiji2.Size = New System.Drawing.Size(334, 138)
        Me.rtb_kiji2.TabIndex = 0
        Me.rtb_kiji2.Text = ""
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.cb_weather2)
        Me.Panel13.Controls.Add(Me.GroupBox3)
        Me.Panel13.Controls.Add(Me.tb_shitudo2)
        Me.Panel13.Controls.Add(Me.tb_minon2)
        Me.Panel13.Controls.Add(Me.tb_maxon2)
        Me.Panel13.Controls.Add(Me.Label33)
        Me.Panel13.Controls.Add(Me.Label31)
        Me.Panel13.Controls.Add(Me.Label30)
        Me.Panel13.Controls.Add(Me.Label29)
        Me.Panel13.Controls.Add(Me.Label28)
        Me.Panel13.Controls.Add(Me.Label27)
        Me.Panel13.Controls.Add(Me.Label26)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel13.Location = New System.Drawing.Point(0, 282)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(334, 184)
        Me.Panel13.TabIndex = 0
        '
        'cb_weather2
        '
        Me.cb_weather2.Enabled = False
        Me.cb_weather2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_weather2.Location = New System.Drawing.Point(88, 8)
        Me.cb_weather2.Name = "cb_weather2"
        Me.cb_weather2.Size = New System.Drawing.Size(232, 24)
        Me.cb_weather2.TabIndex = 17
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cb_bojo2)
        Me.GroupBox3.Controls.Add(Me.cb_sagyo2)
        Me.GroupBox3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(16, 112)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(168, 64)
        Me.GroupBox3.TabIndex = 16
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "区分"
        '
        'cb_bojo2
        '
        Me.cb_bojo2.Enabled = False
        Me.cb_bojo2.Location = New System.Drawing.Point(88, 24)
        Me.cb_bojo2.Name = "cb_bojo2"
        Me.cb_bojo2.Size = New System.Drawing.Size(64, 24)
        Me.cb_bojo2.TabIndex = 1
        Me.cb_bojo2.Text = "防除"
        '
        'cb_sagyo2
        '
        Me.cb_sagyo2.Enabled = False
        Me.cb_sagyo2.Location = New System.Drawing.Point(16, 24)
        Me.cb_sagyo2.Name = "cb_sagyo2"
        Me.cb_sagyo2.Size = New System.Drawing.Size(64, 24)
        Me.cb_sagyo2.TabIndex = 0
        Me.cb_sagyo2.Text = "作業"
        '
        'tb_shitudo2
        '
        Me.tb_shitudo2.BackColor = System.Drawing.SystemColors.Control
        Me.tb_shitudo2.Enabled = False
        Me.tb_shitudo2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tb_shitudo2.Location = New System.Drawing.Point(88, 80)
        Me.tb_shitudo2.MaxLength = 3
        Me.tb_shitudo2.Name = "tb_shitudo2"
        Me.tb_shitudo2.Size = New System.Drawing.Size(48, 23)
        Me.tb_shitudo2.TabIndex = 15
        Me.tb_shitudo2.Text = "0"
        Me.tb_shitudo2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tb_minon2
        '
        Me.tb_minon2.BackColor = System.Drawing.SystemColors.Control
        Me.tb_minon2.Enabled = False
        Me.tb_minon2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tb_minon2.Location = New System.Drawing.Point(240, 44)
        Me.tb_minon2.MaxLength = 6
        Me.tb_minon2.Name = "tb_minon2"
        Me.tb_minon2.Size = New System.Drawing.Size(48, 23)
        Me.tb_minon2.TabIndex = 14
        Me.tb_minon2.Text = "0"
        Me.tb_minon2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tb_maxon2
        '
        Me.tb_maxon2.BackColor = System.Drawing.SystemColors.Control
        Me.tb_maxon2.Enabled = False
        Me.tb_maxon2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tb_maxon2.Location = New System.Drawing.Point(88, 44)
        Me.tb_maxon2.MaxLength = 5
        Me.tb_maxon2.Name = "tb_maxon2"
        Me.tb_maxon2.Size = New System.Drawing.Size(48, 23)
        Me.tb_maxon2.TabIndex = 13
        Me.tb_maxon2.Text = "0"
        Me.tb_maxon2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.Location = New System.Drawing.Point(8, 79)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(80, 23)
        Me.Label33.TabIndex = 12
        Me.Label33.Text = "日照時間："
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.Location = New System.Drawing.Point(8, 8)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(80, 23)
        Me.Label31.TabIndex = 6
        Me.Label31.Text = "天 気："
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.Location = New System.Drawing.Point(160, 44)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(80, 23)
        Me.Label30.TabIndex = 7
        Me.Label30.Text = "最低気温："
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.Location = New System.Drawing.Point(136, 44)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(24, 23)
        Me.Label29.TabIndex = 8
        Me.Label29.Text = "℃"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.Location = New System.Drawing.Point(8, 44)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(80, 23)
        Me.Label28.TabIndex = 9
        Me.Label28.Text = "最高気温："
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.Location = New System.Drawing.Point(296, 44)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(24, 23)
        Me.Label27.TabIndex = 10
        Me.Label27.Text = "℃"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.Location = New System.Drawing.Point(136, 79)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(24, 23)
        Me.Label26.TabIndex = 11
        Me.Label26.Text = "％"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label26.Visible = False
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Label12)
        Me.Panel10.Controls.Add(Me.Label11)
        Me.Panel10.Controls.Add(Me.tb_title2)
        Me.Panel10.Controls.Add(Me.cb_place2)
        Me.Panel10.Controls.Add(Me.dtp_hiduke2)
        Me.Panel10.Controls.Add(Me.Label6)
        Me.Panel10.Controls.Add(Me.Label5)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(334, 144)
        Me.Panel10.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 118)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 16)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "記 事"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(24, 84)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 23)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "タイトル："
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tb_title2
        '
        Me.tb_title2.BackColor = System.Drawing.SystemColors.Control
        Me.tb_title2.Enabled = False
        Me.tb_title2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tb_title2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.tb_title2.Location = New System.Drawing.Point(88, 84)
        Me.tb_title2.Name = "tb_title2"
        Me.tb_title2.Size = New System.Drawing.Size(240, 23)
        Me.tb_title2.TabIndex = 4
        Me.tb_title2.Text = ""
        '
        'cb_place2
        '
        Me.cb_place2.BackColor = System.Drawing.SystemColors.Window
        Me.cb_place2.Enabled = False
        Me.cb_place2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_place2.Location = New System.Drawing.Point(88, 50)
        Me.cb_place2.Name = "cb_place2"
        Me.cb_place2.Size = New System.Drawing.Size(240, 24)
        Me.cb_place2.TabIndex = 3
        '
        'dtp_hiduke2
        '
        Me.dtp_hiduke2.CalendarFont = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtp_hiduke2.Enabled = False
        Me.dtp_hiduke2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtp_hiduke2.Location = New System.Drawing.Point(88, 16)
        Me.dtp_hiduke2.Name = "dtp_hiduke2"
        Me.dtp_hiduke2.Size = New System.Drawing.Size(136, 23)
        Me.dtp_hiduke2.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(0, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 23)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "作物・区分："
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(32, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 23)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "日 付："
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Splitter2
        '
        Me.Splitter2.Location = New System.Drawing.Point(337, 0)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(8, 470)
        Me.Splitter2.TabIndex = 1
        Me.Splitter2.TabStop = False
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.Panel15)
        Me.Panel6.Controls.Add(Me.Panel12)
        Me.Panel6.Controls.Add(Me.Panel9)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(337, 470)
        Me.Panel6.TabIndex = 0
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.rtb_kiji1)
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel15.Location = New System.Drawing.Point(0, 144)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(333, 138)
        Me.Panel15.TabIndex = 0
        '
        'rtb_kiji1
        '
        Me.rtb_kiji1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtb_kiji1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rtb_kiji1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.rtb_kiji1.Location = New System.Drawing.Point(0, 0)
        Me.rtb_kiji1.Name = "rtb_kiji1"
        Me.rtb_kiji1.ReadOnly = True
        Me.rtb_kiji1.Size = New System.Drawing.Size(333, 138)
        Me.rtb_kiji1.TabIndex = 0
        Me.rtb_kiji1.Text = ""
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.cb_weather1)
        Me.Panel12.Controls.Add(Me.GroupBox2)
        Me.Panel12.Controls.Add(Me.tb_shitudo1)
        Me.Panel12.Controls.Add(Me.tb_minon1)
        Me.Panel12.Controls.Add(Me.tb_maxon1)
        Me.Panel12.Controls.Add(Me.Label32)
        Me.Panel12.Controls.Add(Me.Label25)
        Me.Panel12.Controls.Add(Me.Label24)
        Me.Panel12.Controls.Add(Me.Label23)
        Me.Panel12.Controls.Add(Me.Label22)
        Me.Panel12.Controls.Add(Me.Label21)
        Me.Panel12.Controls.Add(Me.Label20)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel12.Location = New System.Drawing.Point(0, 282)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(333, 184)
        Me.Panel12.TabIndex = 0
        '
        'cb_weather1
        '
        Me.cb_weather1.Enabled = False
        Me.cb_weather1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_weather1.Location = New System.Drawing.Point(88, 8)
        Me.cb_weather1.Name = "cb_weather1"
        Me.cb_weather1.Size = New System.Drawing.Size(232, 24)
        Me.cb_weather1.TabIndex = 11
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cb_bojo1)
        Me.GroupBox2.Controls.Add(Me.cb_sagyo1)
        Me.GroupBox2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(16, 112)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(168, 64)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "区分"
        '
        'cb_bojo1
        '
        Me.cb_bojo1.Enabled = False
        Me.cb_bojo1.Location = New System.Drawing.Point(88, 24)
        Me.cb_bojo1.Name = "cb_bojo1"
        Me.cb_bojo1.Size = New System.Drawing.Size(64, 24)
        Me.cb_bojo1.TabIndex = 1
        Me.cb_bojo1.Text = "防除"
        '
        'cb_sagyo1
        '
        Me.cb_sagyo1.Enabled = False
        Me.cb_sagyo1.Location = New System.Drawing.Point(16, 24)
        Me.cb_sagyo1.Name = "cb_sagyo1"
        Me.cb_sagyo1.Size = New System.Drawing.Size(64, 24)
        Me.cb_sagyo1.TabIndex = 0
        Me.cb_sagyo1.Text = "作業"
        '
        'tb_shitudo1
        '
        Me.tb_shitudo1.BackColor = System.Drawing.SystemColors.Control
        Me.tb_shitudo1.Enabled = False
        Me.tb_shitudo1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tb_shitudo1.Location = New System.Drawing.Point(88, 80)
        Me.tb_shitudo1.MaxLength = 3
        Me.tb_shitudo1.Name = "tb_shitudo1"
        Me.tb_shitudo1.Size = New System.Drawing.Size(48, 23)
        Me.tb_shitudo1.TabIndex = 9
        Me.tb_shitudo1.Text = "0"
        Me.tb_shitudo1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tb_minon1
        '
        Me.tb_minon1.BackColor = System.Drawing.SystemColors.Control
        Me.tb_minon1.Enabled = False
        Me.tb_minon1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tb_minon1.Location = New System.Drawing.Point(240, 44)
        Me.tb_minon1.MaxLength = 6
        Me.tb_minon1.Name = "tb_minon1"
        Me.tb_minon1.Size = New System.Drawing.Size(48, 23)
        Me.tb_minon1.TabIndex = 8
        Me.tb_minon1.Text = "0"
        Me.tb_minon1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tb_maxon1
        '
        Me.tb_maxon1.BackColor = System.Drawing.SystemColors.Control
        Me.tb_maxon1.Enabled = False
        Me.tb_maxon1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tb_maxon1.Location = New System.Drawing.Point(88, 44)
        Me.tb_maxon1.MaxLength = 5
        Me.tb_maxon1.Name = "tb_maxon1"
        Me.tb_maxon1.Size = New System.Drawing.Size(48, 23)
        Me.tb_maxon1.TabIndex = 7
        Me.tb_maxon1.Text = "0"
        Me.tb_maxon1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.Location = New System.Drawing.Point(8, 79)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(80, 23)
        Me.Label32.TabIndex = 6
        Me.Label32.Text = "日照時間："
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(136, 79)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(24, 23)
        Me.Label25.TabIndex = 5
        Me.Label25.Text = "％"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label25.Visible = False
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.Location = New System.Drawing.Point(288, 44)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(24, 23)
        Me.Label24.TabIndex = 4
        Me.Label24.Text = "℃"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(8, 44)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(80, 23)
        Me.Label23.TabIndex = 3
        Me.Label23.Text = "最高気温："
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.Location = New System.Drawing.Point(136, 44)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(24, 23)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "℃"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(160, 44)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(80, 23)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "最低気温："
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(8, 8)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 23)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "天 気："
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.tb_title1)
        Me.Panel9.Controls.Add(Me.Label10)
        Me.Panel9.Controls.Add(Me.Label9)
        Me.Panel9.Controls.Add(Me.cb_place1)
        Me.Panel9.Controls.Add(Me.dtp_hiduke1)
        Me.Panel9.Controls.Add(Me.Label4)
        Me.Panel9.Controls.Add(Me.Label3)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(333, 144)
        Me.Panel9.TabIndex = 0
        '
        'tb_title1
        '
        Me.tb_title1.BackColor = System.Drawing.SystemColors.Control
        Me.tb_title1.Enabled = False
        Me.tb_title1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tb_title1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.tb_title1.Location = New System.Drawing.Point(88, 84)
        Me.tb_title1.Name = "tb_title1"
        Me.tb_title1.Size = New System.Drawing.Size(240, 23)
        Me.tb_title1.TabIndex = 6
        Me.tb_title1.Text = ""
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 118)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 16)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "記 事"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(24, 84)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 23)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "タイトル："
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_place1
        '
        Me.cb_place1.BackColor = System.Drawing.SystemColors.Window
        Me.cb_place1.Enabled = False
        Me.cb_place1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_place1.Location = New System.Drawing.Point(88, 50)
        Me.cb_place1.Name = "cb_place1"
        Me.cb_place1.Size = New System.Drawing.Size(240, 24)
        Me.cb_place1.TabIndex = 3
        '
        'dtp_hiduke1
        '
        Me.dtp_hiduke1.CalendarFont = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtp_hiduke1.Enabled = False
        Me.dtp_hiduke1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtp_hiduke1.Location = New System.Drawing.Point(88, 16)
        Me.dtp_hiduke1.Name = "dtp_hiduke1"
        Me.dtp_hiduke1.Size = New System.Drawing.Size(136, 23)
        Me.dtp_hiduke1.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 23)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "作物・区分："
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(32, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 23)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "日 付："
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(337, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(8, 470)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.Panel14)
        Me.Panel4.Controls.Add(Me.Panel11)
        Me.Panel4.Controls.Add(Me.Panel8)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(337, 470)
        Me.Panel4.TabIndex = 0
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.rtb_kiji0)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel14.Location = New System.Drawing.Point(0, 144)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(333, 138)
        Me.Panel14.TabIndex = 2
        '
        'rtb_kiji0
        '
        Me.rtb_kiji0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtb_kiji0.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rtb_kiji0.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.rtb_kiji0.Location = New System.Drawing.Point(0, 0)
        Me.rtb_kiji0.Name = "rtb_kiji0"
        Me.rtb_kiji0.Size = New System.Drawing.Size(333, 138)
        Me.rtb_kiji0.TabIndex = 4
        Me.rtb_kiji0.Text = ""
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.Label19)
        Me.Panel11.Controls.Add(Me.Label18)
        Me.Panel11.Controls.Add(Me.Label17)
        Me.Panel11.Controls.Add(Me.cb_weather0)
        Me.Panel11.Controls.Add(Me.tb_shitudo0)
        Me.Panel11.Controls.Add(Me.tb_maxon0)
        Me.Panel11.Controls.Add(Me.tb_minon0)
        Me.Panel11.Controls.Add(Me.GroupBox1)
        Me.Panel11.Controls.Add(Me.Label16)
        Me.Panel11.Controls.Add(Me.Label15)
        Me.Panel11.Controls.Add(Me.Label14)
        Me.Panel11.Controls.Add(Me.Label13)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel11.Location = New System.Drawing.Point(0, 282)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(333, 184)
        Me.Panel11.TabIndex = 3
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(136, 79)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(24, 23)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "％"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label19.Visible = False
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(296, 44)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(24, 23)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "℃"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(136, 44)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(24, 23)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "℃"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb_weather0
        '
        Me.cb_weather0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_weather0.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_weather0.Location = New System.Drawing.Point(88, 8)
        Me.cb_weather0.Name = "cb_weather0"
        Me.cb_weather0.Size = New System.Drawing.Size(232, 24)
        Me.cb_weather0.TabIndex = 5
        '
        'tb_shitudo0
        '
        Me.tb_shitudo0.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tb_shitudo0.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.tb_shitudo0.Location = New System.Drawing.Point(88, 80)
        Me.tb_shitudo0.MaxLength = 3
        Me.tb_shitudo0.Name = "tb_shitudo0"
        Me.tb_shitudo0.Size = New System.Drawing.Size(48, 23)
        Me.tb_shitudo0.TabIndex = 8
        Me.tb_shitudo0.Text = ""
        Me.tb_shitudo0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tb_maxon0
        '
        Me.tb_maxon0.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tb_maxon0.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.tb_maxon0.Location = New System.Drawing.Point(88, 44)
        Me.tb_maxon0.MaxLength = 5
        Me.tb_maxon0.Name = "tb_maxon0"
        Me.tb_maxon0.Size = New System.Drawing.Size(48, 23)
        Me.tb_maxon0.TabIndex = 6
        Me.tb_maxon0.Text = ""
        Me.tb_maxon0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tb_minon0
        '
        Me.tb_minon0.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tb_minon0.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.tb_minon0.Location = New System.Drawing.Point(248, 44)
        Me.tb_minon0.MaxLength = 6
        Me.tb_minon0.Name = "tb_minon0"
        Me.tb_minon0.Size = New System.Drawing.Size(48, 23)
        Me.tb_minon0.TabIndex = 7
        Me.tb_minon0.Text = ""
        Me.tb_minon0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cb_bojo0)
        Me.GroupBox1.Controls.Add(Me.cb_sagyo0)
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(16, 112)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(168, 64)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "区分"
        '
        'cb_bojo0
        '
        Me.cb_bojo0.Location = New System.Drawing.Point(96, 24)
        Me.cb_bojo0.Name = "cb_bojo0"
        Me.cb_bojo0.Size = New System.Drawing.Size(64, 24)
        Me.cb_bojo0.TabIndex = 11
        Me.cb_bojo0.Text = "防除"
        '
        'cb_sagyo0
        '
        Me.cb_sagyo0.Location = New System.Drawing.Point(16, 24)
        Me.cb_sagyo0.Name = "cb_sagyo0"
        Me.cb_sagyo0.Size = New System.Drawing.Size(64, 24)
        Me.cb_sagyo0.TabIndex = 10
        Me.cb_sagyo0.Text = "作業"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(0, 79)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 23)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "日照時間："
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 44)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 23)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "最高気温："
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(168, 44)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 23)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "最低気温："
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(16, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 24)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "天 気："
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Label8)
        Me.Panel8.Controls.Add(Me.tb_title0)
        Me.Panel8.Controls.Add(Me.Label7)
        Me.Panel8.Controls.Add(Me.cb_place0)
        Me.Panel8.Controls.Add(Me.Label2)
        Me.Panel8.Controls.Add(Me.dtp_hiduke0)
        Me.Panel8.Controls.Add(Me.Label1)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(333, 144)
        Me.Panel8.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 118)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 16)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "記 事"
        '
        'tb_title0
        '
        Me.tb_title0.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tb_title0.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.tb_title0.Location = New System.Drawing.Point(88, 84)
        Me.tb_title0.Name = "tb_title0"
        Me.tb_title0.Size = New System.Drawing.Size(240, 23)
        Me.tb_title0.TabIndex = 3
        Me.tb_title0.Text = ""
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(24, 84)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 23)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "タイトル："
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_place0
        '
        Me.cb_place0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_place0.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_place0.Location = New System.Drawing.Point(88, 50)
        Me.cb_place0.Name = "cb_place0"
        Me.cb_place0.Size = New System.Drawing.Size(240, 24)
        Me.cb_place0.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "作物・区分："
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp_hiduke0
        '
        Me.dtp_hiduke0.CalendarFont = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtp_hiduke0.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtp_hiduke0.Location = New System.Drawing.Point(88, 16)
        Me.dtp_hiduke0.Name = "dtp_hiduke0"
        Me.dtp_hiduke0.Size = New System.Drawing.Size(136, 23)
        Me.dtp_hiduke0.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(32, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "日 付："
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_nextjitu)
        Me.Panel2.Controls.Add(Me.cb_zenjitu)
        Me.Panel2.Controls.Add(Me.b_query)
        Me.Panel2.Controls.Add(Me.b_del)
        Me.Panel2.Controls.Add(Me.b_upd)
        Me.Panel2.Controls.Add(Me.b_close)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 470)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1028, 56)
        Me.Panel2.TabIndex = 0
        '
        'cb_nextjitu
        '
        Me.cb_nextjitu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_nextjitu.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_nextjitu.Location = New System.Drawing.Point(640, 8)
        Me.cb_nextjitu.Name = "cb_nextjitu"
        Me.cb_nextjitu.Size = New System.Drawing.Size(96, 40)
        Me.cb_nextjitu.TabIndex = 6
        Me.cb_nextjitu.Text = "次の日"
        '
        'cb_zenjitu
        '
        Me.cb_zenjitu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_zenjitu.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_zenjitu.Location = New System.Drawing.Point(536, 8)
        Me.cb_zenjitu.Name = "cb_zenjitu"
        Me.cb_zenjitu.Size = New System.Drawing.Size(96, 40)
        Me.cb_zenjitu.TabIndex = 5
        Me.cb_zenjitu.Text = "前の日"
        '
        'b_query
        '
        Me.b_query.Cursor = System.Windows.Forms.Cursors.Hand
        Me.b_query.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.b_query.Location = New System.Drawing.Point(152, 8)
        Me.b_query.Name = "b_query"
        Me.b_query.Size = New System.Drawing.Size(96, 40)
        Me.b_query.TabIndex = 3
        Me.b_query.Text = "表示"
        '
        'b_del
        '
        Me.b_del.Cursor = System.Windows.Forms.Cursors.Hand
        Me.b_del.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.b_del.Location = New System.Drawing.Point(408, 8)
        Me.b_del.Name = "b_del"
        Me.b_del.Size = New System.Drawing.Size(96, 40)
        Me.b_del.TabIndex = 2
        Me.b_del.Text = "削除"
        '
        'b_upd
        '
        Me.b_upd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.b_upd.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.b_upd.Location = New System.Drawing.Point(296, 8)
        Me.b_upd.Name = "b_upd"
        Me.b_upd.Size = New System.Drawing.Size(96, 40)
        Me.b_upd.TabIndex = 1
        Me.b_upd.Text = "更新"
        '
        'b_close
        '
        Me.b_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.b_close.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.b_close.Location = New System.Drawing.Point(8, 8)
        Me.b_close.Name = "b_close"
        Me.b_close.Size = New System.Drawing.Size(96, 40)
        Me.b_close.TabIndex = 4
        Me.b_close.Text = "閉じる"
        '
        'wf_diary_entry
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(1028, 526)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "wf_diary_entry"
        Me.Text = "日誌入力"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
