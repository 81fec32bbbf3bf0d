Partial Class wf_bunrui
    Inherits farm_diary.wf_anc1

#Region " Windows フォーム デザイナで生成されたコード "

Public Sub New()
    MyBase.New()

    'この呼び出しは Windows フォーム デザイナで必要です。
    InitializeComponent()

End Sub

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

Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
Friend WithEvents Connection As System.Data.OleDb.OleDbConnection
Friend WithEvents Ds_bunrui As farm_diary.ds_bunrui
Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
Friend WithEvents DbAdapter As System.Data.OleDb.OleDbDataAdapter

'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
'Windows フォーム デザイナを使用して変更できます。  
'エディタを使って変更しないでください。
<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
    Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
    Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(wf_bunrui))
    Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread
    Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView
    Me.Ds_bunrui = New farm_diary.ds_bunrui
    Me.Connection = New System.Data.OleDb.OleDbConnection
    Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
    Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand
    Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand
    Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand
    Me.DbAdapter = New System.Data.OleDb.OleDbDataAdapter
    Me.p_main.SuspendLayout()
    CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Ds_bunrui, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'p_main
    '
    Me.p_main.Controls.Add(Me.FpSpread1)
    Me.p_main.Name = "p_main"
    '
    'BtnClose
    '
    Me.BtnClose.Name = "BtnClose"
    '
    'BtnDelRow
    '
    Me.BtnDelRow.Name = "BtnDelRow"
    '
    'BtnAddRow
    '
    Me.BtnAddRow.Name = "BtnAddRow"
    '
    'p_footer
    '
    Me.p_footer.Name = "p_footer"
    '
    'BtnUpd
    '
    Me.BtnUpd.Name = "BtnUpd"
    '
    'FpSpread1
    '
    Me.FpSpread1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.FpSpread1.Location = New System.Drawing.Point(0, 0)
    Me.FpSpread1.Name = "FpSpread1"
    Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
    Me.FpSpread1.Size = New System.Drawing.Size(552, 210)
    Me.FpSpread1.TabIndex = 0
    '
    'FpSpread1_Sheet1
    '
    Me.FpSpread1_Sheet1.Reset()
    Me.FpSpread1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
    Me.FpSpread1_Sheet1.ColumnCount = 3
    Me.FpSpread1_Sheet1.RowHeader.ColumnCount = 0
    Me.FpSpread1_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
    Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 0).Text = "CD"
    Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 1).Text = "分類"
    Me.FpSpread1_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
    Me.FpSpread1_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold)
    Me.FpSpread1_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
    Me.FpSpread1_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
    TextCellType1.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AlphaNumeric
    TextCellType1.MaxLength = 3
    TextCellType1.StringTrim = System.Drawing.StringTrimming.Character
    Me.FpSpread1_Sheet1.Columns.Get(0).CellType = TextCellType1
    Me.FpSpread1_Sheet1.Columns.Get(0).DataField = "bunrui_cd"
    Me.FpSpread1_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
    Me.FpSpread1_Sheet1.Columns.Get(0).Label = "CD"
    Me.FpSpread1_Sheet1.Columns.Get(0).Width = 46.0!
    TextCellType2.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.DBCS
    TextCellType2.MaxLength = 30
    TextCellType2.StringTrim = System.Drawing.StringTrimming.Character
    Me.FpSpread1_Sheet1.Columns.Get(1).CellType = TextCellType2
    Me.FpSpread1_Sheet1.Columns.Get(1).DataField = "bunrui_name"
    Me.FpSpread1_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
    Me.FpSpread1_Sheet1.Columns.Get(1).Label = "分類"
    Me.FpSpread1_Sheet1.Columns.Get(1).Width = 257.0!
    DateTimeCellType1.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
    Me.FpSpread1_Sheet1.Columns.Get(2).CellType = DateTimeCellType1
    Me.FpSpread1_Sheet1.Columns.Get(2).DataField = "koshin_dt"
    Me.FpSpread1_Sheet1.Columns.Get(2).Visible = False
    Me.FpSpread1_Sheet1.Columns.Get(2).Width = 135.0!
    Me.FpSpread1_Sheet1.DataAutoCellTypes = False
    Me.FpSpread1_Sheet1.DataAutoSizeColumns = False
    Me.FpSpread1_Sheet1.DataMember = "m_bunrui"
    Me.FpSpread1_Sheet1.DataSource = Me.Ds_bunrui
    Me.FpSpread1_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.White
    Me.FpSpread1_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Black
    Me.FpSpread1_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
    Me.FpSpread1_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
    Me.FpSpread1_Sheet1.RowHeader.Columns.Default.Resizable = False
    Me.FpSpread1_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
    Me.FpSpread1_Sheet1.RowHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
    Me.FpSpread1_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
    Me.FpSpread1_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
    Me.FpSpread1_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
    Me.FpSpread1_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.White
    Me.FpSpread1_Sheet1.SheetCornerStyle.Parent = "HeaderDefault"
    Me.FpSpread1_Sheet1.SheetName = "Sheet1"
    Me.FpSpread1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
    '
    'Ds_bunrui
    '
    Me.Ds_bunrui.DataSetName = "ds_bunrui"
    Me.Ds_bunrui.Locale = New System.Globalization.CultureInfo("en-US")
    '
    'OleDbSelectCommand1
    '
    Me.OleDbSelectCommand1.CommandText = "select bunrui_cd, bunrui_name, koshin_dt from m_bunrui order by bunrui_cd"
    Me.OleDbSelectCommand1.Connection = Me.Connection
    '
    'OleDbInsertCommand1
    '
    Me.OleDbInsertCommand1.CommandText = "insert into m_bunrui(bunrui_cd, bunrui_name) values (?, ?)"
    Me.OleDbInsertCommand1.Connection = Me.Connection
    Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("current_cd", System.Data.OleDb.OleDbType.VarWChar, 3, "bunrui_cd"))
    Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("current_name", System.Data.OleDb.OleDbType.VarWChar, 30, "bunrui_name"))
    '
    'OleDbUpdateCommand1
    '
    Me.OleDbUpdateCommand1.CommandText = "update m_bunrui set bunrui_cd = ?, bunrui_name = ?, koshin_dt = ? where (bunrui_" & _
    "cd = ?) and (bunrui_name = ? or ? is null and bunrui_name is null)"
    Me.OleDbUpdateCommand1.Connection = Me.Connection
    Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("current_cd", System.Data.OleDb.OleDbType.VarWChar, 3, "bunrui_cd"))
    Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("current_name", System.Data.OleDb.OleDbType.VarWChar, 30, "bunrui_name"))
    Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("koshin_dt", System.Data.OleDb.OleDbType.Date, 0, "koshin_dt"))
    Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("original_cd", System.Data.OleDb.OleDbType.VarWChar, 3, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "bunrui_cd", System.Data.DataRowVersion.Original, Nothing))
    Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("original_name", System.Data.OleDb.OleDbType.VarWChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "bunrui_name", System.Data.DataRowVersion.Original, Nothing))
    Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("original_name1", System.Data.OleDb.OleDbType.VarWChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "bunrui_name", System.Data.DataRowVersion.Original, Nothing))
    '
    'OleDbDeleteCommand1
    '
    Me.OleDbDeleteCommand1.CommandText = "delete from m_bunrui where (bunrui_cd = ?) and (bunrui_name = ? or ? is null and " & _
    "bunrui_name is null)"
    Me.OleDbDeleteCommand1.Connection = Me.Connection
    Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("original_cd", System.Data.OleDb.OleDbType.VarWChar, 3, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "bunrui_cd", System.Data.DataRowVersion.Original, Nothing))
    Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("original_name", System.Data.OleDb.OleDbType.VarWChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "bunrui_name", System.Data.DataRowVersion.Original, Nothing))
    Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("original_name1", System.Data.OleDb.OleDbType.VarWChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "bunrui_name", System.Data.DataRowVersion.Original, Nothing))
    '
    'DbAdapter
    '
    Me.DbAdapter.DeleteCommand = Me.OleDbDeleteCommand1
    Me.DbAdapter.InsertCommand = Me.OleDbInsertCommand1
    Me.DbAdapter.SelectCommand = Me.OleDbSelectCommand1
    Me.DbAdapter.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "m_bunrui", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("bunrui_cd", "bunrui_cd"), New System.Data.Common.DataColumnMapping("bunrui_name", "bunrui_name"), New System.Data.Common.DataColumnMapping("koshin_dt", "koshin_dt")})})
    Me.DbAdapter.UpdateCommand = Me.OleDbUpdateCommand1
    '
    'wf_bunrui
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
    Me.ClientSize = New System.Drawing.Size(552, 266)
    Me.Name = "wf_bunrui"
    Me.Text = "分類"
    Me.p_main.ResumeLayout(False)
    CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Ds_bunrui, System.ComponentModel.ISupportInitialize).EndInit()

End Sub

#End Region
End Class
