''' <summary>分類マスタの型付きデータセット：m_bunrui テーブル（bunrui_cd, bunrui_name, koshin_dt）。</summary>
Public Class ds_bunrui
    Inherits DataSet

    ''' <summary>
    ''' This is the same instance that the constructor adds to Tables, so rows added through
    ''' m_bunrui belong to this DataSet.
    ''' </summary>
    Private _table As m_bunruiDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "ds_bunrui"
        _table = New m_bunruiDataTable
        Me.Tables.Add(_table)
    End Sub

    Public ReadOnly Property m_bunrui() As m_bunruiDataTable
        Get
            Return _table
        End Get
    End Property

    Public Class m_bunruiDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("m_bunrui")
            Me.Columns.Add("bunrui_cd", GetType(String))
            Me.Columns.Add("bunrui_name", GetType(String))
            ' Unlike m_place and m_weather, bunrui_cd is a String column with no Unique
            ' constraint, so duplicate codes are accepted here.
            Me.Columns.Add("koshin_dt", GetType(Date))
        End Sub
    End Class
End Class
