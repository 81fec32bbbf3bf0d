' Maintains the weather master table through a Spread grid bound to Ds_weather.m_weather. Load
' fills the data set, and the overridden DbUpdate, AddRow and DelRow hooks save and reload, add a
' blank row, or remove an unused row. CellLock runs after each fill so column 0, the code, stays
' read-only.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Public Class wf_weather

    Inherits wf_anc1

    Private db As New c_dbinfo

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Private Sub wf_weather_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The connection string must be set before Fill. A load failure only shows a message, and
        ' the Enter-key setup still runs.
        Connection.ConnectionString = db.f_dbinfo()
        Try
            Me.DbAdapter.Fill(Me.Ds_weather)
            Call CellLock()
        Catch exp As Exception
            MsgBox(exp.Message)
        End Try

        Dim fpsFunc As New c_func_fps(FpSpread1)
        fpsFunc.Move_EnterKey(1)

    End Sub
    Public Overrides Sub DbUpdate()
        Dim i As Long

        ' Only rows in the Modified state get koshin_dt stamped with the current time; added rows
        ' are left unchanged.
        Do While i < Ds_weather.m_weather.Rows.Count
            Select Case Ds_weather.m_weather.Rows(i).RowState
                Case DataRowState.Modified
                    Ds_weather.m_weather.Rows(i).Item("koshin_dt") = Now
            End Select

            i = i + 1
        Loop

        Try
            Me.DbAdapter.Update(Me.Ds_weather)
            Me.Ds_weather.AcceptChanges()
            ' 採番されたコードを読み直す
            Me.Ds_weather.Clear()
            Me.DbAdapter.Fill(Me.Ds_weather)
            Me.FpSpread1.ActiveSheet.GetDataView(True)

            Call CellLock()
        Catch exp As Exception
            MsgBox(exp.Message)
        End Try
    End Sub
    Public Overrides Sub AddRow()
        Dim dr As System.Data.DataRow = Ds_weather.m_weather.NewRow

        dr.Item("weather_name") = ""

        ' Any exception from Rows.Add is reported as the one-new-row limit.
        Try
            Ds_weather.m_weather.Rows.Add(dr)
            Dim i As Integer = FpSpread1_Sheet1.Rows.Count - 1
            FpSpread1_Sheet1.SetActiveCell(i, 0)
        Catch exp As Exception
            MsgBox("新規行は1行しか追加できません。", MsgBoxStyle.Information, "")
        End Try
    End Sub
    ''' <summary>
    ''' DBNull and Nothing both map to 0; any other value is converted to Integer late-bound under
    ''' Option Strict Off.
    ''' </summary>
    Private Function nullzero(ByVal val) As Integer
        If IsDBNull(val) Then
            Return (0)
        End If
        If val Is Nothing Then
            Return (0)
        End If

        Return val
    End Function
    Public Overrides Sub DelRow()
        Dim i As Long

        i = FpSpread1_Sheet1.ActiveRowIndex

        If FpSpread1_Sheet1.Cells(i, 0).Value = 0 Then
            Call SetDelFlg(False)
            MsgBox("このデータは削除できません。", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If

        Dim cd As Integer = nullzero(FpSpread1_Sheet1.Cells(i, 0).Value)
        ' Any t_diary row with this code blocks deletion. If the query returns no tables, nothing
        ' is removed and SetDelFlg is not called.
        Dim sql As String = "select * from t_diary where weather_cd = " & cd
        Dim ds As DataSet = db.GetDataSet(sql, "t_diary")
        Dim count As Integer
        If ds.Tables.Count > 0 Then
            count = ds.Tables(0).Rows.Count
            If count > 0 Then
                Call SetDelFlg(False)
                MsgBox("このデータはすでに、日誌入力がされています。")
                Exit Sub
            End If

            If i >= 0 Then
                Call SetDelFlg(True)
                FpSpread1_Sheet1.RemoveRows(i, 1)
            End If
        End If
    End Sub

    Private Sub CellLock()
        Dim i As Long

        i = 0

        Do While i < FpSpread1_Sheet1.RowCount
            FpSpread1_Sheet1.Cells.Get(i, 0).Locked = True
            i = i + 1
        Loop
    End Sub

    Private Sub FpSpread1_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles FpSpread1.EnterCell
        ' Entering any cell starts edit mode at once.
        e.View.StartCellEditing(New System.EventArgs, False)
    End Sub
End Class
