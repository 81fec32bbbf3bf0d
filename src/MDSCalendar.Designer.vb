Partial Class MDSCalendar
    Inherits System.Windows.Forms.UserControl

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region " Windows フォーム デザイナーで生成されたコード "
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuJanuary As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFebruary As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMarch As System.Windows.Forms.MenuItem
    Friend WithEvents mnuApril As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMay As System.Windows.Forms.MenuItem
    Friend WithEvents mnuJune As System.Windows.Forms.MenuItem
    Friend WithEvents mnuJuly As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAugust As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSeptember As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOctober As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNovember As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDecember As System.Windows.Forms.MenuItem
    Friend WithEvents pnHeader As System.Windows.Forms.Panel
    Friend WithEvents nudYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents pnButtons As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPrevious As System.Windows.Forms.Button
    '注意 : 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディタは使用しないでください。

    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.mnuJanuary = New System.Windows.Forms.MenuItem
        Me.mnuFebruary = New System.Windows.Forms.MenuItem
        Me.mnuMarch = New System.Windows.Forms.MenuItem
        Me.mnuApril = New System.Windows.Forms.MenuItem
        Me.mnuMay = New System.Windows.Forms.MenuItem
        Me.mnuJune = New System.Windows.Forms.MenuItem
        Me.mnuJuly = New System.Windows.Forms.MenuItem
        Me.mnuAugust = New System.Windows.Forms.MenuItem
        Me.mnuSeptember = New System.Windows.Forms.MenuItem
        Me.mnuOctober = New System.Windows.Forms.MenuItem
        Me.mnuNovember = New System.Windows.Forms.MenuItem
        Me.mnuDecember = New System.Windows.Forms.MenuItem
        Me.pnHeader = New System.Windows.Forms.Panel
        Me.nudYear = New System.Windows.Forms.NumericUpDown
        Me.lblMonth = New System.Windows.Forms.Label
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnPrevious = New System.Windows.Forms.Button
        Me.pnButtons = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnHeader.SuspendLayout()
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuJanuary, Me.mnuFebruary, Me.mnuMarch, Me.mnuApril, Me.mnuMay, Me.mnuJune, Me.mnuJuly, Me.mnuAugust, Me.mnuSeptember, Me.mnuOctober, Me.mnuNovember, Me.mnuDecember})
        '
        'mnuJanuary
        '
        Me.mnuJanuary.Index = 0
        Me.mnuJanuary.Text = "1月"
        '
        'mnuFebruary
        '
        Me.mnuFebruary.Index = 1
        Me.mnuFebruary.Text = "2月"
        '
        'mnuMarch
        '
        Me.mnuMarch.Index = 2
        Me.mnuMarch.Text = "3月"
        '
        'mnuApril
        '
        Me.mnuApril.Index = 3
        Me.mnuApril.Text = "4月"
        '
        'mnuMay
        '
        Me.mnuMay.Index = 4
        Me.mnuMay.Text = "5月"
        '
        'mnuJune
        '
        Me.mnuJune.Index = 5
        Me.mnuJune.Text = "6月"
        '
        'mnuJuly
        '
        Me.mnuJuly.Index = 6
        Me.mnuJuly.Text = "7月"
        '
        'mnuAugust
        '
        Me.mnuAugust.Index = 7
        Me.mnuAugust.Text = "8月"
        '
        'mnuSeptember
        '
        Me.mnuSeptember.Index = 8
        Me.mnuSeptember.Text = "9月"
        '
        'mnuOctober
        '
        Me.mnuOctober.Index = 9
        Me.mnuOctober.Text = "10月"
        '
        'mnuNovember
        '
        Me.mnuNovember.Index = 10
        Me.mnuNovember.Text = "11月"
        '
        'mnuDecember
        '
        Me.mnuDecember.Index = 11
        Me.mnuDecember.Text = "12月"
        '
        'pnHeader
        '
        Me.pnHeader.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.pnHeader.Controls.Add(Me.nudYear)
        Me.pnHeader.Controls.Add(Me.lblMonth)
        Me.pnHeader.Controls.Add(Me.btnNext)
        Me.pnHeader.Controls.Add(Me.btnPrevious)
        Me.pnHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnHeader.Name = "pnHeader"
        Me.pnHeader.Size = New System.Drawing.Size(448, 40)
        Me.pnHeader.TabIndex = 7
        '
        'nudYear
        '
        Me.nudYear.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.nudYear.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.nudYear.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.nudYear.Location = New System.Drawing.Point(264, 8)
        Me.nudYear.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.nudYear.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.nudYear.Name = "nudYear"
        Me.nudYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.nudYear.Size = New System.Drawing.Size(80, 27)
        Me.nudYear.TabIndex = 3
        Me.nudYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudYear.Value = New Decimal(New Integer() {2004, 0, 0, 0})
        '
        'lblMonth
        '
        Me.lblMonth.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.lblMonth.ContextMenu = Me.ContextMenu1
        Me.lblMonth.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblMonth.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.lblMonth.Location = New System.Drawing.Point(88, 0)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(176, 40)
        Me.lblMonth.TabIndex = 2
        Me.lblMonth.Text = "December"
        Me.lblMonth.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.btnNext.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnNext.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.btnNext.Location = New System.Drawing.Point(360, 0)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(88, 40)
        Me.btnNext.TabIndex = 1
        Me.btnNext.Text = ">"
        '
        'btnPrevious
        '
        Me.btnPrevious.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.btnPrevious.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnPrevious.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.btnPrevious.Location = New System.Drawing.Point(0, 0)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(88, 40)
        Me.btnPrevious.TabIndex = 4
        Me.btnPrevious.Text = "<"
        '
        'pnButtons
        '
        Me.pnButtons.Controls.Add(Me.Label7)
        Me.pnButtons.Controls.Add(Me.Label6)
        Me.pnButtons.Controls.Add(Me.Label5)
        Me.pnButtons.Controls.Add(Me.Label4)
        Me.pnButtons.Controls.Add(Me.Label3)
        Me.pnButtons.Controls.Add(Me.Label2)
        Me.pnButtons.Controls.Add(Me.Label1)
        Me.pnButtons.Location = New System.Drawing.Point(0, 40)
        Me.pnButtons.Name = "pnButtons"
        Me.pnButtons.Size = New System.Drawing.Size(448, 328)
        Me.pnButtons.TabIndex = 6
        Me.pnButtons.TabStop = True
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 24)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "日"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(384, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 24)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "土"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label5.Location = New System.Drawing.Point(320, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 24)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "金"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label4.Location = New System.Drawing.Point(256, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 24)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "木"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label3.Location = New System.Drawing.Point(192, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 24)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "水"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label2.Location = New System.Drawing.Point(128, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 24)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "火"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label1.Location = New System.Drawing.Point(64, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "月"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MDSCalendar
        '
        Me.Controls.Add(Me.pnHeader)
        Me.Controls.Add(Me.pnButtons)
        Me.Name = "MDSCalendar"
        Me.Size = New System.Drawing.Size(448, 376)
        Me.pnHeader.ResumeLayout(False)
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
