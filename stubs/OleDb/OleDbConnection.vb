' Stand-in for System.Data.OleDb's OleDbConnection: a working replacement that opens the
' "Data Source" of its connection string as a SQLite file through Mono.Data.Sqlite (the Jet
' provider cannot be had here); only the members this program calls.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbConnection
        Inherits DbConnection

        Friend Inner As SqliteConnection

        ''' <summary>
        ''' Registers the Jet-named SQL functions once, a step the real class lacks.
        ''' </summary>
        Shared Sub New()
            JetFunctions.Register()
        End Sub

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String = ""

        Public Overrides ReadOnly Property DataSource() As String
            Get
                Dim b As New DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
                If b.ContainsKey("Data Source") Then Return CStr(b("Data Source"))
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property Database() As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion() As String
            Get
                ' A closed connection gives an empty string here; the real class throws
                ' InvalidOperationException.
                Return If(Inner Is Nothing, "", Inner.ServerVersion)
            End Get
        End Property

        Public Overrides ReadOnly Property State() As ConnectionState
            Get
                If Inner Is Nothing Then Return ConnectionState.Closed
                Return Inner.State
            End Get
        End Property

        Public Overrides Sub Open()
            If State = ConnectionState.Open Then
                Throw New InvalidOperationException("The connection is already open.")
            End If
            ' FailIfMissing: a missing diary.mdb is an error, not a new empty file.
            Inner = New SqliteConnection("Data Source=" & DataSource & ";FailIfMissing=True")
            Inner.Open()
        End Sub

        Public Overrides Sub Close()
            If Inner IsNot Nothing Then
                Inner.Close()
                Inner.Dispose()
                Inner = Nothing
            End If
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            ' Before Open, Inner is Nothing, so this throws NullReferenceException, not the real
            ' class's InvalidOperationException.
            Return Inner.BeginTransaction(isolationLevel)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function

    End Class

End Namespace
