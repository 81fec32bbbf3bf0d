Partial Class wf_place
    Inherits farm_diary.wf_anc1

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Connection As System.Data.OleDb.OleDbConnection
    Friend WithEvents Ds_place As farm_diary.ds_place
    Friend WithEvents DbAdapter As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(wf_place))
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread
        Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Ds_place = New farm_diary.ds_place
        Me.Connection = New System.Data.OleDb.OleDbConnection
        Me.DbAdapter = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand
        Me.p_main.SuspendLayout()
        Me.p_footer.SuspendLayout()
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_place, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'p_main
        '
        Me.p_main.Controls.Add(Me.FpSpread1)
        Me.p_main.Name = "p_main"
        Me.p_main.Size = New System.Drawing.Size(504, 210)
        '
        'BtnAddRow
        '
        Me.BtnAddRow.Name = "BtnAddRow"
        '
        'p_footer
        '
        Me.p_footer.Name = "p_footer"
        Me.p_footer.Size = New System.Drawing.Size(504, 56)
        '
        'BtnClose
        '
        Me.BtnClose.Name = "BtnClose"
        '
        'BtnDelRow
        '
        Me.BtnDelRow.Name = "BtnDelRow"
        '
        'BtnUpd
        '
        Me.BtnUpd.Name = "BtnUpd"
        '
        'FpSpread1
        '
        Me.FpSpread1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpSpread1.EditModeReplace = True
        Me.FpSpread1.Location = New System.Drawing.Point(0, 0)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
        Me.FpSpread1.Size = New System.Drawing.Size(504, 210)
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
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 1).Text = "作物・区分"
        Me.FpSpread1_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.FpSpread1_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.FpSpread1_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.FpSpread1_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        TextCellType2.CharacterSet = CType(2, FarPoint.Win.Spread.CellType.CharacterSet)
        TextCellType2.StringTrim = System.Drawing.StringTrimming.Character
        Me.FpSpread1_Sheet1.Columns.Get(0).CellType = TextCellType2
        Me.FpSpread1_Sheet1.Columns.Get(0).DataField = "place_cd"
        Me.FpSpread1_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.FpSpread1_Sheet1.Columns.Get(0).Label = "CD"
        Me.FpSpread1_Sheet1.Columns.Get(0).Locked = True
        Me.FpSpread1_Sheet1.Columns.Get(0).Visible = False
        Me.FpSpread1_Sheet1.Columns.Get(0).Width = 43.0!
        TextCellType3.CharacterSet = CType(9, FarPoint.Win.Spread.CellType.CharacterSet)
        TextCellType3.StringTrim = System.Drawing.StringTrimming.Character
        Me.FpSpread1_Sheet1.Columns.Get(1).CellType = TextCellType3
        Me.FpSpread1_Sheet1.Columns.Get(1).DataField = "place_name"
        Me.FpSpread1_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.FpSpread1_Sheet1.Columns.Get(1).Label = "作物・区分"
        Me.FpSpread1_Sheet1.Columns.Get(1).Width = 310.0!
        Me.FpSpread1_Sheet1.Columns.Get(2).DataField = "koshin_dt"
        Me.FpSpread1_Sheet1.Columns.Get(2).Visible = False
        Me.FpSpread1_Sheet1.DataAutoCellTypes = False
        Me.FpSpread1_Sheet1.DataAutoSizeColumns = False
        Me.FpSpread1_Sheet1.DataMember = "m_place"
        Me.FpSpread1_Sheet1.DataSource = Me.Ds_place
        Me.FpSpread1_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.FpSpread1_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.FpSpread1_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.FpSpread1_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        CType(Me.FpSpread1_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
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
        'Ds_place
        '
        Me.Ds_place.DataSetName = "ds_place"
        Me.Ds_place.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'DbAdapter
        '
        Me.DbAdapter.DeleteCommand = Me.OleDbDeleteCommand1
        Me.DbAdapter.InsertCommand = Me.OleDbInsertCommand1
        Me.DbAdapter.SelectCommand = Me.OleDbSelectCommand1
        Me.DbAdapter.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "m_place", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("place_cd", "place_cd"), New System.Data.Common.DataColumnMapping("place_name", "place_name"), New System.Data.Common.DataColumnMapping("koshin_dt", "koshin_dt")})})
        Me.DbAdapter.UpdateCommand = Me.OleDbUpdateCommand1
        '
        'OleDbDeleteCommand1
        '
        Me.OleDbDeleteCommand1.CommandText = "DELETE FROM m_place WHERE (place_cd = ?)"
        Me.OleDbDeleteCommand1.Connection = Me.Connection
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("place_cd", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "place_cd", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbInsertCommand1
        '
        Me.OleDbInsertCommand1.CommandText = "INSERT INTO m_place(place_name, koshin_dt) VALUES (?, ?)"
        Me.OleDbInsertCommand1.Connection = Me.Connection
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("place_name", System.Data.OleDb.OleDbType.VarWChar, 40, "place_name"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("koshin_dt", System.Data.OleDb.OleDbType.DBDate, 0, "koshin_dt"))
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT place_cd, place_name, koshin_dt FROM m_place WHERE (place_cd <> 0) ORDER B" & _
            "Y place_cd"
        Me.OleDbSelectCommand1.Connection = Me.Connection
        '
        'OleDbUpdateCommand1
        '
        Me.OleDbUpdateCommand1.CommandText = "UPDATE m_place SET place_name = ?, koshin_dt = ? WHERE (place_cd = ?)"
        Me.OleDbUpdateCommand1.Connection = Me.Connection
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("place_name", System.Data.OleDb.OleDbType.VarWChar, 40, "place_name"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("koshin_dt", System.Data.OleDb.OleDbType.DBDate, 0, "koshin_dt"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_place_cd", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "place_cd", System.Data.DataRowVersion.Original, Nothing))
        '
        'wf_place
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(504, 266)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "wf_place"
        Me.Text = "作物・区分"
        Me.p_main.ResumeLayout(False)
        Me.p_footer.ResumeLayout(False)
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_place, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
