' Tree node carrying a key beside its text (ondoglaph's feed tree keeps each item's id in it).
Public Class TreeNodeEx
    Inherits TreeNode

    Public ReadOnly Key As String

    Public Sub New(ByVal text As String, ByVal key As String)
        MyBase.New(text)
        Me.Key = key
    End Sub

End Class
