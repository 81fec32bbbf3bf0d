''' <summary>天気マスタの型付きデータセット：m_weather テーブル（weather_cd, weather_name, koshin_dt）。</summary>
Public Class ds_weather
    Inherits DataSet

    Private _table As m_weatherDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "ds_weather"
        _table = New m_weatherDataTable
        ' The m_weather property returns this instance, so edits made through it are edits to the
        ' DataSet's table.
        Me.Tables.Add(_table)
    End Sub

    Public ReadOnly Property m_weather() As m_weatherDataTable
        Get
            Return _table
        End Get
    End Property

    Public Class m_weatherDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("m_weather")
            ' weather_cd is Integer and is made unique below. Adding or changing a row to a code
            ' already present throws ConstraintException instead of keeping both rows.
            Me.Columns.Add("weather_cd", GetType(Integer))
            Me.Columns.Add("weather_name", GetType(String))
            Me.Columns.Add("koshin_dt", GetType(Date))
            'コードは一意：未登録の新規行（コードなし）は1行まで
            Me.Columns("weather_cd").Unique = True
        End Sub
    End Class
End Class
