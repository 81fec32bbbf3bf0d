' Stand-in for FarPoint Spread cell types: part of a working replacement built on DataGridView; only
' the members this program calls. The sheet reads these when it draws and edits a cell.

Namespace FarPoint.Win.Spread.CellType

    Public Enum EditorValue
        [String] = 0
        Index = 1
        ItemData = 2
    End Enum

    Public Enum CharacterSet
        Ascii = 0
        AlphaNumeric = 1
        Alpha = 2
        Numeric = 3
        AllIME = 4
        DBCS = 5
        Hiragana = 6
        Katakana = 7
        KanaOnly = 8
        SBCS = 9
    End Enum

    Public MustInherit Class BaseCellType
        Public Property WordWrap As Boolean
    End Class

    Public Class TextCellType
        Inherits BaseCellType
        Public Property Multiline As Boolean
        Public Property CharacterSet As CharacterSet = CharacterSet.Ascii
        Public Property MaxLength As Integer = 255
        Public Property StringTrim As StringTrimming = StringTrimming.None
    End Class

    Public Class ButtonCellType
        Inherits BaseCellType
        Public Property Text As String = ""
        Public Property ButtonColor As Color = Color.Empty
        Public Property TextOrientation As FarPoint.Win.TextOrientation = FarPoint.Win.TextOrientation.TextHorizontal
    End Class

    Public Class ComboBoxCellType
        Inherits BaseCellType
        Private _items() As String = New String() {}
        ''' <summary>With Index the cell value is the item's index; with String it is the item's text.</summary>
        Public Property EditorValue As EditorValue = EditorValue.String
        Public Property AutoSearch As FarPoint.Win.AutoSearch = FarPoint.Win.AutoSearch.None
        Public Property ListAlignment As FarPoint.Win.ListAlignment = FarPoint.Win.ListAlignment.Left
        Public Property MaxLength As Integer

        Public Property Items() As String()
            Get
                Return _items
            End Get
            Set(ByVal value As String())
                If value Is Nothing Then value = New String() {}
                _items = value
            End Set
        End Property

        Friend Function ItemAt(ByVal index As Object) As String
            Dim i As Integer
            If index Is Nothing OrElse IsDBNull(index) Then Return ""
            Try
                i = CInt(index)
            Catch ex As Exception
                Return ""
            End Try
            If i < 0 OrElse i >= _items.Length Then Return ""
            Return _items(i)
        End Function
    End Class

    Public Class DateTimeCellType
        Inherits BaseCellType
        Public Property Calendar As System.Globalization.Calendar
    End Class

End Namespace
