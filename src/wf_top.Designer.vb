Partial Class wf_top
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents b_diary_inp As System.Windows.Forms.Button
    Friend WithEvents b_diary_lst As System.Windows.Forms.Button
    Friend WithEvents b_kion_glph As System.Windows.Forms.Button
    Friend WithEvents b_weather As System.Windows.Forms.Button
    Friend WithEvents b_plase As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents b_sysclose As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents b_search As System.Windows.Forms.Button
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents FpSpread2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpSpread2_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents b_search2 As System.Windows.Forms.Button
    Friend WithEvents rb_kyureki_on As System.Windows.Forms.RadioButton
    Friend WithEvents rb_kyureki_off As System.Windows.Forms.RadioButton
    Friend WithEvents b_farm As System.Windows.Forms.Button
    Friend WithEvents b_web As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim textCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim textCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim textCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim textCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(wf_top))
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.FpSpread2 = New FarPoint.Win.Spread.FpSpread()
        Me.FpSpread2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.rb_kyureki_off = New System.Windows.Forms.RadioButton()
        Me.rb_kyureki_on = New System.Windows.Forms.RadioButton()
        Me.b_search2 = New System.Windows.Forms.Button()
        Me.b_search = New System.Windows.Forms.Button()
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread()
        Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.b_web = New System.Windows.Forms.Button()
        Me.b_farm = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.b_sysclose = New System.Windows.Forms.Button()
        Me.b_plase = New System.Windows.Forms.Button()
        Me.b_weather = New System.Windows.Forms.Button()
        Me.b_kion_glph = New System.Windows.Forms.Button()
        Me.b_diary_lst = New System.Windows.Forms.Button()
        Me.b_diary_inp = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.FpSpread2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread2_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1024, 734)
        Me.Panel1.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(208, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(816, 734)
        Me.Panel3.TabIndex = 1
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.FpSpread2)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 104)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(816, 630)
        Me.Panel6.TabIndex = 1
        '
        'FpSpread2
        '
        Me.FpSpread2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpSpread2.Location = New System.Drawing.Point(0, 0)
        Me.FpSpread2.Name = "FpSpread2"
        Me.FpSpread2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread2_Sheet1})
        Me.FpSpread2.Size = New System.Drawing.Size(816, 630)
        Me.FpSpread2.TabIndex = 0
        '
        'FpSpread2_Sheet1
        '
        Me.FpSpread2_Sheet1.Reset()
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.FpSpread2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpSpread2_Sheet1.ColumnCount = 8
        Me.FpSpread2_Sheet1.RowCount = 0
        Me.FpSpread2_Sheet1.ColumnHeader.Cells.Get(0, 0).Text = "日付"
        Me.FpSpread2_Sheet1.ColumnHeader.Cells.Get(0, 1).Text = "天気"
        Me.FpSpread2_Sheet1.ColumnHeader.Cells.Get(0, 2).Text = "タイトル"
        Me.FpSpread2_Sheet1.ColumnHeader.Cells.Get(0, 3).Text = "記事"
        Me.FpSpread2_Sheet1.ColumnHeader.Cells.Get(0, 4).Text = "前年記事"
        Me.FpSpread2_Sheet1.ColumnHeader.Cells.Get(0, 5).Text = "日付2"
        Me.FpSpread2_Sheet1.ColumnHeader.Cells.Get(0, 6).Text = "作物・区分"
        Me.FpSpread2_Sheet1.ColumnHeader.Cells.Get(0, 7).Text = "作物・区分CD"
        Me.FpSpread2_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FpSpread2_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.FpSpread2_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.FpSpread2_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        ButtonCellType1.TextOrientation = CType(1, FarPoint.Win.TextOrientation)
        ButtonCellType1.WordWrap = True
        Me.FpSpread2_Sheet1.Columns.Get(0).CellType = ButtonCellType1
        Me.FpSpread2_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FpSpread2_Sheet1.Columns.Get(0).Label = "日付"
        Me.FpSpread2_Sheet1.Columns.Get(0).Width = 120.0!
        textCellType1.Multiline = True
        textCellType1.WordWrap = True
        Me.FpSpread2_Sheet1.Columns.Get(1).CellType = textCellType1
        Me.FpSpread2_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FpSpread2_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread2_Sheet1.Columns.Get(1).Label = "天気"
        Me.FpSpread2_Sheet1.Columns.Get(1).Locked = True
        Me.FpSpread2_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread2_Sheet1.Columns.Get(1).Width = 77.0!
        textCellType2.Multiline = True
        textCellType2.WordWrap = True
        Me.FpSpread2_Sheet1.Columns.Get(2).CellType = textCellType2
        Me.FpSpread2_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FpSpread2_Sheet1.Columns.Get(2).Label = "タイトル"
        Me.FpSpread2_Sheet1.Columns.Get(2).Locked = True
        Me.FpSpread2_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread2_Sheet1.Columns.Get(2).Width = 108.0!
        textCellType3.Multiline = True
        textCellType3.WordWrap = True
        Me.FpSpread2_Sheet1.Columns.Get(3).CellType = textCellType3
        Me.FpSpread2_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FpSpread2_Sheet1.Columns.Get(3).Label = "記事"
        Me.FpSpread2_Sheet1.Columns.Get(3).Locked = True
        Me.FpSpread2_Sheet1.Columns.Get(3).Width = 240.0!
        textCellType4.Multiline = True
        textCellType4.WordWrap = True
        Me.FpSpread2_Sheet1.Columns.Get(4).CellType = textCellType4
        Me.FpSpread2_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FpSpread2_Sheet1.Columns.Get(4).Label = "前年記事"
        Me.FpSpread2_Sheet1.Columns.Get(4).Locked = True
        Me.FpSpread2_Sheet1.Columns.Get(4).Width = 240.0!
        DateTimeCellType1.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        Me.FpSpread2_Sheet1.Columns.Get(5).CellType = DateTimeCellType1
        Me.FpSpread2_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FpSpread2_Sheet1.Columns.Get(5).Label = "日付2"
        Me.FpSpread2_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread2_Sheet1.Columns.Get(5).Width = 89.0!
        Me.FpSpread2_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FpSpread2_Sheet1.Columns.Get(6).Label = "作物・区分"
        Me.FpSpread2_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread2_Sheet1.Columns.Get(6).Width = 151.0!
        Me.FpSpread2_Sheet1.Columns.Get(7).Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FpSpread2_Sheet1.Columns.Get(7).Label = "作物・区分CD"
        Me.FpSpread2_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread2_Sheet1.Columns.Get(7).Width = 115.0!
        Me.FpSpread2_Sheet1.DataAutoCellTypes = False
        Me.FpSpread2_Sheet1.DataAutoSizeColumns = False
        Me.FpSpread2_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.FpSpread2_Sheet1.RowHeader.Visible = False
        Me.FpSpread2_Sheet1.Rows.Default.Height = 55.0!
        Me.FpSpread2_Sheet1.SheetName = "Sheet1"
        Me.FpSpread2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.rb_kyureki_off)
        Me.Panel5.Controls.Add(Me.rb_kyureki_on)
        Me.Panel5.Controls.Add(Me.b_search2)
        Me.Panel5.Controls.Add(Me.b_search)
        Me.Panel5.Controls.Add(Me.FpSpread1)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(816, 104)
        Me.Panel5.TabIndex = 0
        '
        'rb_kyureki_off
        '
        Me.rb_kyureki_off.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb_kyureki_off.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_kyureki_off.Location = New System.Drawing.Point(96, 72)
        Me.rb_kyureki_off.Name = "rb_kyureki_off"
        Me.rb_kyureki_off.Size = New System.Drawing.Size(96, 32)
        Me.rb_kyureki_off.TabIndex = 4
        Me.rb_kyureki_off.Text = "新暦表示"
        Me.rb_kyureki_off.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rb_kyureki_on
        '
        Me.rb_kyureki_on.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb_kyureki_on.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_kyureki_on.Location = New System.Drawing.Point(0, 72)
        Me.rb_kyureki_on.Name = "rb_kyureki_on"
        Me.rb_kyureki_on.Size = New System.Drawing.Size(96, 32)
        Me.rb_kyureki_on.TabIndex = 3
        Me.rb_kyureki_on.Text = "旧暦表示"
        Me.rb_kyureki_on.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'b_search2
        '
        Me.b_search2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.b_search2.Image = CType(resources.GetObject("b_search2.Image"), System.Drawing.Image)
        Me.b_search2.Location = New System.Drawing.Point(720, 8)
        Me.b_search2.Name = "b_search2"
        Me.b_search2.Size = New System.Drawing.Size(72, 64)
        Me.b_search2.TabIndex = 2
        Me.b_search2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'b_search
        '
        Me.b_search.Cursor = System.Windows.Forms.Cursors.Hand
        Me.b_search.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.b_search.Image = CType(resources.GetObject("b_search.Image"), System.Drawing.Image)
        Me.b_search.Location = New System.Drawing.Point(632, 8)
        Me.b_search.Name = "b_search"
        Me.b_search.Size = New System.Drawing.Size(72, 64)
        Me.b_search.TabIndex = 1
        '
        'FpSpread1
        '
        Me.FpSpread1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FpSpread1.EditModeReplace = True
        Me.FpSpread1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.FpSpread1.Location = New System.Drawing.Point(8, 32)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
        Me.FpSpread1.Size = New System.Drawing.Size(616, 32)
        Me.FpSpread1.TabIndex = 0
        Me.FpSpread1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Reset()
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.FpSpread1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpSpread1_Sheet1.ColumnCount = 7
        Me.FpSpread1_Sheet1.RowCount = 1
        Me.FpSpread1_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FpSpread1_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.FpSpread1_Sheet1.Cells.Get(0, 0).ForeColor = System.Drawing.Color.White
        Me.FpSpread1_Sheet1.Cells.Get(0, 0).Locked = True
        Me.FpSpread1_Sheet1.Cells.Get(0, 0).ParseFormatString = "G"
        Me.FpSpread1_Sheet1.Cells.Get(0, 0).Text = "年月："
        Me.FpSpread1_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.FpSpread1_Sheet1.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FpSpread1_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.FpSpread1_Sheet1.Cells.Get(0, 2).ForeColor = System.Drawing.Color.White
        Me.FpSpread1_Sheet1.Cells.Get(0, 2).Locked = True
        Me.FpSpread1_Sheet1.Cells.Get(0, 2).ParseFormatString = "G"
        Me.FpSpread1_Sheet1.Cells.Get(0, 2).Text = "年"
        Me.FpSpread1_Sheet1.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        ComboBoxCellType1.Items = New String() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"}
        ComboBoxCellType1.ListAlignment = FarPoint.Win.ListAlignment.Right
        ComboBoxCellType1.MaxLength = 2
        Me.FpSpread1_Sheet1.Cells.Get(0, 3).CellType = ComboBoxCellType1
        Me.FpSpread1_Sheet1.Cells.Get(0, 3).Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.FpSpread1_Sheet1.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(0, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FpSpread1_Sheet1.Cells.Get(0, 4).Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.FpSpread1_Sheet1.Cells.Get(0, 4).ForeColor = System.Drawing.Color.White
        Me.FpSpread1_Sheet1.Cells.Get(0, 4).Locked = True
        Me.FpSpread1_Sheet1.Cells.Get(0, 4).ParseFormatString = "G"
        Me.FpSpread1_Sheet1.Cells.Get(0, 4).Text = "月"
        Me.FpSpread1_Sheet1.Cells.Get(0, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(0, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FpSpread1_Sheet1.Cells.Get(0, 5).Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.FpSpread1_Sheet1.Cells.Get(0, 5).ForeColor = System.Drawing.Color.White
        Me.FpSpread1_Sheet1.Cells.Get(0, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.FpSpread1_Sheet1.Cells.Get(0, 5).Locked = True
        Me.FpSpread1_Sheet1.Cells.Get(0, 5).ParseFormatString = "G"
        Me.FpSpread1_Sheet1.Cells.Get(0, 5).Text = "作物・区分："
        Me.FpSpread1_Sheet1.Cells.Get(0, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(0, 6).Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.FpSpread1_Sheet1.Cells.Get(0, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Visible = False
        Me.FpSpread1_Sheet1.Columns.Get(0).Width = 49.0!
        Me.FpSpread1_Sheet1.Columns.Get(1).Width = 65.0!
        Me.FpSpread1_Sheet1.Columns.Get(2).Width = 26.0!
        Me.FpSpread1_Sheet1.Columns.Get(3).Width = 46.0!
        Me.FpSpread1_Sheet1.Columns.Get(4).Width = 26.0!
        Me.FpSpread1_Sheet1.Columns.Get(5).Width = 93.0!
        Me.FpSpread1_Sheet1.Columns.Get(6).Width = 308.0!
        Me.FpSpread1_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.FpSpread1_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.FpSpread1_Sheet1.RowHeader.Visible = False
        Me.FpSpread1_Sheet1.Rows.Get(0).Height = 28.0!
        Me.FpSpread1_Sheet1.SheetName = "Sheet1"
        Me.FpSpread1_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.FpSpread1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.b_web)
        Me.Panel2.Controls.Add(Me.b_farm)
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.b_plase)
        Me.Panel2.Controls.Add(Me.b_weather)
        Me.Panel2.Controls.Add(Me.b_kion_glph)
        Me.Panel2.Controls.Add(Me.b_diary_lst)
        Me.Panel2.Controls.Add(Me.b_diary_inp)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(208, 734)
        Me.Panel2.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Location = New System.Drawing.Point(8, 552)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(192, 72)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "SEICAログイン"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'b_web
        '
        Me.b_web.Cursor = System.Windows.Forms.Cursors.Hand
        Me.b_web.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.b_web.Image = CType(resources.GetObject("b_web.Image"), System.Drawing.Image)
        Me.b_web.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.b_web.Location = New System.Drawing.Point(8, 480)
        Me.b_web.Name = "b_web"
        Me.b_web.Size = New System.Drawing.Size(192, 72)
        Me.b_web.TabIndex = 7
        Me.b_web.Text = "WEB"
        Me.b_web.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'b_farm
        '
        Me.b_farm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.b_farm.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.b_farm.Image = CType(resources.GetObject("b_farm.Image"), System.Drawing.Image)
        Me.b_farm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.b_farm.Location = New System.Drawing.Point(8, 384)
        Me.b_farm.Name = "b_farm"
        Me.b_farm.Size = New System.Drawing.Size(192, 72)
        Me.b_farm.TabIndex = 6
        Me.b_farm.Text = "農園情報"
        Me.b_farm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.b_sysclose)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 654)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(208, 80)
        Me.Panel4.TabIndex = 5
        '
        'b_sysclose
        '
        Me.b_sysclose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.b_sysclose.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.b_sysclose.Image = CType(resources.GetObject("b_sysclose.Image"), System.Drawing.Image)
        Me.b_sysclose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.b_sysclose.Location = New System.Drawing.Point(8, 8)
        Me.b_sysclose.Name = "b_sysclose"
        Me.b_sysclose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.b_sysclose.Size = New System.Drawing.Size(192, 72)
        Me.b_sysclose.TabIndex = 0
        Me.b_sysclose.Text = "システムの終了"
        Me.b_sysclose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'b_plase
        '
        Me.b_plase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.b_plase.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.b_plase.Image = CType(resources.GetObject("b_plase.Image"), System.Drawing.Image)
        Me.b_plase.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.b_plase.Location = New System.Drawing.Point(8, 312)
        Me.b_plase.Name = "b_plase"
        Me.b_plase.Size = New System.Drawing.Size(192, 72)
        Me.b_plase.TabIndex = 4
        Me.b_plase.Text = "作物・区分"
        Me.b_plase.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'b_weather
        '
        Me.b_weather.Cursor = System.Windows.Forms.Cursors.Hand
        Me.b_weather.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.b_weather.Image = CType(resources.GetObject("b_weather.Image"), System.Drawing.Image)
        Me.b_weather.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.b_weather.Location = New System.Drawing.Point(8, 240)
        Me.b_weather.Name = "b_weather"
        Me.b_weather.Size = New System.Drawing.Size(192, 72)
        Me.b_weather.TabIndex = 3
        Me.b_weather.Text = "天気設定"
        Me.b_weather.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'b_kion_glph
        '
        Me.b_kion_glph.Cursor = System.Windows.Forms.Cursors.Hand
        Me.b_kion_glph.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.b_kion_glph.Image = CType(resources.GetObject("b_kion_glph.Image"), System.Drawing.Image)
        Me.b_kion_glph.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.b_kion_glph.Location = New System.Drawing.Point(8, 152)
        Me.b_kion_glph.Name = "b_kion_glph"
        Me.b_kion_glph.Size = New System.Drawing.Size(192, 72)
        Me.b_kion_glph.TabIndex = 2
        Me.b_kion_glph.Text = "温度グラフ"
        Me.b_kion_glph.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'b_diary_lst
        '
        Me.b_diary_lst.Cursor = System.Windows.Forms.Cursors.Hand
        Me.b_diary_lst.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.b_diary_lst.Image = CType(resources.GetObject("b_diary_lst.Image"), System.Drawing.Image)
        Me.b_diary_lst.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.b_diary_lst.Location = New System.Drawing.Point(8, 80)
        Me.b_diary_lst.Name = "b_diary_lst"
        Me.b_diary_lst.Size = New System.Drawing.Size(192, 72)
        Me.b_diary_lst.TabIndex = 1
        Me.b_diary_lst.Text = "日誌リスト"
        Me.b_diary_lst.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'b_diary_inp
        '
        Me.b_diary_inp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.b_diary_inp.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.b_diary_inp.Image = CType(resources.GetObject("b_diary_inp.Image"), System.Drawing.Image)
        Me.b_diary_inp.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.b_diary_inp.Location = New System.Drawing.Point(8, 8)
        Me.b_diary_inp.Name = "b_diary_inp"
        Me.b_diary_inp.Size = New System.Drawing.Size(192, 72)
        Me.b_diary_inp.TabIndex = 0
        Me.b_diary_inp.Text = "日誌入力"
        Me.b_diary_inp.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'wf_top
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(1024, 734)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "wf_top"
        Me.Text = "メニュー"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        CType(Me.FpSpread2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread2_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
