' A Windows form for maintaining the place master table through a grid, overriding the add, delete
' and save routines of its base form. On load it fills the dataset and locks the code column.
' DbUpdate stamps modified rows, writes every change back, then clears and refills the dataset so
' that codes assigned by the database appear. DelRow removes a grid row only when its code is
' nonzero and no t_diary record uses that code.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports farm_diary.ds_place

Public Class wf_place
    Inherits wf_anc1


    Dim db As New c_dbinfo

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Private Sub wf_place_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '---------------------------------------------
        ' フォームロード時の処理
        '---------------------------------------------
            Dim fpsFunc As c_func_fps

        ' The connection string is set before the Fill below so that the adapter reads from the
        ' configured database.
        Connection.ConnectionString = db.f_dbinfo

        '--作物・区分マスタの値取得--
        Try
            DbAdapter.Fill(Ds_place)

            ' Called after the fill so that every loaded row gets its code cell locked.
            CellLock()

        Catch Exc As Exception

            MsgBox(Exc.Message)

        End Try

        fpsFunc = New c_func_fps(FpSpread1)
        fpsFunc.Move_EnterKey(1)


    End Sub

    Overrides Sub DbUpdate()
        Dim i As Long
        '========================
        '=====DB更新========
        '========================


        '--更新日の値を設定--
        Dim RowState As DataRowState
        ' Only rows in the Modified state get koshin_dt set to the current time; added and deleted
        ' rows are left as they are.
        For i = 0 To ds_place.m_place.Rows.Count - 1
            RowState = ds_place.m_place.Rows(i).RowState

            If RowState = DataRowState.Modified Then

                '--作物・区分マスタの更新日の更新 
                ds_place.m_place.Rows(i).Item("koshin_dt") = Now
            End If
        Next

        '--入れ物にデータをセット
        Try

            '--データをパススルーして
            DbAdapter.Update(Ds_place)

            '--確定
            Ds_place.AcceptChanges()
            '--採番されたコードを読み直す
            Ds_place.Clear()
            ' AcceptChanges, Clear and then Fill reread the whole table, so new rows come back
            ' with the codes the database gave them.
            DbAdapter.Fill(Ds_place)

            '--更新が終了したら、その値を反映
            FpSpread1.ActiveSheet.GetDataView(True)

            '--内容を再表示
            CellLock()

        Catch exc As Exception
            MsgBox(exc.Message)
        End Try
    End Sub

    Overrides Sub AddRow()
        '------------------------------
        ' 行追加
        '------------------------------
        Dim wRec As DataRow

        '新規レコード生成
        wRec = ds_place.m_place.NewRow()

        '必須
        wRec.Item("place_name") = ""
        '追加
        Try
            ' Any exception from Rows.Add leads to the one-new-row message, whatever its actual
            ' cause.
            ds_place.m_place.Rows.Add(wRec)

            '追加した行を選択状態にする
            Dim Row As Integer
            ' Assumes the added row is the sheet's last row and puts the cursor in its first
            ' column.
            Row = FpSpread1_Sheet1.Rows.Count - 1
            FpSpread1_Sheet1.SetActiveCell(Row, 0)

        Catch Exc As Exception
            MsgBox("新規行は1行しか追加できません。", MsgBoxStyle.Information, "")
        End Try

    End Sub


    '========================
    '======m_place行削除処理========
    '========================    

    Private Function nullzero(ByVal val) As Integer
        ' DBNull and Nothing both give 0. Any other value is converted implicitly under Option
        ' Strict Off.
        If IsDBNull(val) Then
            Return 0
        ElseIf val Is Nothing Then
            Return 0
        Else
            Return val
        End If

    End Function
    Overrides Sub DelRow()

        Dim ds_diary As DataSet
        Dim Rowdiary As Integer
        Dim lngIdx As Long
        Dim place_cd_wk As Integer

        lngIdx = FpSpread1_Sheet1.ActiveRowIndex
        If lngIdx < 0 Then
            Exit Sub
        End If
        If FpSpread1_Sheet1.RowCount <= 0 Then
            Exit Sub
        End If
        ' A code of 0 marks a row that cannot be deleted; the delete flag is cleared before
        ' leaving.
        If FpSpread1_Sheet1.Cells(lngIdx, 0).Value = 0 Then
            SetDelFlg(False)
            MsgBox("このデータは削除できません。", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If

        '作物・区分CDの確保
        place_cd_wk = nullzero(FpSpread1_Sheet1.Cells(lngIdx, 0).Value)

        '--t_diaryの処理 ... 使われているか個数によってチェックし表示--
        Dim strcount As String
        ' Any matching diary row blocks the delete. For example, place code 5 used by two diary
        ' entries gives Rowdiary = 2, and the routine exits.
        strcount = "select * from t_diary where place_cd = " & place_cd_wk
        ds_diary = db.GetDataSet(strcount, "t_diary")
        ' If the query returns no table, the routine exits without setting or clearing the delete
        ' flag.
        If ds_diary.Tables.Count <= 0 Then
            Exit Sub
        End If
        Rowdiary = ds_diary.Tables(0).Rows.Count
        If Rowdiary > 0 Then
            SetDelFlg(False)
            MsgBox("このデータはすでに、日誌入力がされています。")
            Exit Sub
        End If


        ' m_placeの行削除
        ' 訂正:見か削行で対応する.
        SetDelFlg(True)

        ' The row is removed only from the sheet, after the delete flag is set.
        FpSpread1_Sheet1.RemoveRows(lngIdx, 1)

    End Sub


    Private Sub CellLock()
        '---------------------------------------------
        ' セルロック方法を設定する.
        '---------------------------------------------
        Dim wCnt As Long
 
        'レコードが追加された場合、
        '行そのものの属性かが正しく設定されないため
        'ロック属性を個々にかけている
        For wCnt = 0 To FpSpread1_Sheet1.RowCount - 1
            FpSpread1_Sheet1.Cells.Get(wCnt, 0).Locked = True
        Next

    End Sub


    '*** 追加[1行のみの場合は、Editmodereplaceが有効に動かない]*** 

    Private Sub FpSpread1_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles FpSpread1.EnterCell
        ' Entering any cell starts editing at once, so typing goes straight into that cell.
        e.View.StartCellEditing(New EventArgs, False)
    End Sub

End Class
