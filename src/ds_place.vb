''' <summary>作物・区分マスタの型付きデータセット：m_place テーブル（place_cd, place_name, koshin_dt）。</summary>
Public Class ds_place
    Inherits DataSet

    Private _table As m_placeDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "ds_place"
        _table = New m_placeDataTable
        ' The table is created and added once here, and the m_place property hands back this same
        ' instance.
        Me.Tables.Add(_table)
    End Sub

    Public ReadOnly Property m_place() As m_placeDataTable
        Get
            Return _table
        End Get
    End Property

    Public Class m_placeDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("m_place")
            ' place_cd holds Integer codes, so a value that cannot convert to Integer fails when
            ' it is assigned to the row. Setting Unique below adds a UniqueConstraint, and a
            ' duplicate code then raises ConstraintException.
            Me.Columns.Add("place_cd", GetType(Integer))
            Me.Columns.Add("place_name", GetType(String))
            Me.Columns.Add("koshin_dt", GetType(Date))
            'コードは一意：未登録の新規行（コードなし）は1行まで
            Me.Columns("place_cd").Unique = True
        End Sub
    End Class
End Class
