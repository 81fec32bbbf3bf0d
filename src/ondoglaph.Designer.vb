Partial Class ondoglaph
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	
	Public Sub New()
		MyBase.New()
		
		'Windows フォーム デザイナのサポートに必要です。
		InitializeComponent()
		
	End Sub
	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents Panel3 As System.Windows.Forms.Panel
	Friend WithEvents Panel4 As System.Windows.Forms.Panel
	Friend WithEvents Panel5 As System.Windows.Forms.Panel
	Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents b_close As System.Windows.Forms.Button
	Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
	Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
	Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
	Friend WithEvents Panel6 As System.Windows.Forms.Panel
	Friend WithEvents Panel8 As System.Windows.Forms.Panel
	Friend WithEvents FpSpread2 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents Panel7 As System.Windows.Forms.Panel
	Friend WithEvents FpSpread2_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents FpSpread3 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpSpread3_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Chart1 As SoftwareFX.ChartFX.Lite.Chart
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb_url As System.Windows.Forms.ComboBox
    Friend WithEvents AxWebBrowser1 As AxSHDocVw.AxWebBrowser
    Friend WithEvents b_move As System.Windows.Forms.Button
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents toolBarButtonBack As System.Windows.Forms.ToolBarButton
    Friend WithEvents toolBarButtonForward As System.Windows.Forms.ToolBarButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ToolBarButtonStop As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonKoshin As System.Windows.Forms.ToolBarButton
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents sd As System.Windows.Forms.SaveFileDialog
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents AxWebBrowser2 As AxSHDocVw.AxWebBrowser
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents catno As System.Windows.Forms.Label
    Friend WithEvents seisan As System.Windows.Forms.Label
    Friend WithEvents saibaikbn As System.Windows.Forms.Label
    Friend WithEvents menseki As System.Windows.Forms.Label
    Friend WithEvents saibai As System.Windows.Forms.Label
    Friend WithEvents koshin As System.Windows.Forms.Label
    Friend WithEvents syukaname As System.Windows.Forms.Label
    Friend WithEvents sosiki As System.Windows.Forms.Label
    Friend WithEvents tel As System.Windows.Forms.Label
    Friend WithEvents address As System.Windows.Forms.Label
    Friend WithEvents zip As System.Windows.Forms.Label
    Friend WithEvents daihyo As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType
		Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
		Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ondoglaph))
		ButtonCellType1 = New FarPoint.Win.Spread.CellType.ButtonCellType
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.Panel3 = New System.Windows.Forms.Panel
		Me.Splitter1 = New System.Windows.Forms.Splitter
		Me.Panel5 = New System.Windows.Forms.Panel
		Me.TabControl1 = New System.Windows.Forms.TabControl
		Me.TabPage1 = New System.Windows.Forms.TabPage
		Me.Panel6 = New System.Windows.Forms.Panel
		Me.Panel8 = New System.Windows.Forms.Panel
		Me.FpSpread2 = New FarPoint.Win.Spread.FpSpread
		Me.FpSpread2_Sheet1 = New FarPoint.Win.Spread.SheetView
		Me.Panel7 = New System.Windows.Forms.Panel
		Me.Button1 = New System.Windows.Forms.Button
		Me.FpSpread3 = New FarPoint.Win.Spread.FpSpread
        Me.FpSpread3_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Chart1 = New SoftwareFX.ChartFX.Lite.Chart
        Me.TabPage3 = New System.Windows.Forms.TabPage
		Me.Panel10 = New System.Windows.Forms.Panel
		Me.Panel12 = New System.Windows.Forms.Panel
		Me.Panel15 = New System.Windows.Forms.Panel
		Me.AxWebBrowser1 = New AxSHDocVw.AxWebBrowser
		Me.Panel14 = New System.Windows.Forms.Panel
		Me.StatusBar1 = New System.Windows.Forms.StatusBar
		Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
		Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel
		Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
		Me.Panel11 = New System.Windows.Forms.Panel
		Me.ToolBar1 = New System.Windows.Forms.ToolBar
		Me.toolBarButtonBack = New System.Windows.Forms.ToolBarButton
		Me.toolBarButtonForward = New System.Windows.Forms.ToolBarButton
		Me.ToolBarButtonStop = New System.Windows.Forms.ToolBarButton
		Me.ToolBarButtonKoshin = New System.Windows.Forms.ToolBarButton
		Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
		Me.Panel9 = New System.Windows.Forms.Panel
		Me.b_move = New System.Windows.Forms.Button
		Me.cmb_url = New System.Windows.Forms.ComboBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.TabPage4 = New System.Windows.Forms.TabPage
		Me.AxWebBrowser2 = New AxSHDocVw.AxWebBrowser
		Me.Panel17 = New System.Windows.Forms.Panel
		Me.koshin = New System.Windows.Forms.Label
		Me.saibai = New System.Windows.Forms.Label
		Me.menseki = New System.Windows.Forms.Label
		Me.saibaikbn = New System.Windows.Forms.Label
		Me.seisan = New System.Windows.Forms.Label
		Me.catno = New System.Windows.Forms.Label
		Me.Panel18 = New System.Windows.Forms.Panel
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.tel = New System.Windows.Forms.Label
		Me.address = New System.Windows.Forms.Label
		Me.zip = New System.Windows.Forms.Label
		Me.daihyo = New System.Windows.Forms.Label
		Me.sosiki = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.syukaname = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Splitter2 = New System.Windows.Forms.Splitter
		Me.Panel16 = New System.Windows.Forms.Panel
		Me.Panel19 = New System.Windows.Forms.Panel
		Me.TreeView1 = New System.Windows.Forms.TreeView
		Me.Button2 = New System.Windows.Forms.Button
		Me.Panel4 = New System.Windows.Forms.Panel
		Me.Panel2 = New System.Windows.Forms.Panel
		Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread
		Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView
		Me.Panel13 = New System.Windows.Forms.Panel
		Me.b_close = New System.Windows.Forms.Button
		Me.sd = New System.Windows.Forms.SaveFileDialog
		Me.Panel1.SuspendLayout()
		Me.Panel3.SuspendLayout()
		Me.Panel5.SuspendLayout()
		Me.TabControl1.SuspendLayout()
		Me.TabPage1.SuspendLayout()
		Me.Panel6.SuspendLayout()
		Me.Panel8.SuspendLayout()
		CType(Me.FpSpread2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.FpSpread2_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel7.SuspendLayout()
		CType(Me.FpSpread3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.FpSpread3_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabPage2.SuspendLayout()
		Me.TabPage3.SuspendLayout()
		Me.Panel10.SuspendLayout()
		Me.Panel12.SuspendLayout()
		Me.Panel15.SuspendLayout()
		CType(Me.AxWebBrowser1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel14.SuspendLayout()
		CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel11.SuspendLayout()
		Me.Panel9.SuspendLayout()
		Me.TabPage4.SuspendLayout()
		CType(Me.AxWebBrowser2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel17.SuspendLayout()
		Me.Panel18.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.Panel16.SuspendLayout()
		Me.Panel19.SuspendLayout()
		Me.Panel4.SuspendLayout()
		Me.Panel2.SuspendLayout()
		CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel13.SuspendLayout()
		Me.SuspendLayout()
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.Panel3)
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel1.Location = New System.Drawing.Point(0, 0)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(984, 486)
		Me.Panel1.TabIndex = 0
		'
		'Panel3
		'
		Me.Panel3.Controls.Add(Me.Splitter1)
		Me.Panel3.Controls.Add(Me.Panel5)
		Me.Panel3.Controls.Add(Me.Panel4)
		Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel3.Location = New System.Drawing.Point(0, 0)
		Me.Panel3.Name = "Panel3"
		Me.Panel3.Size = New System.Drawing.Size(984, 486)
		Me.Panel3.TabIndex = 1
		'
		'Splitter1
		'
		Me.Splitter1.Location = New System.Drawing.Point(200, 0)
		Me.Splitter1.Name = "Splitter1"
		Me.Splitter1.Size = New System.Drawing.Size(4, 486)
		Me.Splitter1.TabIndex = 2
		Me.Splitter1.TabStop = False
		'
		'Panel5
		'
		Me.Panel5.Controls.Add(Me.TabControl1)
		Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel5.Location = New System.Drawing.Point(200, 0)
		Me.Panel5.Name = "Panel5"
		Me.Panel5.Size = New System.Drawing.Size(784, 486)
		Me.Panel5.TabIndex = 1
		'
		'TabControl1
		'
		Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
		Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TabControl1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TabControl1.Location = New System.Drawing.Point(0, 0)
		Me.TabControl1.Name = "TabControl1"
		Me.TabControl1.SelectedIndex = 0
		Me.TabControl1.Size = New System.Drawing.Size(784, 486)
		Me.TabControl1.TabIndex = 0
		'
		'TabPage1
		'
		Me.TabPage1.Controls.Add(Me.Panel6)
		Me.TabPage1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TabPage1.Location = New System.Drawing.Point(4, 25)
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.Size = New System.Drawing.Size(776, 457)
		Me.TabPage1.TabIndex = 0
		Me.TabPage1.Text = "温度・日照時間"
		'
		'Panel6
		'
		Me.Panel6.Controls.Add(Me.Panel8)
		Me.Panel6.Controls.Add(Me.Panel7)
		Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel6.Location = New System.Drawing.Point(0, 0)
		Me.Panel6.Name = "Panel6"
		Me.Panel6.Size = New System.Drawing.Size(776, 457)
		Me.Panel6.TabIndex = 0
		'
		'Panel8
		'
		Me.Panel8.Controls.Add(Me.FpSpread2)
		Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel8.Location = New System.Drawing.Point(0, 48)
		Me.Panel8.Name = "Panel8"
		Me.Panel8.Size = New System.Drawing.Size(776, 409)
		Me.Panel8.TabIndex = 2
		'
		'FpSpread2
		'
		Me.FpSpread2.Dock = System.Windows.Forms.DockStyle.Fill
		Me.FpSpread2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
		Me.FpSpread2.Location = New System.Drawing.Point(0, 0)
		Me.FpSpread2.Name = "FpSpread2"
		Me.FpSpread2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread2_Sheet1})
		Me.FpSpread2.Size = New System.Drawing.Size(776, 409)
		Me.FpSpread2.TabIndex = 0
		Me.FpSpread2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
		'
		'FpSpread2_Sheet1
		'
		Me.FpSpread2_Sheet1.Reset()
		Me.FpSpread2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
		Me.FpSpread2_Sheet1.ColumnCount = 4
		Me.FpSpread2_Sheet1.ColumnHeader.RowCount = 2
		Me.FpSpread2_Sheet1.RowCount = 0
		Me.FpSpread2_Sheet1.RowHeader.ColumnCount = 0
		Me.FpSpread2_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin1", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.White, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, True, True)
		Me.FpSpread2_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
		Me.FpSpread2_Sheet1.ColumnHeader.Cells.Get(0, 0).Text = "日付"
		Me.FpSpread2_Sheet1.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 2
		Me.FpSpread2_Sheet1.ColumnHeader.Cells.Get(0, 1).Text = "気温"
		Me.FpSpread2_Sheet1.ColumnHeader.Cells.Get(0, 3).RowSpan = 2
		Me.FpSpread2_Sheet1.ColumnHeader.Cells.Get(0, 3).Text = "日照時間"
		Me.FpSpread2_Sheet1.ColumnHeader.Cells.Get(1, 1).Text = "最高（℃）"
		Me.FpSpread2_Sheet1.ColumnHeader.Cells.Get(1, 2).Text = "最低（℃）"
		Me.FpSpread2_Sheet1.ColumnHeader.Cells.Get(1, 3).Text = "日照時間"
		Me.FpSpread2_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.FpSpread2_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold)
		Me.FpSpread2_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
		Me.FpSpread2_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
		Me.FpSpread2_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.FpSpread2_Sheet1.Columns.Get(0).Locked = True
		Me.FpSpread2_Sheet1.Columns.Get(0).Width = 121.0!
		Me.FpSpread2_Sheet1.Columns.Get(1).Label = "最高（℃）"
		Me.FpSpread2_Sheet1.Columns.Get(1).Locked = True
		Me.FpSpread2_Sheet1.Columns.Get(1).Width = 97.0!
		Me.FpSpread2_Sheet1.Columns.Get(2).Label = "最低（℃）"
		Me.FpSpread2_Sheet1.Columns.Get(2).Locked = True
		Me.FpSpread2_Sheet1.Columns.Get(2).Width = 97.0!
		Me.FpSpread2_Sheet1.Columns.Get(3).Label = "日照時間"
		Me.FpSpread2_Sheet1.Columns.Get(3).Locked = True
		Me.FpSpread2_Sheet1.Columns.Get(3).Width = 97.0!
		Me.FpSpread2_Sheet1.DataAutoHeadings = False
		Me.FpSpread2_Sheet1.DataAutoSizeColumns = False
		Me.FpSpread2_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
		Me.FpSpread2_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.FpSpread2_Sheet1.RowHeader.Columns.Default.Resizable = False
		Me.FpSpread2_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.FpSpread2_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
		Me.FpSpread2_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
		Me.FpSpread2_Sheet1.Rows.Default.Height = 25.0!
		Me.FpSpread2_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.FpSpread2_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.White
		Me.FpSpread2_Sheet1.SheetCornerStyle.Parent = "HeaderDefault"
		Me.FpSpread2_Sheet1.SheetName = "Sheet1"
		Me.FpSpread2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
		'
		'Panel7
		'
		Me.Panel7.Controls.Add(Me.Button1)
		Me.Panel7.Controls.Add(Me.FpSpread3)
		Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
		Me.Panel7.Location = New System.Drawing.Point(0, 0)
		Me.Panel7.Name = "Panel7"
		Me.Panel7.Size = New System.Drawing.Size(776, 48)
		Me.Panel7.TabIndex = 1
		'
		'Button1
		'
		Me.Button1.Location = New System.Drawing.Point(504, 8)
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(112, 32)
		Me.Button1.TabIndex = 1
		Me.Button1.Text = "出力"
		'
		'FpSpread3
		'
		Me.FpSpread3.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.FpSpread3.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
		Me.FpSpread3.Location = New System.Drawing.Point(0, 8)
		Me.FpSpread3.Name = "FpSpread3"
		Me.FpSpread3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread3_Sheet1})
		Me.FpSpread3.Size = New System.Drawing.Size(472, 32)
		Me.FpSpread3.TabIndex = 0
		Me.FpSpread3.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'FpSpread3_Sheet1
        '
        Me.FpSpread3_Sheet1.Reset()
        Me.FpSpread3_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpSpread3_Sheet1.ColumnCount = 9
        Me.FpSpread3_Sheet1.ColumnHeader.RowCount = 0
        Me.FpSpread3_Sheet1.RowCount = 1
        Me.FpSpread3_Sheet1.RowHeader.ColumnCount = 0
        Me.FpSpread3_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FpSpread3_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FpSpread3_Sheet1.Cells.Get(0, 0).ForeColor = System.Drawing.Color.White
        Me.FpSpread3_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.FpSpread3_Sheet1.Cells.Get(0, 0).Locked = True
        Me.FpSpread3_Sheet1.Cells.Get(0, 0).ParseFormatString = "G"
        Me.FpSpread3_Sheet1.Cells.Get(0, 0).Text = "絞込み年月："
        Me.FpSpread3_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FpSpread3_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FpSpread3_Sheet1.Cells.Get(0, 2).ForeColor = System.Drawing.Color.White
        Me.FpSpread3_Sheet1.Cells.Get(0, 2).Locked = True
        Me.FpSpread3_Sheet1.Cells.Get(0, 2).ParseFormatString = "G"
        Me.FpSpread3_Sheet1.Cells.Get(0, 2).Text = "年"
        ComboBoxCellType1.Items = New String() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"}
        ComboBoxCellType1.ListAlignment = FarPoint.Win.ListAlignment.Right
        Me.FpSpread3_Sheet1.Cells.Get(0, 3).CellType = ComboBoxCellType1
        Me.FpSpread3_Sheet1.Cells.Get(0, 3).Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FpSpread3_Sheet1.Cells.Get(0, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FpSpread3_Sheet1.Cells.Get(0, 4).ForeColor = System.Drawing.Color.White
        Me.FpSpread3_Sheet1.Cells.Get(0, 4).Locked = True
        Me.FpSpread3_Sheet1.Cells.Get(0, 4).ParseFormatString = "G"
        Me.FpSpread3_Sheet1.Cells.Get(0, 4).Text = "月　～"
        Me.FpSpread3_Sheet1.Cells.Get(0, 5).Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FpSpread3_Sheet1.Cells.Get(0, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FpSpread3_Sheet1.Cells.Get(0, 6).ForeColor = System.Drawing.Color.White
        Me.FpSpread3_Sheet1.Cells.Get(0, 6).Locked = True
        Me.FpSpread3_Sheet1.Cells.Get(0, 6).ParseFormatString = "G"
        Me.FpSpread3_Sheet1.Cells.Get(0, 6).Text = "年"
        ComboBoxCellType2.Items = New String() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"}
        ComboBoxCellType2.ListAlignment = FarPoint.Win.ListAlignment.Right
        Me.FpSpread3_Sheet1.Cells.Get(0, 7).CellType = ComboBoxCellType2
        Me.FpSpread3_Sheet1.Cells.Get(0, 7).Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FpSpread3_Sheet1.Cells.Get(0, 8).BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FpSpread3_Sheet1.Cells.Get(0, 8).ForeColor = System.Drawing.Color.White
        Me.FpSpread3_Sheet1.Cells.Get(0, 8).Locked = True
        Me.FpSpread3_Sheet1.Cells.Get(0, 8).ParseFormatString = "G"
        Me.FpSpread3_Sheet1.Cells.Get(0, 8).Text = "月"
        Me.FpSpread3_Sheet1.Columns.Get(0).Width = 101.0!
        Me.FpSpread3_Sheet1.Columns.Get(1).Width = 65.0!
        Me.FpSpread3_Sheet1.Columns.Get(2).Width = 26.0!
        Me.FpSpread3_Sheet1.Columns.Get(3).Width = 46.0!
        Me.FpSpread3_Sheet1.Columns.Get(5).Width = 65.0!
        Me.FpSpread3_Sheet1.Columns.Get(6).Width = 26.0!
        Me.FpSpread3_Sheet1.Columns.Get(7).Width = 46.0!
        Me.FpSpread3_Sheet1.Columns.Get(8).Width = 26.0!
        Me.FpSpread3_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.FpSpread3_Sheet1.Rows.Get(0).Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FpSpread3_Sheet1.Rows.Get(0).Height = 28.0!
        Me.FpSpread3_Sheet1.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread3_Sheet1.SheetName = "Sheet1"
        Me.FpSpread3_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
		'
		'TabPage2
		'
		Me.TabPage2.Controls.Add(Me.Chart1)
		Me.TabPage2.Location = New System.Drawing.Point(4, 25)
		Me.TabPage2.Name = "TabPage2"
		Me.TabPage2.Size = New System.Drawing.Size(776, 457)
		Me.TabPage2.TabIndex = 1
		Me.TabPage2.Text = "グラフ"
        '
        'Chart1
        '
        Me.Chart1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart1.Location = New System.Drawing.Point(0, 0)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.NSeries = 0
        Me.Chart1.NValues = 0
        Me.Chart1.PointLabels = True
        Me.Chart1.Size = New System.Drawing.Size(776, 457)
        Me.Chart1.TabIndex = 0
		'
		'TabPage3
		'
		Me.TabPage3.Controls.Add(Me.Panel10)
		Me.TabPage3.Controls.Add(Me.Panel9)
		Me.TabPage3.Location = New System.Drawing.Point(4, 25)
		Me.TabPage3.Name = "TabPage3"
		Me.TabPage3.Size = New System.Drawing.Size(776, 457)
		Me.TabPage3.TabIndex = 2
		Me.TabPage3.Text = "Web"
		'
		'Panel10
		'
		Me.Panel10.Controls.Add(Me.Panel12)
		Me.Panel10.Controls.Add(Me.Panel11)
		Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel10.Location = New System.Drawing.Point(0, 48)
		Me.Panel10.Name = "Panel10"
		Me.Panel10.Size = New System.Drawing.Size(776, 409)
		Me.Panel10.TabIndex = 1
		'
		'Panel12
		'
		Me.Panel12.Controls.Add(Me.Panel15)
		Me.Panel12.Controls.Add(Me.Panel14)
		Me.Panel12.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel12.Location = New System.Drawing.Point(0, 40)
		Me.Panel12.Name = "Panel12"
		Me.Panel12.Size = New System.Drawing.Size(776, 369)
		Me.Panel12.TabIndex = 2
		'
		'Panel15
		'
		Me.Panel15.Controls.Add(Me.AxWebBrowser1)
		Me.Panel15.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel15.Location = New System.Drawing.Point(0, 0)
		Me.Panel15.Name = "Panel15"
		Me.Panel15.Size = New System.Drawing.Size(776, 345)
		Me.Panel15.TabIndex = 2
		'
		'AxWebBrowser1
		'
		Me.AxWebBrowser1.ContainingControl = Me
		Me.AxWebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.AxWebBrowser1.Enabled = True
		Me.AxWebBrowser1.Location = New System.Drawing.Point(0, 0)
		Me.AxWebBrowser1.OcxState = CType(resources.GetObject("AxWebBrowser1.OcxState"), System.Windows.Forms.AxHost.State)
		Me.AxWebBrowser1.Size = New System.Drawing.Size(776, 345)
		Me.AxWebBrowser1.TabIndex = 0
		'
		'Panel14
		'
		Me.Panel14.Controls.Add(Me.StatusBar1)
		Me.Panel14.Controls.Add(Me.ProgressBar1)
		Me.Panel14.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.Panel14.Location = New System.Drawing.Point(0, 345)
		Me.Panel14.Name = "Panel14"
		Me.Panel14.Size = New System.Drawing.Size(776, 24)
		Me.Panel14.TabIndex = 1
		'
		'StatusBar1
		'
		Me.StatusBar1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.StatusBar1.Location = New System.Drawing.Point(0, 0)
		Me.StatusBar1.Name = "StatusBar1"
		Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel2})
		Me.StatusBar1.ShowPanels = True
		Me.StatusBar1.Size = New System.Drawing.Size(776, 24)
		Me.StatusBar1.TabIndex = 1
		Me.StatusBar1.Text = "StatusBar1"
		'
		'StatusBarPanel1
		'
		Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
		Me.StatusBarPanel1.Width = 380
		'
		'StatusBarPanel2
		'
		Me.StatusBarPanel2.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
		Me.StatusBarPanel2.Style = System.Windows.Forms.StatusBarPanelStyle.OwnerDraw
		Me.StatusBarPanel2.Width = 380
		'
		'ProgressBar1
		'
		Me.ProgressBar1.Location = New System.Drawing.Point(136, 48)
		Me.ProgressBar1.Name = "ProgressBar1"
		Me.ProgressBar1.Size = New System.Drawing.Size(100, 8)
		Me.ProgressBar1.TabIndex = 0
		'
		'Panel11
		'
		Me.Panel11.Controls.Add(Me.ToolBar1)
		Me.Panel11.Dock = System.Windows.Forms.DockStyle.Top
		Me.Panel11.Location = New System.Drawing.Point(0, 0)
		Me.Panel11.Name = "Panel11"
		Me.Panel11.Size = New System.Drawing.Size(776, 40)
		Me.Panel11.TabIndex = 1
		'
		'ToolBar1
		'
		Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.toolBarButtonBack, Me.toolBarButtonForward, Me.ToolBarButtonStop, Me.ToolBarButtonKoshin})
		Me.ToolBar1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.ToolBar1.DropDownArrows = True
		Me.ToolBar1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.ToolBar1.ImageList = Me.ImageList1
		Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
		Me.ToolBar1.Name = "ToolBar1"
		Me.ToolBar1.ShowToolTips = True
		Me.ToolBar1.Size = New System.Drawing.Size(776, 32)
		Me.ToolBar1.TabIndex = 0
		'
		'toolBarButtonBack
		'
		Me.toolBarButtonBack.ImageIndex = 0
		Me.toolBarButtonBack.ToolTipText = "戻る"
		'
		'toolBarButtonForward
		'
		Me.toolBarButtonForward.ImageIndex = 1
		Me.toolBarButtonForward.ToolTipText = "進む"
		'
		'ToolBarButtonStop
		'
		Me.ToolBarButtonStop.ImageIndex = 2
		Me.ToolBarButtonStop.ToolTipText = "停止"
		'
		'ToolBarButtonKoshin
		'
		Me.ToolBarButtonKoshin.ImageIndex = 3
		Me.ToolBarButtonKoshin.ToolTipText = "更新"
		'
		'ImageList1
		'
		Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
		Me.ImageList1.ImageSize = New System.Drawing.Size(20, 20)
		Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
		'
		'Panel9
		'
		Me.Panel9.Controls.Add(Me.b_move)
		Me.Panel9.Controls.Add(Me.cmb_url)
		Me.Panel9.Controls.Add(Me.Label1)
		Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
		Me.Panel9.Location = New System.Drawing.Point(0, 0)
		Me.Panel9.Name = "Panel9"
		Me.Panel9.Size = New System.Drawing.Size(776, 48)
		Me.Panel9.TabIndex = 0
		'
		'b_move
		'
		Me.b_move.Location = New System.Drawing.Point(320, 8)
		Me.b_move.Name = "b_move"
		Me.b_move.Size = New System.Drawing.Size(75, 32)
		Me.b_move.TabIndex = 2
		Me.b_move.Text = "移動"
		'
		'cmb_url
		'
		Me.cmb_url.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmb_url.Location = New System.Drawing.Point(64, 16)
		Me.cmb_url.Name = "cmb_url"
		Me.cmb_url.Size = New System.Drawing.Size(248, 24)
		Me.cmb_url.TabIndex = 1
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(8, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(48, 23)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "URL："
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'TabPage4
		'
		Me.TabPage4.Controls.Add(Me.AxWebBrowser2)
		Me.TabPage4.Controls.Add(Me.Panel17)
		Me.TabPage4.Controls.Add(Me.Splitter2)
		Me.TabPage4.Controls.Add(Me.Panel16)
		Me.TabPage4.Location = New System.Drawing.Point(4, 25)
		Me.TabPage4.Name = "TabPage4"
		Me.TabPage4.Size = New System.Drawing.Size(776, 457)
		Me.TabPage4.TabIndex = 3
		Me.TabPage4.Text = "SEICA・更新情報"
		'
		'AxWebBrowser2
		'
		Me.AxWebBrowser2.ContainingControl = Me
		Me.AxWebBrowser2.Dock = System.Windows.Forms.DockStyle.Fill
		Me.AxWebBrowser2.Enabled = True
		Me.AxWebBrowser2.Location = New System.Drawing.Point(219, 232)
		Me.AxWebBrowser2.OcxState = CType(resources.GetObject("AxWebBrowser2.OcxState"), System.Windows.Forms.AxHost.State)
		Me.AxWebBrowser2.Size = New System.Drawing.Size(557, 225)
		Me.AxWebBrowser2.TabIndex = 3
		'
		'Panel17
		'
		Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Panel17.Controls.Add(Me.koshin)
		Me.Panel17.Controls.Add(Me.saibai)
		Me.Panel17.Controls.Add(Me.menseki)
		Me.Panel17.Controls.Add(Me.saibaikbn)
		Me.Panel17.Controls.Add(Me.seisan)
		Me.Panel17.Controls.Add(Me.catno)
		Me.Panel17.Controls.Add(Me.Panel18)
		Me.Panel17.Controls.Add(Me.Label14)
		Me.Panel17.Controls.Add(Me.Label13)
		Me.Panel17.Controls.Add(Me.Label6)
		Me.Panel17.Controls.Add(Me.Label4)
		Me.Panel17.Controls.Add(Me.Label3)
		Me.Panel17.Controls.Add(Me.Label2)
		Me.Panel17.Dock = System.Windows.Forms.DockStyle.Top
		Me.Panel17.Location = New System.Drawing.Point(219, 0)
		Me.Panel17.Name = "Panel17"
		Me.Panel17.Size = New System.Drawing.Size(557, 232)
		Me.Panel17.TabIndex = 2
		'
		'koshin
		'
		Me.koshin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.koshin.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.koshin.Location = New System.Drawing.Point(88, 199)
		Me.koshin.Name = "koshin"
		Me.koshin.Size = New System.Drawing.Size(136, 24)
		Me.koshin.TabIndex = 20
		Me.koshin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'saibai
		'
		Me.saibai.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.saibai.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.saibai.Location = New System.Drawing.Point(88, 159)
		Me.saibai.Name = "saibai"
		Me.saibai.Size = New System.Drawing.Size(136, 24)
		Me.saibai.TabIndex = 19
		Me.saibai.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'menseki
		'
		Me.menseki.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.menseki.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.menseki.Location = New System.Drawing.Point(88, 123)
		Me.menseki.Name = "menseki"
		Me.menseki.Size = New System.Drawing.Size(136, 24)
		Me.menseki.TabIndex = 18
		Me.menseki.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'saibaikbn
		'
		Me.saibaikbn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.saibaikbn.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.saibaikbn.Location = New System.Drawing.Point(88, 87)
		Me.saibaikbn.Name = "saibaikbn"
		Me.saibaikbn.Size = New System.Drawing.Size(136, 24)
		Me.saibaikbn.TabIndex = 17
		Me.saibaikbn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'seisan
		'
		Me.seisan.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.seisan.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.seisan.Location = New System.Drawing.Point(88, 51)
		Me.seisan.Name = "seisan"
		Me.seisan.Size = New System.Drawing.Size(136, 24)
		Me.seisan.TabIndex = 16
		Me.seisan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'catno
		'
		Me.catno.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.catno.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.catno.Location = New System.Drawing.Point(88, 15)
		Me.catno.Name = "catno"
		Me.catno.Size = New System.Drawing.Size(136, 24)
		Me.catno.TabIndex = 15
		Me.catno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Panel18
		'
		Me.Panel18.Controls.Add(Me.GroupBox1)
		Me.Panel18.Dock = System.Windows.Forms.DockStyle.Right
		Me.Panel18.Location = New System.Drawing.Point(217, 0)
		Me.Panel18.Name = "Panel18"
		Me.Panel18.Size = New System.Drawing.Size(336, 228)
		Me.Panel18.TabIndex = 14
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.tel)
		Me.GroupBox1.Controls.Add(Me.address)
		Me.GroupBox1.Controls.Add(Me.zip)
		Me.GroupBox1.Controls.Add(Me.daihyo)
		Me.GroupBox1.Controls.Add(Me.sosiki)
		Me.GroupBox1.Controls.Add(Me.Label11)
		Me.GroupBox1.Controls.Add(Me.Label10)
		Me.GroupBox1.Controls.Add(Me.Label8)
		Me.GroupBox1.Controls.Add(Me.Label12)
		Me.GroupBox1.Controls.Add(Me.Label9)
		Me.GroupBox1.Controls.Add(Me.Label5)
		Me.GroupBox1.Controls.Add(Me.syukaname)
		Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(336, 228)
		Me.GroupBox1.TabIndex = 13
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "出荷者情報"
		'
		'tel
		'
		Me.tel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.tel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.tel.Location = New System.Drawing.Point(88, 176)
		Me.tel.Name = "tel"
		Me.tel.Size = New System.Drawing.Size(240, 24)
		Me.tel.TabIndex = 26
		Me.tel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'address
		'
		Me.address.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.address.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.address.Location = New System.Drawing.Point(88, 144)
		Me.address.Name = "address"
		Me.address.Size = New System.Drawing.Size(240, 24)
		Me.address.TabIndex = 25
		Me.address.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'zip
		'
		Me.zip.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.zip.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.zip.Location = New System.Drawing.Point(88, 112)
		Me.zip.Name = "zip"
		Me.zip.Size = New System.Drawing.Size(240, 24)
		Me.zip.TabIndex = 24
		Me.zip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'daihyo
		'
		Me.daihyo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.daihyo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.daihyo.Location = New System.Drawing.Point(88, 80)
		Me.daihyo.Name = "daihyo"
		Me.daihyo.Size = New System.Drawing.Size(240, 24)
		Me.daihyo.TabIndex = 23
		Me.daihyo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'sosiki
		'
		Me.sosiki.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.sosiki.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.sosiki.Location = New System.Drawing.Point(88, 48)
		Me.sosiki.Name = "sosiki"
		Me.sosiki.Size = New System.Drawing.Size(240, 24)
		Me.sosiki.TabIndex = 22
		Me.sosiki.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label11
		'
		Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label11.Location = New System.Drawing.Point(8, 88)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(80, 16)
		Me.Label11.TabIndex = 9
		Me.Label11.Text = "出荷代表者"
		Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label10
		'
		Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label10.Location = New System.Drawing.Point(8, 120)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(80, 16)
		Me.Label10.TabIndex = 8
		Me.Label10.Text = "出荷郵便番号"
		Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label8
		'
		Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label8.Location = New System.Drawing.Point(8, 184)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(80, 16)
		Me.Label8.TabIndex = 6
		Me.Label8.Text = "出荷電話番号"
		Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label12
		'
		Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label12.Location = New System.Drawing.Point(8, 56)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(80, 16)
		Me.Label12.TabIndex = 10
		Me.Label12.Text = "出荷組織区分"
		Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label9
		'
		Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label9.Location = New System.Drawing.Point(8, 152)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(80, 16)
		Me.Label9.TabIndex = 7
		Me.Label9.Text = "出荷住所"
		Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label5
		'
		Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label5.Location = New System.Drawing.Point(8, 24)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(80, 16)
		Me.Label5.TabIndex = 3
		Me.Label5.Text = "出荷者名称"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'syukaname
		'
		Me.syukaname.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.syukaname.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.syukaname.Location = New System.Drawing.Point(88, 16)
		Me.syukaname.Name = "syukaname"
		Me.syukaname.Size = New System.Drawing.Size(240, 24)
		Me.syukaname.TabIndex = 21
		Me.syukaname.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label14
		'
		Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label14.Location = New System.Drawing.Point(16, 124)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(72, 23)
		Me.Label14.TabIndex = 12
		Me.Label14.Text = "総耕地面積"
		Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label13
		'
		Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label13.Location = New System.Drawing.Point(16, 160)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(72, 23)
		Me.Label13.TabIndex = 11
		Me.Label13.Text = "栽培面積"
		Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label6
		'
		Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label6.Location = New System.Drawing.Point(16, 88)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(72, 23)
		Me.Label6.TabIndex = 4
		Me.Label6.Text = "栽培区分"
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label4
		'
		Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label4.Location = New System.Drawing.Point(16, 52)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(72, 23)
		Me.Label4.TabIndex = 2
		Me.Label4.Text = "生産者名"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label3
		'
		Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label3.Location = New System.Drawing.Point(16, 200)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(72, 23)
		Me.Label3.TabIndex = 1
		Me.Label3.Text = "最終更新日"
		'
		'Label2
		'
		Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label2.Location = New System.Drawing.Point(16, 16)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(72, 23)
		Me.Label2.TabIndex = 0
		Me.Label2.Text = "カタログ番号"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Splitter2
		'
		Me.Splitter2.Location = New System.Drawing.Point(216, 0)
		Me.Splitter2.Name = "Splitter2"
		Me.Splitter2.Size = New System.Drawing.Size(3, 457)
		Me.Splitter2.TabIndex = 1
		Me.Splitter2.TabStop = False
		'
		'Panel16
		'
		Me.Panel16.Controls.Add(Me.Panel19)
		Me.Panel16.Controls.Add(Me.Button2)
		Me.Panel16.Dock = System.Windows.Forms.DockStyle.Left
		Me.Panel16.Location = New System.Drawing.Point(0, 0)
		Me.Panel16.Name = "Panel16"
		Me.Panel16.Size = New System.Drawing.Size(216, 457)
		Me.Panel16.TabIndex = 0
		'
		'Panel19
		'
		Me.Panel19.Controls.Add(Me.TreeView1)
		Me.Panel19.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel19.Location = New System.Drawing.Point(0, 40)
		Me.Panel19.Name = "Panel19"
		Me.Panel19.Size = New System.Drawing.Size(216, 417)
		Me.Panel19.TabIndex = 2
		'
		'TreeView1
		'
		Me.TreeView1.BackColor = System.Drawing.SystemColors.InactiveCaptionText
		Me.TreeView1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TreeView1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TreeView1.HotTracking = True
		Me.TreeView1.ImageList = Me.ImageList1
		Me.TreeView1.Location = New System.Drawing.Point(0, 0)
		Me.TreeView1.Name = "TreeView1"
		Me.TreeView1.Size = New System.Drawing.Size(216, 417)
		Me.TreeView1.TabIndex = 0
		'
		'Button2
		'
		Me.Button2.Dock = System.Windows.Forms.DockStyle.Top
		Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.Button2.ImageIndex = 3
		Me.Button2.ImageList = Me.ImageList1
		Me.Button2.Location = New System.Drawing.Point(0, 0)
		Me.Button2.Name = "Button2"
		Me.Button2.Size = New System.Drawing.Size(216, 40)
		Me.Button2.TabIndex = 1
		Me.Button2.Text = "更新"
		'
		'Panel4
		'
		Me.Panel4.Controls.Add(Me.Panel2)
		Me.Panel4.Controls.Add(Me.Panel13)
		Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
		Me.Panel4.Location = New System.Drawing.Point(0, 0)
		Me.Panel4.Name = "Panel4"
		Me.Panel4.Size = New System.Drawing.Size(200, 486)
		Me.Panel4.TabIndex = 0
		'
		'Panel2
		'
		Me.Panel2.Controls.Add(Me.FpSpread1)
		Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel2.Location = New System.Drawing.Point(0, 0)
		Me.Panel2.Name = "Panel2"
		Me.Panel2.Size = New System.Drawing.Size(200, 430)
		Me.Panel2.TabIndex = 2
		'
		'FpSpread1
		'
		Me.FpSpread1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.FpSpread1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
		Me.FpSpread1.Location = New System.Drawing.Point(0, 0)
		Me.FpSpread1.Name = "FpSpread1"
		Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
		Me.FpSpread1.Size = New System.Drawing.Size(200, 430)
		Me.FpSpread1.TabIndex = 0
		Me.FpSpread1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
		'
		'FpSpread1_Sheet1
		'
		Me.FpSpread1_Sheet1.Reset()
		Me.FpSpread1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
		Me.FpSpread1_Sheet1.ColumnCount = 2
		Me.FpSpread1_Sheet1.ColumnHeader.RowCount = 0
		Me.FpSpread1_Sheet1.RowCount = 0
		Me.FpSpread1_Sheet1.RowHeader.ColumnCount = 0
		Me.FpSpread1_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.FpSpread1_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold)
		Me.FpSpread1_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
		Me.FpSpread1_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
		ButtonCellType1.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.FpSpread1_Sheet1.Columns.Get(0).CellType = ButtonCellType1
		Me.FpSpread1_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold)
		Me.FpSpread1_Sheet1.Columns.Get(0).Locked = False
		Me.FpSpread1_Sheet1.Columns.Get(0).Width = 178.0!
		Me.FpSpread1_Sheet1.DataAutoCellTypes = False
		Me.FpSpread1_Sheet1.DataAutoHeadings = False
		Me.FpSpread1_Sheet1.DataAutoSizeColumns = False
		Me.FpSpread1_Sheet1.RowHeader.Columns.Default.Resizable = False
		Me.FpSpread1_Sheet1.RowHeader.Visible = False
		Me.FpSpread1_Sheet1.SheetName = "Sheet1"
		Me.FpSpread1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
		'
		'Panel13
		'
		Me.Panel13.Controls.Add(Me.b_close)
		Me.Panel13.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.Panel13.Location = New System.Drawing.Point(0, 430)
		Me.Panel13.Name = "Panel13"
		Me.Panel13.Size = New System.Drawing.Size(200, 56)
		Me.Panel13.TabIndex = 1
		'
		'b_close
		'
		Me.b_close.Cursor = System.Windows.Forms.Cursors.Hand
		Me.b_close.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.b_close.Location = New System.Drawing.Point(8, 8)
		Me.b_close.Name = "b_close"
		Me.b_close.Size = New System.Drawing.Size(96, 40)
		Me.b_close.TabIndex = 0
		Me.b_close.Text = "閉じる"
		'
		'ondoglaph
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
		Me.ClientSize = New System.Drawing.Size(984, 486)
		Me.Controls.Add(Me.Panel1)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "ondoglaph"
		Me.Text = "温度グラフ"
		Me.Panel1.ResumeLayout(False)
		Me.Panel3.ResumeLayout(False)
		Me.Panel5.ResumeLayout(False)
		Me.TabControl1.ResumeLayout(False)
		Me.TabPage1.ResumeLayout(False)
		Me.Panel6.ResumeLayout(False)
		Me.Panel8.ResumeLayout(False)
		CType(Me.FpSpread2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.FpSpread2_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Panel7.ResumeLayout(False)
		CType(Me.FpSpread3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.FpSpread3_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabPage2.ResumeLayout(False)
		Me.TabPage3.ResumeLayout(False)
		Me.Panel10.ResumeLayout(False)
		Me.Panel12.ResumeLayout(False)
		Me.Panel15.ResumeLayout(False)
		CType(Me.AxWebBrowser1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Panel14.ResumeLayout(False)
		CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Panel11.ResumeLayout(False)
		Me.Panel9.ResumeLayout(False)
		Me.TabPage4.ResumeLayout(False)
		CType(Me.AxWebBrowser2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Panel17.ResumeLayout(False)
		Me.Panel18.ResumeLayout(False)
		Me.GroupBox1.ResumeLayout(False)
		Me.Panel16.ResumeLayout(False)
		Me.Panel19.ResumeLayout(False)
		Me.Panel4.ResumeLayout(False)
		Me.Panel2.ResumeLayout(False)
		CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Panel13.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
