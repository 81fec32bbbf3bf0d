''' <summary>
''' Builds a list of year strings covering the years found in t_diary, padded by one year on each
''' side, for callers to read through GetYearList. SetDb must be called first, since f_get_diaryyear
''' sends both of its queries through that connection. f_get_diaryyear runs the same year grouping
''' twice, ascending and then descending, and keeps the result of each in obj. CreateYearList then
''' treats the first result as the lower bound and the second as the upper bound. GetYearList
''' returns the shared list itself, which is cleared and refilled on each call.
''' </summary>
Public Class diary_year
    Private ary_year As New ArrayList
    Private db As c_dbinfo
    Private obj As New ArrayList
    Public Function SetDb(ByVal d As c_dbinfo)
        db = d
    End Function
    Public Function f_get_diaryyear()
        obj.Clear()
        Dim strsql As String = " SELECT Year(diary_dt) AS diary_year " & _
                       " FROM t_diary " & _
                       " GROUP BY Year(diary_dt) "
        Dim i As Integer
        
        For i = 0 To 1
            Dim sortstr As String
            If i = 0 Then
                sortstr = strsql & " ORDER BY Year(diary_dt) ASC "
            Else
                sortstr = strsql & " ORDER BY Year(diary_dt) DESC "
            End If

            obj.Add(db.GetScalar(sortstr))
        Next
        CreateYearList()
    End Function
    Private Function CreateYearList()
        '最小値、最大値をすべてに適用
        Dim max_year, min_year, tmpyear, i As Integer

        Dim tmpary As New ArrayList
        ' Nothing results are dropped here, so an empty table falls through to the three years
        ' around today.
        For Each o As Object In obj
            Try
                If (o Is Nothing) Then
                Else
                    tmpary.Add(o)
                End If

            Catch ex As Exception
            End Try
        Next
        '既存のArrayListを初期化
        ary_year.Clear()

        If tmpary.Count <= 0 Then
            '空の場合は今年をベースにした値を適用
            ary_year.Add((Today.Year - 1).ToString)
            ary_year.Add((Today.Year).ToString)
            ary_year.Add((Today.Year + 1).ToString)
        ElseIf (tmpary(0) = tmpary(1)) Or tmpary.Count = 1 Then
            '件数が1か、第0要素と第1要素が同じ場合を処理
            tmpyear = CInt(tmpary(0))
            ary_year.Add((tmpyear - 1).ToString)
            ary_year.Add((tmpyear).ToString)
            ary_year.Add((tmpyear + 1).ToString)
        Else
            '通常の処理
            min_year = CInt(tmpary(0)) - 1
            ' With results 2019 and 2022, min_year is 2018 and max_year is 2023, so the list holds
            ' six entries, "2018" through "2023".
            max_year = CInt(tmpary(1)) + 1
            For i = min_year To max_year
                ary_year.Add((i).ToString)
            Next
        End If

    End Function

    Public Function GetYearList() As ArrayList
        Return ary_year
    End Function
End Class
