' Lets the user pick a zoom percentage from eight preset radio buttons or a ninth custom option
' backed by a numeric box, and keeps the choice in the public zoom field for the caller to read
' after the form closes. A caller can preselect the matching button through SetZoomButton before
' showing the form. Each preset's CheckedChanged handler writes its fixed value. A shared Click
' handler recolours the buttons listed in r_array so that only the clicked one is highlighted.
' Option Strict Off lets the handlers read Checked from a late-bound sender and assign the Decimal
' box value to an Integer.
Option Strict Off
Option Explicit On 
Imports System.Windows.Forms
Imports System.Drawing
Public Class zoomwindow

	Public Sub New()
		MyBase.New()

        ' Defaults to 100, the same value RadioButton1 writes, so the form reports 100 when no
        ' handler has changed it.
        zoom = 100
        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' The highlight is driven by Click rather than CheckedChanged, so only user clicks
        ' recolour the buttons; checking a button from code, as SetZoomButton does, leaves the
        ' colours as they were.
        AddHandler RadioButton1.Click, AddressOf RadioButton_CheckedChanged
        AddHandler RadioButton2.Click, AddressOf RadioButton_CheckedChanged
        AddHandler RadioButton3.Click, AddressOf RadioButton_CheckedChanged
        AddHandler RadioButton4.Click, AddressOf RadioButton_CheckedChanged
        AddHandler RadioButton5.Click, AddressOf RadioButton_CheckedChanged
        AddHandler RadioButton6.Click, AddressOf RadioButton_CheckedChanged
        AddHandler RadioButton7.Click, AddressOf RadioButton_CheckedChanged
        AddHandler RadioButton8.Click, AddressOf RadioButton_CheckedChanged
        AddHandler RadioButton9.Click, AddressOf RadioButton_CheckedChanged

        ' The highlight handler resets every button in this array, so any new option button must
        ' be added here and wired to Click above, or its highlight would never be cleared.
        r_array = New Object(8) {RadioButton1, RadioButton2, RadioButton3, RadioButton4, RadioButton5, _
                        RadioButton6, RadioButton7, RadioButton8, RadioButton9}

		'InitializeComponent() ステートメントの後で初期化を追加します。
	End Sub

    Public zoom As Integer
    Public r_array() As Object

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub RadioButton9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
        If RadioButton9.Checked = True Then
            NumericUpDown1.Visible = True
        Else
            NumericUpDown1.Visible = False
        End If

    End Sub

    Private Sub Button9_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button8_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button11.Click
        If RadioButton9.Checked = True Then
            ' Re-reads the box on confirm, because ValueChanged does not fire when the box already
            ' held the value SetZoomButton assigns, which would leave zoom at its earlier value.
            zoom = NumericUpDown1.Value
        End If
        Me.Close()
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' CheckedChanged also fires on the button being unchecked, so the Checked test stops that
        ' button from overwriting the value just set by the newly checked one.
        If sender.Checked = True Then zoom = 100
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        If sender.Checked = True Then zoom = 400
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If sender.Checked = True Then zoom = 300
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If sender.Checked = True Then zoom = 200
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If sender.Checked = True Then zoom = 150
    End Sub

    Private Sub RadioButton6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        If sender.Checked = True Then zoom = 75
    End Sub

    Private Sub RadioButton7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        If sender.Checked = True Then zoom = 50
    End Sub

    Private Sub RadioButton8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        If sender.Checked = True Then zoom = 25
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' This also runs when SetZoomButton loads the box, which it does after checking
        ' RadioButton9, so zoom follows a custom value without a click.
        zoom = NumericUpDown1.Value

    End Sub

    Private Sub RadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        ' All buttons go back to the normal control colour first, so the previously highlighted
        ' button loses its yellow before the sender gets it.
        For Each s As Object In r_array
            s.BackColor = Color.FromKnownColor(KnownColor.Control)
        Next
        If sender.Checked = True Then
            sender.BackColor = Color.FromArgb(255, 255, 128)
        Else
            sender.BackColor = Color.FromKnownColor(KnownColor.Control)
        End If

    End Sub

    Private Sub zoomwindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' F3 closes without going through Button11, so a custom value is not re-read and zoom keeps
    ''' whatever the handlers last wrote.
    ''' </summary>
    Private Sub zoomwindow_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                Me.Close()
        End Select

    End Sub
    ''' <summary>
    ''' Maps an incoming percentage to its preset button, and any other value selects the custom
    ''' option and loads the box. For example, 150 checks RadioButton2, whose handler sets zoom to
    ''' 150, while 120 checks RadioButton9 and puts 120 in the box. A value outside the box's
    ''' Minimum to Maximum range makes the assignment throw ArgumentOutOfRangeException.
    ''' </summary>
    Sub SetZoomButton(ByVal i As Long)

        Select Case i
            Case 400
                RadioButton5.Checked = True
            Case 300
                RadioButton4.Checked = True
            Case 200
                RadioButton3.Checked = True
            Case 150
                RadioButton2.Checked = True
            Case 100
                RadioButton1.Checked = True
            Case 75
                RadioButton6.Checked = True
            Case 50
                RadioButton7.Checked = True
            Case 25
                RadioButton8.Checked = True
            Case Else
                RadioButton9.Checked = True
                NumericUpDown1.Value = i
        End Select


    End Sub
End Class
