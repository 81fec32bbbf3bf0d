' Stand-in for FarPoint Spread (enumerations and small setting types): part of a working replacement
' built on DataGridView; only the members this program calls. Settings no job depends on are kept
' as plain values.

Namespace FarPoint.Win

    Public Enum AutoSearch
        SingleCharacter = 1
    End Enum

    Public Enum TextOrientation
        TextVertical = 1
    End Enum

    Public Enum ListAlignment
        Right = 1
    End Enum

End Namespace

Namespace FarPoint.Win.Spread

    Public Enum CellHorizontalAlignment
        General = 0
        Center = 2
        Right = 3
    End Enum

    ''' <summary>Cells are drawn vertically centred, the only alignment the forms set.</summary>
    Public Enum CellVerticalAlignment
        Center = 2
    End Enum

    Public Enum ScrollBarPolicy
        AsNeeded = 0
        Never = 2
    End Enum

    Public Enum OperationMode
        Normal = 0
        RowMode = 2
    End Enum

    Public Enum PrintOrientation
        Landscape = 2
    End Enum

    Public Enum GridLineType
        None = 0
    End Enum

    Public Enum GridLines
        Both = 3
    End Enum

    Public Class GridLine
        Public ReadOnly Property Type As GridLineType
        Public Sub New(ByVal type As GridLineType)
            Me.Type = type
        End Sub
    End Class

    ''' <summary>A named skin; its colours and flags are not drawn.</summary>
    Public Class SheetSkin
        Public Sub New(ByVal name As String, ByVal ParamArray settings() As Object)
        End Sub
    End Class

    Public NotInheritable Class DefaultSkins
        Public Shared ReadOnly Professional1 As New SheetSkin("Professional1")
    End Class

    ''' <summary>Style of a sheet, a header, the sheet corner, a column, a row or a cell (empty: not set).</summary>
    Public Class StyleInfo
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property Font As Font
        Public Property Parent As String
        Public Property HorizontalAlignment As CellHorizontalAlignment
        Public Property VerticalAlignment As CellVerticalAlignment
    End Class

End Namespace

Namespace FarPoint.Win.Spread.Model

    Public Enum ReferenceStyle
        A1 = 0
        R1C1 = 1
    End Enum

    Public Enum IncludeHeaders
        None = 0
        BothCustomOnly = 3
    End Enum

End Namespace
