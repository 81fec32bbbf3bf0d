Imports System.Data.OleDb

''' <summary>
''' The diary database, diary.mdb in the executable's folder. f_dbinfo readies the object and
''' returns the connection string; GetDataSet runs any statement (select, insert, delete) and
''' GetScalar returns the first value of the first row.
''' </summary>
Public Class c_dbinfo
    Private conn As OleDbConnection
    Private tr As Common.DbTransaction

    Public Function f_dbinfo() As String
        Dim dbfile As String = IO.Path.Combine(IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location), "diary.mdb")
        Dim strConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbfile
        conn = New OleDbConnection(strConn)
        Return strConn
    End Function

    ''' <summary>
    ''' A select fills one table named table; other statements leave the DataSet empty.
    ''' </summary>
    Public Function GetDataSet(ByVal sql As String, ByVal table As String) As DataSet
        Dim ds As New DataSet
        Dim da As New OleDbDataAdapter(sql, conn)
        da.SelectCommand.Transaction = tr
        da.Fill(ds, table)
        Return ds
    End Function

    ''' <summary>
    ''' Opens the connection and starts a transaction that the GetDataSet calls join until
    ''' EndTransaction.
    ''' </summary>
    Public Sub BeginTransaction()
        conn.Open()
        tr = conn.BeginTransaction()
    End Sub

    ''' <summary>
    ''' Commits the transaction when commit is True and closes the connection; closing rolls back
    ''' what is not committed.
    ''' </summary>
    Public Sub EndTransaction(ByVal commit As Boolean)
        If commit Then tr.Commit()
        tr = Nothing
        conn.Close()
    End Sub

    ''' <summary>
    ''' Nothing where there is no row or the value is null.
    ''' </summary>
    Public Function GetScalar(ByVal sql As String) As Object
        Dim cmd As New OleDbCommand(sql, conn)
        conn.Open()
        Try
            Dim o As Object = cmd.ExecuteScalar()
            If IsDBNull(o) Then Return Nothing
            Return o
        Finally
            conn.Close()
        End Try
    End Function
End Class
