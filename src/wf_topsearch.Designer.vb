Partial Class wf_topsearch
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents b_search As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MdsCalendar1 As farm_diary.MDSCalendar
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents hiduke1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents hiduke2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents b_cancel As System.Windows.Forms.Button
    Friend WithEvents moji As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(wf_topsearch))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.MdsCalendar1 = New farm_diary.MDSCalendar
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.hiduke2 = New System.Windows.Forms.DateTimePicker
        Me.hiduke1 = New System.Windows.Forms.DateTimePicker
        Me.moji = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.b_search = New System.Windows.Forms.Button
        Me.b_cancel = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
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
        Me.Panel1.Size = New System.Drawing.Size(528, 526)
        Me.Panel1.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(528, 470)
        Me.Panel3.TabIndex = 1
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.MdsCalendar1)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 96)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(528, 374)
        Me.Panel5.TabIndex = 1
        '
        'MdsCalendar1
        '
        Me.MdsCalendar1.Location = New System.Drawing.Point(40, 8)
        Me.MdsCalendar1.Name = "MdsCalendar1"
        Me.MdsCalendar1.SelectedDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.MdsCalendar1.setwav = Nothing
        Me.MdsCalendar1.Size = New System.Drawing.Size(448, 352)
        Me.MdsCalendar1.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.hiduke2)
        Me.Panel4.Controls.Add(Me.hiduke1)
        Me.Panel4.Controls.Add(Me.moji)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(528, 96)
        Me.Panel4.TabIndex = 0
        '
        'hiduke2
        '
        Me.hiduke2.CalendarFont = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.hiduke2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.hiduke2.Location = New System.Drawing.Point(352, 16)
        Me.hiduke2.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.hiduke2.Name = "hiduke2"
        Me.hiduke2.Size = New System.Drawing.Size(160, 26)
        Me.hiduke2.TabIndex = 2
        '
        'hiduke1
        '
        Me.hiduke1.CalendarFont = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.hiduke1.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.hiduke1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.hiduke1.Location = New System.Drawing.Point(136, 16)
        Me.hiduke1.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.hiduke1.Name = "hiduke1"
        Me.hiduke1.Size = New System.Drawing.Size(160, 26)
        Me.hiduke1.TabIndex = 1
        Me.hiduke1.Value = New Date(2005, 6, 28, 0, 0, 0, 0)
        '
        'moji
        '
        Me.moji.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.moji.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.moji.Location = New System.Drawing.Point(136, 56)
        Me.moji.Name = "moji"
        Me.moji.Size = New System.Drawing.Size(376, 26)
        Me.moji.TabIndex = 3
        Me.moji.Text = ""
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(120, 23)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "検索文字列："
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(304, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(40, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "～"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(28, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "検索期間："
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.b_search)
        Me.Panel2.Controls.Add(Me.b_cancel)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 470)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(528, 56)
        Me.Panel2.TabIndex = 0
        '
        'b_search
        '
        Me.b_search.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.b_search.Location = New System.Drawing.Point(136, 8)
        Me.b_search.Name = "b_search"
        Me.b_search.Size = New System.Drawing.Size(96, 40)
        Me.b_search.TabIndex = 1
        Me.b_search.Text = "検索"
        '
        'b_cancel
        '
        Me.b_cancel.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.b_cancel.Location = New System.Drawing.Point(296, 8)
        Me.b_cancel.Name = "b_cancel"
        Me.b_cancel.Size = New System.Drawing.Size(96, 40)
        Me.b_cancel.TabIndex = 0
        Me.b_cancel.Text = "ｷｬﾝｾﾙ"
        '
        'wf_topsearch
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(528, 526)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "wf_topsearch"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "汎用検索"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
