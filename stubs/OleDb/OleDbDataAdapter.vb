' Stand-in for System.Data.OleDb's OleDbDataAdapter: a working replacement on DbDataAdapter, which
' does the Fill and Update row work with the OleDbCommand stand-ins; only the members this
' program calls.
Imports System.Data.Common

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbDataAdapter
        Inherits DbDataAdapter

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

    End Class

End Namespace
