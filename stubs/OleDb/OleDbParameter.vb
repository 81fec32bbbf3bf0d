' Stand-in for System.Data.OleDb's OleDbParameter, OleDbParameterCollection and OleDbType: a
' working replacement for the designers' ? parameters (source column and row version, filled by
' the data adapter, bound in order by OleDbCommand); only the members this program calls.
Imports System.Data.Common

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        [Date] = 7
        [Integer] = 3
        DBDate = 133
        VarWChar = 202
    End Enum

    Public NotInheritable Class OleDbParameter
        Inherits DbParameter

        Private strName As String = ""
        Private oleType As OleDbType = OleDbType.VarWChar
        Private intSize As Integer
        Private paramDirection As ParameterDirection = ParameterDirection.Input
        Private blnNullable As Boolean
        Private strColumn As String = ""
        Private blnNullMapping As Boolean
        Private rowVersion As DataRowVersion = DataRowVersion.Current
        Private objValue As Object

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer, ByVal srcColumn As String)
            strName = name
            oleType = dataType
            intSize = size
            strColumn = srcColumn
        End Sub

        Public Sub New(ByVal parameterName As String, ByVal dbType As OleDbType, ByVal size As Integer, ByVal direction As ParameterDirection, ByVal isNullable As Boolean, ByVal precision As Byte, ByVal scale As Byte, ByVal srcColumn As String, ByVal srcVersion As DataRowVersion, ByVal value As Object)
            Me.New(parameterName, dbType, size, srcColumn)
            paramDirection = direction
            blnNullable = isNullable
            rowVersion = srcVersion
            objValue = value
        End Sub

        Public Property OleDbType() As OleDbType
            Get
                Return oleType
            End Get
            Set(ByVal Value As OleDbType)
                oleType = Value
            End Set
        End Property

        Public Overrides Property DbType() As DbType
            Get
                Select Case oleType
                    Case OleDbType.Integer
                        Return DbType.Int32
                    Case OleDbType.Date, OleDbType.DBDate
                        Return DbType.DateTime
                    Case Else
                        Return DbType.String
                End Select
            End Get
            Set(ByVal Value As DbType)
                Select Case Value
                    Case DbType.Int32
                        oleType = OleDbType.Integer
                    Case DbType.DateTime, DbType.Date
                        oleType = OleDbType.Date
                    Case Else
                        oleType = OleDbType.VarWChar
                End Select
            End Set
        End Property

        Public Overrides Sub ResetDbType()
            oleType = OleDbType.VarWChar
        End Sub

        Public Overrides Property Direction() As ParameterDirection
            Get
                Return paramDirection
            End Get
            Set(ByVal Value As ParameterDirection)
                paramDirection = Value
            End Set
        End Property

        Public Overrides Property IsNullable() As Boolean
            Get
                Return blnNullable
            End Get
            Set(ByVal Value As Boolean)
                blnNullable = Value
            End Set
        End Property

        Public Overrides Property ParameterName() As String
            Get
                Return strName
            End Get
            Set(ByVal Value As String)
                strName = If(Value, "")
            End Set
        End Property

        Public Overrides Property Size() As Integer
            Get
                Return intSize
            End Get
            Set(ByVal Value As Integer)
                intSize = Value
            End Set
        End Property

        Public Overrides Property SourceColumn() As String
            Get
                Return strColumn
            End Get
            Set(ByVal Value As String)
                strColumn = If(Value, "")
            End Set
        End Property

        Public Overrides Property SourceColumnNullMapping() As Boolean
            Get
                Return blnNullMapping
            End Get
            Set(ByVal Value As Boolean)
                blnNullMapping = Value
            End Set
        End Property

        Public Overrides Property SourceVersion() As DataRowVersion
            Get
                Return rowVersion
            End Get
            Set(ByVal Value As DataRowVersion)
                rowVersion = Value
            End Set
        End Property

        Public Overrides Property Value() As Object
            Get
                Return objValue
            End Get
            Set(ByVal Value As Object)
                objValue = Value
            End Set
        End Property

    End Class

    Public NotInheritable Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly items As New List(Of OleDbParameter)

        Public Overloads Function Add(ByVal value As OleDbParameter) As OleDbParameter
            items.Add(value)
            Return value
        End Function

        Public Overrides Function Add(ByVal value As Object) As Integer
            items.Add(CType(value, OleDbParameter))
            Return items.Count - 1
        End Function

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each v As Object In values
                Add(v)
            Next
        End Sub

        Public Overrides ReadOnly Property Count() As Integer
            Get
                Return items.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot() As Object
            Get
                Return items
            End Get
        End Property

        Public Overrides ReadOnly Property IsFixedSize() As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property IsReadOnly() As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property IsSynchronized() As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides Sub Clear()
            items.Clear()
        End Sub

        Public Overrides Function Contains(ByVal value As Object) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            CType(items, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return items.GetEnumerator()
        End Function

        Public Overrides Function IndexOf(ByVal value As Object) As Integer
            Return items.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return items.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            items.Insert(index, CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(ByVal value As Object)
            items.Remove(CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(ByVal index As Integer)
            items.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(ByVal parameterName As String)
            items.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return items(index)
        End Function

        Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Return items(IndexOf(parameterName))
        End Function

        Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            items(index) = CType(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            items(IndexOf(parameterName)) = CType(value, OleDbParameter)
        End Sub

    End Class

End Namespace
