' Stand-in for the Jet functions that the program's SQL and the saved query c_diary_1ago call
' (CDate, Year, Month, DateAdd), given to SQLite through Mono.Data.Sqlite's SqliteFunction.
' Dates are stored as text "yyyy-MM-dd HH:mm:ss", which Mono.Data.Sqlite reads back as DateTime
' for DATETIME columns and which compares in date order.
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' The base of the functions: a null date (the last argument) gives null.
    ''' </summary>
    Friend MustInherit Class JetFunctions
        Inherits SqliteFunction

        Private Const DateFormat As String = "yyyy-MM-dd HH:mm:ss"

        Friend Shared Sub Register()
            SqliteFunction.RegisterFunction(GetType(JetCDate))
            SqliteFunction.RegisterFunction(GetType(JetYear))
            SqliteFunction.RegisterFunction(GetType(JetMonth))
            SqliteFunction.RegisterFunction(GetType(JetDateAdd))
        End Sub

        Friend Shared Function ToText(ByVal d As DateTime) As String
            Return d.ToString(DateFormat, CultureInfo.InvariantCulture)
        End Function

        Protected MustOverride Function Apply(ByVal d As DateTime, ByVal args() As Object) As Object

        ' The date is stored text, or date text in the current culture as the program builds it ("2026/12/15").
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim v As Object = args(args.Length - 1)
            If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
            Dim d As DateTime
            If Not (TypeOf v Is String AndAlso DateTime.TryParseExact(CStr(v), DateFormat, CultureInfo.InvariantCulture, DateTimeStyles.None, d)) Then d = CDate(v)
            Return Apply(d, args)
        End Function

    End Class

    <SqliteFunction(Name:="CDate", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetCDate
        Inherits JetFunctions
        Protected Overrides Function Apply(ByVal d As DateTime, ByVal args() As Object) As Object
            Return ToText(d)
        End Function
    End Class

    <SqliteFunction(Name:="Year", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetYear
        Inherits JetFunctions
        Protected Overrides Function Apply(ByVal d As DateTime, ByVal args() As Object) As Object
            Return CLng(d.Year)
        End Function
    End Class

    <SqliteFunction(Name:="Month", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetMonth
        Inherits JetFunctions
        Protected Overrides Function Apply(ByVal d As DateTime, ByVal args() As Object) As Object
            Return CLng(d.Month)
        End Function
    End Class

    ''' <summary>
    ''' DateAdd(interval, number, date) as in Jet: DateAdd("yyyy", 1, #2024/02/29#) is 2025/02/28.
    ''' </summary>
    <SqliteFunction(Name:="DateAdd", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class JetDateAdd
        Inherits JetFunctions
        Protected Overrides Function Apply(ByVal d As DateTime, ByVal args() As Object) As Object
            If IsDBNull(args(1)) Then Return DBNull.Value
            Return ToText(DateAdd(CStr(args(0)), CDbl(args(1)), d))
        End Function
    End Class

End Namespace
