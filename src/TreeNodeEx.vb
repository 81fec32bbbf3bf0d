' Tree node carrying a key beside its text (ondoglaph's feed tree keeps each item's id in it).
Public Class TreeNodeEx
    Inherits TreeNode

    Private m_key As String

    Public Sub New(ByVal text As String, ByVal key As String)
        MyBase.New(text)
        m_key = key
    End Sub

    Public Property Key() As String
        Get
            Return m_key
        End Get
        Set(ByVal value As String)
            m_key = value
        End Set
    End Property

End Class
