' Stand-in for AxSHDocVw.AxWebBrowser (the IE ActiveX control, which can't be had here): a plain control
' that shows the address, and for a post the posted form data, in place of a page; only the members this
' program calls.
Namespace AxSHDocVw

    Public Class DWebBrowserEvents2_StatusTextChangeEvent
        Public text As String
        Public Sub New(ByVal text As String)
            Me.text = text
        End Sub
    End Class

    Public Class DWebBrowserEvents2_ProgressChangeEvent
        Public progress As Integer
        Public progressMax As Integer
        Public Sub New(ByVal progress As Integer, ByVal progressMax As Integer)
            Me.progress = progress
            Me.progressMax = progressMax
        End Sub
    End Class

    Public Class AxWebBrowser
        Inherits System.Windows.Forms.UserControl
        Implements System.ComponentModel.ISupportInitialize

        Public Event StatusTextChange(ByVal sender As Object, ByVal e As DWebBrowserEvents2_StatusTextChangeEvent)
        Public Event ProgressChange(ByVal sender As Object, ByVal e As DWebBrowserEvents2_ProgressChangeEvent)

        ' History entries: address and posted text ("" when not a post).
        Private history As New List(Of String())
        Private index As Integer = -1

        Public Sub New()
            Me.BackColor = Color.White
            Me.ResizeRedraw = True
        End Sub

        Public Property OcxState As System.Windows.Forms.AxHost.State
        Public Property ContainingControl As System.Windows.Forms.ContainerControl

        Public ReadOnly Property LocationURL() As String
            Get
                Return If(index < 0, "", history(index)(0))
            End Get
        End Property

        ' The form data posted to the shown address, as text; "" when it was not a post.
        Public ReadOnly Property PostText() As String
            Get
                Return If(index < 0, "", history(index)(1))
            End Get
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        ' PostData is a byte array of form data; flags, target frame and headers are not used.
        Public Sub Navigate(ByVal URL As String, Optional ByRef Flags As Object = Nothing, Optional ByRef TargetFrameName As Object = Nothing, _
                            Optional ByRef PostData As Object = Nothing, Optional ByRef Headers As Object = Nothing)
            Dim post As String = ""
            If TypeOf PostData Is Byte() Then post = System.Text.Encoding.ASCII.GetString(DirectCast(PostData, Byte()))
            history.RemoveRange(index + 1, history.Count - index - 1)
            history.Add({If(URL, ""), post})
            index = history.Count - 1
            Show_Page()
        End Sub

        Public Sub GoBack()
            If index <= 0 Then Throw New InvalidOperationException("No earlier page in the history.")
            index -= 1
            Show_Page()
        End Sub

        Public Sub GoForward()
            If index >= history.Count - 1 Then Throw New InvalidOperationException("No later page in the history.")
            index += 1
            Show_Page()
        End Sub

        ' Pages are shown at once, so there is no loading left to stop.
        Public Sub [Stop]()
        End Sub

        Public Sub Refresh2()
            If index < 0 Then Exit Sub
            Show_Page()
        End Sub

        Private Sub Show_Page()
            RaiseEvent StatusTextChange(Me, New DWebBrowserEvents2_StatusTextChangeEvent(LocationURL))
            RaiseEvent ProgressChange(Me, New DWebBrowserEvents2_ProgressChangeEvent(0, 100))
            Invalidate()
            RaiseEvent ProgressChange(Me, New DWebBrowserEvents2_ProgressChangeEvent(100, 100))
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
            MyBase.OnPaint(e)
            If index < 0 Then Exit Sub
            Dim text As String = "アドレス: " & LocationURL
            If PostText <> "" Then
                text &= vbCrLf & vbCrLf & "送信データ:" & vbCrLf & PostText.Replace("&", vbCrLf)
            End If
            e.Graphics.DrawString(text, Me.Font, Brushes.Black, New RectangleF(8, 8, Math.Max(1, Width - 16), Math.Max(1, Height - 16)))
        End Sub

    End Class

End Namespace
