''' <summary>
''' Edits a table of classification codes and names in a spreadsheet grid bound to a dataset,
''' overriding the base form's save, add-row and delete-row hooks. On load it sets the connection
''' string from c_dbinfo, fills the dataset and locks the code column. Saving stamps edited rows
''' with the current time, writes through the adapter, accepts changes and then re-locks the codes.
''' </summary>
Public Class wf_bunrui
    Inherits farm_diary.wf_anc1

    Private Sub wf_bunrui_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim c As New c_dbinfo
        Connection.ConnectionString = c.f_dbinfo()

        Try
            DbAdapter.Fill(Ds_bunrui)
            CellLock()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        'EnterキーでOK
        Dim Fps As New c_func_fps(FpSpread1)
        Call Fps.Move_EnterKey(1)
    End Sub

    Public Overrides Sub DbUpdate()

        Dim row As Long
        Dim state As DataRowState

        'データセットの更新
        For row = 0 To Ds_bunrui.m_bunrui.Rows.Count - 1
            state = Ds_bunrui.m_bunrui.Rows(row).RowState

            ' Only rows in the Modified state are stamped; newly added rows get no koshin_dt here.
            If state = DataRowState.Modified Then
                Ds_bunrui.m_bunrui.Rows(row).Item("koshin_dt") = Now()
            End If
        Next

        Try
            DbAdapter.Update(Ds_bunrui)
            Ds_bunrui.AcceptChanges()
            FpSpread1.ActiveSheet.GetDataView(True)
            CellLock()
            MsgBox("更新しました。", MsgBoxStyle.Information, "")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Public Overrides Sub AddRow()
        Dim drow As Data.DataRow
        drow = Ds_bunrui.m_bunrui.NewRow()
        drow.Item("bunrui_cd") = ""
        drow.Item("bunrui_name") = ""
        Ds_bunrui.m_bunrui.Rows.Add(drow)
    End Sub

    Public Overrides Sub DelRow()
        Dim row As Long
        row = FpSpread1_Sheet1.ActiveRowIndex
        FpSpread1_Sheet1.RemoveRows(row, 1)
    End Sub

    Private Sub CellLock()
        Dim row As Long

        ' Column 0 holds the code, so rows added since the last load or save stay editable until
        ' this runs again.
        For row = 0 To FpSpread1_Sheet1.RowCount - 1
            '分類CDをロック
            FpSpread1_Sheet1.Cells.Get(row, 0).Locked = True
        Next
    End Sub

End Class
