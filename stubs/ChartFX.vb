' Stand-in for SoftwareFX ChartFX Lite: a plain chart control that keeps the values it is given and
' draws them as lines, with the series names and a label per point; only the members this program calls.
Namespace SoftwareFX.ChartFX.Lite

    Public Enum COD
        Values
    End Enum

    Public Enum ClearDataFlag
        Everything
    End Enum

    Public Enum Gallery
        Lines
    End Enum

    Public Class Chart
        Inherits System.Windows.Forms.UserControl

        ' An unset point holds NaN: it is read back as NaN and breaks the line there.
        Private values As New List(Of List(Of Double))
        Private serLegs As New List(Of String)
        Private legends As New List(Of String)
        Private nValuesCount As Integer = 0

        Private Shared ReadOnly SeriesColors() As Color = {Color.RoyalBlue, Color.OrangeRed, Color.SeaGreen, Color.DarkOrchid, Color.Goldenrod}

        Public Sub New()
            Me.BackColor = Color.White
            Me.DoubleBuffered = True
            Me.ResizeRedraw = True
        End Sub

        Public Property NSeries() As Integer
            Get
                Return values.Count
            End Get
            Set(ByVal value As Integer)
                While values.Count < value
                    values.Add(New List(Of Double))
                End While
                If values.Count > value Then values.RemoveRange(value, values.Count - value)
                NValues = nValuesCount
            End Set
        End Property

        Public Property NValues() As Integer
            Get
                Return nValuesCount
            End Get
            Set(ByVal value As Integer)
                nValuesCount = value
                For Each s As List(Of Double) In values
                    While s.Count < value
                        s.Add(Double.NaN)
                    End While
                    If s.Count > value Then s.RemoveRange(value, s.Count - value)
                Next
                Invalidate()
            End Set
        End Property

        ' Kept only: this chart draws lines and has no toolbar.
        Public Property Gallery As Gallery
        Public Property ToolBar As Boolean
        Public Property SerLegBox As Boolean
        Public Property PointLabels As Boolean

        Public Sub OpenData(ByVal kind As COD, ByVal nSeriesCount As Integer, ByVal nPoints As Integer)
            NSeries = nSeriesCount
            NValues = nPoints
        End Sub

        Public Sub CloseData(ByVal kind As COD)
            Invalidate()
        End Sub

        Public Sub ClearData(ByVal flag As ClearDataFlag)
            values.Clear()
            serLegs.Clear()
            legends.Clear()
            nValuesCount = 0
            Invalidate()
        End Sub

        ' Setting a point past the counts given to OpenData widens the chart to hold it.
        Public Property Value(ByVal series As Integer, ByVal point As Integer) As Double
            Get
                If series >= values.Count OrElse point >= nValuesCount Then Return Double.NaN
                Return values(series)(point)
            End Get
            Set(ByVal v As Double)
                If series >= values.Count Then NSeries = series + 1
                If point >= nValuesCount Then NValues = point + 1
                values(series)(point) = v
            End Set
        End Property

        Public Property SerLeg(ByVal series As Integer) As String
            Get
                Return TextAt(serLegs, series)
            End Get
            Set(ByVal v As String)
                SetTextAt(serLegs, series, v)
            End Set
        End Property

        Public Property Legend(ByVal point As Integer) As String
            Get
                Return TextAt(legends, point)
            End Get
            Set(ByVal v As String)
                SetTextAt(legends, point, v)
                If point >= nValuesCount Then NValues = point + 1
            End Set
        End Property

        Private Shared Function TextAt(ByVal list As List(Of String), ByVal i As Integer) As String
            Return If(i < list.Count, list(i), "")
        End Function

        ' Texts not set below i are "".
        Private Sub SetTextAt(ByVal list As List(Of String), ByVal i As Integer, ByVal v As String)
            While list.Count <= i
                list.Add("")
            End While
            list(i) = v
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim font As Font = Me.Font

            ' The range covers the set values, widened to include zero.
            Dim lo As Double = 0, hi As Double = 0
            For Each s As List(Of Double) In values
                For Each v As Double In s
                    If Not Double.IsNaN(v) Then
                        lo = Math.Min(lo, v)
                        hi = Math.Max(hi, v)
                    End If
                Next
            Next
            If hi = lo Then hi = lo + 1

            Dim legendHeight As Integer = 0
            If SerLegBox AndAlso serLegs.Count > 0 Then legendHeight = font.Height + 8
            Dim plot As New Rectangle(50, 10, Math.Max(1, Width - 60), Math.Max(1, Height - 20 - legendHeight - font.Height * 2))

            Using axisPen As New Pen(Color.Gray)
                g.DrawRectangle(axisPen, plot)
                For k As Integer = 0 To 4
                    Dim yv As Double = lo + (hi - lo) * k / 4
                    Dim y As Single = CSng(plot.Bottom - plot.Height * k / 4)
                    g.DrawLine(Pens.Gainsboro, plot.Left + 1, y, plot.Right - 1, y)
                    g.DrawString(yv.ToString("0.#"), font, Brushes.Black, 2, y - font.Height / 2)
                Next
            End Using

            Dim n As Integer = nValuesCount
            If n > 0 Then
                Dim stepX As Single = CSng(plot.Width / n)
                Dim xOf = Function(p As Integer) CSng(plot.Left + stepX * (p + 0.5))
                Dim yOf = Function(v As Double) CSng(plot.Bottom - plot.Height * (v - lo) / (hi - lo))

                ' Point labels are thinned so they do not overlap.
                Dim every As Integer = Math.Max(1, CInt(Math.Ceiling(n * 90 / Math.Max(1, plot.Width))))
                For p As Integer = 0 To n - 1 Step every
                    g.DrawString(Legend(p), font, Brushes.Black, xOf(p) - 30, plot.Bottom + 2)
                Next

                For s As Integer = 0 To values.Count - 1
                    Dim c As Color = SeriesColors(s Mod SeriesColors.Length)
                    Using pen As New Pen(c, 2), brush As New SolidBrush(c)
                        For p As Integer = 0 To n - 1
                            Dim v As Double = values(s)(p)
                            If Double.IsNaN(v) Then Continue For
                            If p + 1 < n AndAlso Not Double.IsNaN(values(s)(p + 1)) Then
                                g.DrawLine(pen, xOf(p), yOf(v), xOf(p + 1), yOf(values(s)(p + 1)))
                            End If
                            g.FillEllipse(brush, xOf(p) - 3, yOf(v) - 3, 6, 6)
                            If PointLabels AndAlso p Mod every = 0 Then
                                g.DrawString(v.ToString("0.#"), font, brush, xOf(p) + 2, yOf(v) - font.Height)
                            End If
                        Next
                    End Using
                Next
            End If

            If legendHeight > 0 Then
                Dim x As Single = plot.Left
                Dim y As Single = Height - legendHeight + 4
                For s As Integer = 0 To serLegs.Count - 1
                    Using brush As New SolidBrush(SeriesColors(s Mod SeriesColors.Length))
                        g.FillRectangle(brush, x, y + 3, 14, font.Height - 6)
                    End Using
                    g.DrawString(serLegs(s), font, Brushes.Black, x + 18, y)
                    x += 18 + g.MeasureString(serLegs(s), font).Width + 16
                Next
            End If
        End Sub

    End Class

End Namespace
