' Stand-in for FarPoint Spread cell types: part of a working replacement built on DataGridView; only
' the members this program calls. The sheet reads these when it draws and edits a cell.

Namespace FarPoint.Win.Spread.CellType

    Public Enum EditorValue
        [String] = 0
        Index = 1
    End Enum

    Public Enum CharacterSet
        AlphaNumeric = 1
        Alpha = 2
        AllIME = 4
        DBCS = 5
        KanaOnly = 8
        SBCS = 9
    End Enum

    Public MustInherit Class BaseCellType
        Public Property WordWrap As Boolean
    End Class

    Public Class TextCellType
        Inherits BaseCellType
        Public Property Multiline As Boolean
        Public Property CharacterSet As CharacterSet
        Public Property MaxLength As Integer = 255
        Public Property StringTrim As StringTrimming
    End Class

    Public Class ButtonCellType
        Inherits BaseCellType
        Public Property Text As String = ""
        Public Property ButtonColor As Color = Color.Empty
        Public Property TextOrientation As FarPoint.Win.TextOrientation
    End Class

    Public Class ComboBoxCellType
        Inherits BaseCellType
        ''' <summary>With Index the cell value is the item's index; with String it is the item's text.</summary>
        Public Property EditorValue As EditorValue
        Public Property AutoSearch As FarPoint.Win.AutoSearch
        Public Property ListAlignment As FarPoint.Win.ListAlignment
        Public Property MaxLength As Integer
        Public Property Items As String()

        Friend Function ItemAt(ByVal index As Object) As String
            Dim i As Integer
            If index Is Nothing OrElse IsDBNull(index) Then Return ""
            Try
                i = CInt(index)
            Catch ex As Exception
                Return ""
            End Try
            If i < 0 OrElse i >= Items.Length Then Return ""
            Return Items(i)
        End Function
    End Class

    Public Class DateTimeCellType
        Inherits BaseCellType
        Public Property Calendar As System.Globalization.Calendar
    End Class

End Namespace
