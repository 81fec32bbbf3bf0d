' Stand-in for the Jet functions that the program's SQL and the saved query c_diary_1ago call
' (CDate, Year, Month, DateAdd), given to SQLite through Mono.Data.Sqlite's SqliteFunction.
' Dates are stored as text "yyyy-MM-dd HH:mm:ss", which Mono.Data.Sqlite reads back as DateTime
' for DATETIME columns and which compares in date order.
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class JetFunctions

        Private Shared blnDone As Boolean

        Friend Shared Sub Register()
            If blnDone Then Exit Sub
            SqliteFunction.RegisterFunction(GetType(JetCDate))
            SqliteFunction.RegisterFunction(GetType(JetYear))
            SqliteFunction.RegisterFunction(GetType(JetMonth))
            SqliteFunction.RegisterFunction(GetType(JetDateAdd))
            blnDone = True
        End Sub

        Friend Shared Function ToText(ByVal d As DateTime) As String
            Return d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Stored text, or date text in the current culture as the program builds it ("2026/12/15"),
        ''' as a Date; Nothing for null.
        ''' </summary>
        Friend Shared Function ToDate(ByVal value As Object) As Object
            If value Is Nothing OrElse IsDBNull(value) Then Return Nothing
            If TypeOf value Is DateTime Then Return value
            Dim d As DateTime
            If DateTime.TryParseExact(CStr(value), "yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
            Return CDate(value)
        End Function

    End Class

    <SqliteFunction(Name:="CDate", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetCDate
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim d As Object = JetFunctions.ToDate(args(0))
            If d Is Nothing Then Return DBNull.Value
            Return JetFunctions.ToText(CDate(d))
        End Function
    End Class

    <SqliteFunction(Name:="Year", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetYear
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim d As Object = JetFunctions.ToDate(args(0))
            If d Is Nothing Then Return DBNull.Value
            Return CLng(CDate(d).Year)
        End Function
    End Class

    <SqliteFunction(Name:="Month", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetMonth
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim d As Object = JetFunctions.ToDate(args(0))
            If d Is Nothing Then Return DBNull.Value
            Return CLng(CDate(d).Month)
        End Function
    End Class

    ''' <summary>
    ''' DateAdd(interval, number, date) as in Jet: DateAdd("yyyy", 1, #2024/02/29#) is 2025/02/28.
    ''' </summary>
    <SqliteFunction(Name:="DateAdd", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class JetDateAdd
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim d As Object = JetFunctions.ToDate(args(2))
            If d Is Nothing OrElse IsDBNull(args(1)) Then Return DBNull.Value
            Return JetFunctions.ToText(DateAdd(CStr(args(0)), CDbl(args(1)), CDate(d)))
        End Function
    End Class

End Namespace
