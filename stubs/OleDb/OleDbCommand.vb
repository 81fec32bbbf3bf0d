' Stand-in for System.Data.OleDb's OleDbCommand: a working replacement that runs its Jet SQL on
' the connection's SQLite file through a Mono.Data.Sqlite command; only the members this program
' calls. The text handed to SQLite has Jet's double-quoted strings as SQLite strings and the
' ? placeholders as named parameters, bound in order from Parameters.
Imports System.Data.Common
Imports System.Text
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbCommand
        Inherits DbCommand

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            Me.CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Overrides Property CommandText As String = ""
        Public Shadows Property Connection As OleDbConnection
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.Both
        Public Overrides Property DesignTimeVisible As Boolean = True
        Public Shadows ReadOnly Property Parameters As New OleDbParameterCollection

        Protected Overrides Property DbConnection() As DbConnection
            Get
                Return Connection
            End Get
            Set(ByVal Value As DbConnection)
                Connection = CType(Value, OleDbConnection)
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection() As DbParameterCollection
            Get
                Return Parameters
            End Get
        End Property

        Protected Overrides Property DbTransaction() As DbTransaction
            Get
                Return Nothing
            End Get
            Set(ByVal Value As DbTransaction)
            End Set
        End Property

        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = ToSqlite()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using cmd As SqliteCommand = ToSqlite()
                Return cmd.ExecuteScalar()
            End Using
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            ' The SQLite connection belongs to the OleDbConnection, which the caller closes.
            Return ToSqlite().ExecuteReader(behavior And Not CommandBehavior.CloseConnection)
        End Function

        Private Function ToSqlite() As SqliteCommand
            If Connection Is Nothing OrElse Connection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("The connection is not open.")
            End If
            Dim cmd As New SqliteCommand(ToSqliteText(CommandText), Connection.Inner)
            cmd.CommandTimeout = CommandTimeout
            Dim i As Integer = 0
            For Each p As OleDbParameter In Parameters
                i += 1
                Dim v As Object = p.Value
                If v Is Nothing Then v = DBNull.Value
                ' Dates are stored as the text that the CDate function gives.
                If TypeOf v Is DateTime Then v = JetFunctions.ToText(CType(v, DateTime))
                cmd.Parameters.Add(New SqliteParameter("@p" & i, v))
            Next
            Return cmd
        End Function

        ''' <summary>
        ''' "abc" becomes 'abc' (Jet reads double quotes as a string, SQLite as a name first) and
        ''' each ? outside a string becomes @p1, @p2 and so on.
        ''' </summary>
        Friend Shared Function ToSqliteText(ByVal sql As String) As String
            Dim sb As New StringBuilder
            Dim n As Integer = 0
            Dim i As Integer = 0
            Do While i < sql.Length
                Dim c As Char = sql(i)
                If c = "'"c OrElse c = """"c Then
                    sb.Append("'"c)
                    i += 1
                    Do While i < sql.Length
                        If sql(i) = c Then
                            If i + 1 < sql.Length AndAlso sql(i + 1) = c Then
                                i += 1
                            Else
                                Exit Do
                            End If
                        End If
                        If sql(i) = "'"c Then sb.Append("'"c)
                        sb.Append(sql(i))
                        i += 1
                    Loop
                    sb.Append("'"c)
                ElseIf c = "?"c Then
                    n += 1
                    sb.Append("@p" & n)
                Else
                    sb.Append(c)
                End If
                i += 1
            Loop
            Return sb.ToString()
        End Function

    End Class

End Namespace
