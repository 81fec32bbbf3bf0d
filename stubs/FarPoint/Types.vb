' Stand-in for FarPoint Spread (enumerations and small setting types): part of a working replacement
' built on DataGridView; only the members this program calls. Skin and style settings no job depends
' on are kept as plain values.

Namespace FarPoint.Win

    Public Enum AutoSearch
        None = 0
        SingleCharacter = 1
        MultipleCharacter = 2
    End Enum

    Public Enum TextOrientation
        TextHorizontal = 0
        TextVertical = 1
    End Enum

    Public Enum ListAlignment
        Left = 0
        Right = 1
    End Enum

End Namespace

Namespace FarPoint.Win.Spread

    Public Enum CellHorizontalAlignment
        General = 0
        Left = 1
        Center = 2
        Right = 3
    End Enum

    Public Enum CellVerticalAlignment
        General = 0
        Top = 1
        Center = 2
        Bottom = 3
    End Enum

    Public Enum ScrollBarPolicy
        AsNeeded = 0
        Always = 1
        Never = 2
    End Enum

    Public Enum OperationMode
        Normal = 0
        [ReadOnly] = 1
        RowMode = 2
        SingleSelect = 3
        MultiSelect = 4
        ExtendedSelect = 5
    End Enum

    Public Enum PrintOrientation
        Auto = 0
        Portrait = 1
        Landscape = 2
    End Enum

    Public Enum GridLineType
        None = 0
        Flat = 1
    End Enum

    Public Enum GridLines
        None = 0
        Horizontal = 1
        Vertical = 2
        Both = 3
    End Enum

    Public Class GridLine
        Private ReadOnly _type As GridLineType
        Public Sub New(ByVal type As GridLineType)
            _type = type
        End Sub
        Public ReadOnly Property Type() As GridLineType
            Get
                Return _type
            End Get
        End Property
    End Class

    ''' <summary>A named skin; its colours and flags are kept as given and not drawn.</summary>
    Public Class SheetSkin
        Public ReadOnly Name As String
        Public ReadOnly Settings() As Object
        Public Sub New(ByVal name As String, ByVal ParamArray settings() As Object)
            Me.Name = name
            Me.Settings = settings
        End Sub
    End Class

    Public NotInheritable Class DefaultSkins
        Public Shared ReadOnly Professional1 As New SheetSkin("Professional1")
    End Class

    ''' <summary>Default style of a sheet, a header or the sheet corner.</summary>
    Public Class StyleInfo
        Public Property BackColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property Font As Font
        Public Property Parent As String = ""
        Public Property HorizontalAlignment As CellHorizontalAlignment = CellHorizontalAlignment.General
        Public Property VerticalAlignment As CellVerticalAlignment = CellVerticalAlignment.General
    End Class

End Namespace

Namespace FarPoint.Win.Spread.Model

    Public Enum ReferenceStyle
        A1 = 0
        R1C1 = 1
    End Enum

    Public Enum IncludeHeaders
        None = 0
        ColumnHeadersCustomOnly = 1
        RowHeadersCustomOnly = 2
        BothCustomOnly = 3
    End Enum

End Namespace
