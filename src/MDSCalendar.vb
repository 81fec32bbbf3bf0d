Option Explicit On
Option Strict On
Public Class MDSCalendar

#Region "  windows.APIs  PlaySound "
    Private Declare Function PlaySound Lib "winmm.dll" (ByVal pszSound As String, ByVal hModule As Integer, ByVal dwFlags As Integer) As Integer
    Private Declare Function PlaySound Lib "winmm.dll" (ByVal pszSound() As Byte, ByVal hModule As Integer, ByVal dwFlags As Integer) As Integer
    Private Const SND_SYNC As Integer = &H0    '/* play synchronously (default) */
    Private Const SND_ASYNC As Integer = &H1    '/* play asynchronously */
    Private Const SND_MEMORY As Integer = &H4    '/* lpszSoundName points to a memory file */
    Private Const SND_LOOP As Integer = &H8    '/* loop the sound until next sndPlaySound */
    Private Const SND_NOSTOP As Integer = &H10    '/* don't stop any currently playing sound */
    Private Const SND_NOWAIT As Integer = &H2000 '/* don't wait if the driver is busy */
#End Region
    Public Event MonthHasChanged()
    Public Event DateClicked(ByVal gdt_Date As Date)

    Friend WithEvents cb As CalButton
    Private dtSelectedDate As Date = Today       ' ('Today' is Vb.DATE.TODAY-property)
    Private iMonth As eMonth = CType(0, eMonth)
    Private iYear As Integer = 0

    Private col_DatesWithData As New ArrayList    ' Holds all the dates with data

    Private col_Buttons As New ArrayList   ' Holds all the buttons

    ' The buttons' two fonts, made once and shared by every redraw.
    Private fontRegular As New System.Drawing.Font("Arial", 14, FontStyle.Regular, GraphicsUnit.Pixel, CType(0, Byte))
    Private fontBold As New System.Drawing.Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Pixel, CType(0, Byte))

#Region "Shared wav"
    ''' <summary>
    ''' Setting this shows the month that holds the date and raises DateClicked as if the day had
    ''' been clicked.
    ''' </summary>
    Public Property SelectedDate() As Date 'SelectedDateプロパティの作成
        Get
            Return dtSelectedDate
        End Get
        Set(ByVal Value As Date)
            dtSelectedDate = Value
            ShowMonth(CType(dtSelectedDate.Month, eMonth), dtSelectedDate.Year)
            RaiseEvent DateClicked(dtSelectedDate)
        End Set
    End Property
    ''' <summary>
    ''' This returns the live list. Changes made through it show only after the month is next
    ''' redrawn.
    ''' </summary>
    Public ReadOnly Property DatesWithData() As ArrayList
        Get
            Return col_DatesWithData
        End Get
    End Property
    Private wavstring As String
    Public Property setwav() As String 'setwavプロパティの作成
        Get
            Return wavstring
        End Get
        Set(ByVal Value As String)
            Dim spath As String
            Dim br As System.IO.BinaryReader
            Dim fs As System.IO.FileStream
            ' A null or empty name is ignored, and the previous wav name and buffer stay.
            If Not (Value Is Nothing Or Value = "") Then
                wavstring = Value
                '設定値.wavに格納
                spath = System.IO.Path.GetDirectoryName( _
                        System.Reflection.Assembly.GetExecutingAssembly().Location)

                Try
                    ' The file name is taken relative to the folder of the running assembly.
                    fs = New System.IO.FileStream(spath & "\" & wavstring, _
                                              System.IO.FileMode.Open, System.IO.FileAccess.Read)
                    br = New System.IO.BinaryReader(fs)
                    buffer = br.ReadBytes(CType(fs.Length, Integer))
                    br.Close()
                    fs.Close()
                Catch ex As Exception
                    If Not br Is Nothing Then br.Close()
                    If Not fs Is Nothing Then fs.Close()
                End Try
            End If
        End Set
    End Property
    Private buffer As Byte()

#End Region
#Region " コンストラクタ "

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' The buttons must exist before ShowMonth, which fills them from col_Buttons.
        AddButtons()
        ShowMonth(CType(DateTime.Today.Month, eMonth), DateTime.Today.Year)


    End Sub
#End Region

#Region " 定数 "
    Private Enum eMonth
        January = 1
        February
        March
        April
        May
        June
        July
        August
        September
        October
        November
        December
    End Enum

#End Region

#Region " Event procedures "
    Private Sub cb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb.Click
        Dim cb As CalButton = DirectCast(sender, CalButton)

        dtSelectedDate = cb.ButtonDate

        ' Redrawing moves the yellow highlight to the clicked day. Only in-month buttons are
        ' enabled, so the date always belongs to this month.
        Me.ShowMonth(iMonth, iYear)

        RaiseEvent DateClicked(dtSelectedDate)
    End Sub

    Private Sub lblMonth_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMonth.MouseDown
        If e.Button = MouseButtons.Left Then
            ContextMenu1.Show(lblMonth, (New System.Drawing.Point(8, 8)))
        End If
    End Sub

    Private Sub mnuJanuary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuJanuary.Click
        ' Moves the selection to a date that is never shown, so no day is highlighted, except when
        ' January 1900 is on screen.
        dtSelectedDate = CType("1/1/1900", DateTime)

        Me.ShowMonth(eMonth.January, System.Convert.ToInt32(nudYear.Value))
        clicksound(sender, e)
    End Sub

    Private Sub mnuFebruary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFebruary.Click
        dtSelectedDate = CType("1/1/1900", DateTime)

        ShowMonth(eMonth.February, System.Convert.ToInt32(nudYear.Value))
        clicksound(sender, e)
    End Sub

    Private Sub mnuMarch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMarch.Click
        dtSelectedDate = CType("1/1/1900", DateTime)

        Me.ShowMonth(eMonth.March, System.Convert.ToInt32(nudYear.Value))
        clicksound(sender, e)
    End Sub

    Private Sub mnuApril_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuApril.Click
        dtSelectedDate = CType("1/1/1900", DateTime)

        Me.ShowMonth(eMonth.April, System.Convert.ToInt32(nudYear.Value))
        clicksound(sender, e)
    End Sub

    Private Sub mnuMay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMay.Click
        dtSelectedDate = CType("1/1/1900", DateTime)

        Me.ShowMonth(eMonth.May, System.Convert.ToInt32(nudYear.Value))
        clicksound(sender, e)
    End Sub

    Private Sub mnuJune_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuJune.Click
        dtSelectedDate = CType("1/1/1900", DateTime)

        Me.ShowMonth(eMonth.June, System.Convert.ToInt32(nudYear.Value))
        clicksound(sender, e)
    End Sub

    Private Sub mnuJuly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuJuly.Click
        dtSelectedDate = CType("1/1/1900", DateTime)

        Me.ShowMonth(eMonth.July, System.Convert.ToInt32(nudYear.Value))
        clicksound(sender, e)
    End Sub

    Private Sub mnuAugust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAugust.Click
        dtSelectedDate = CType("1/1/1900", DateTime)

        Me.ShowMonth(eMonth.August, System.Convert.ToInt32(nudYear.Value))
        clicksound(sender, e)
    End Sub

    Private Sub mnuSeptember_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSeptember.Click
        dtSelectedDate = CType("1/1/1900", DateTime)

        Me.ShowMonth(eMonth.September, System.Convert.ToInt32(nudYear.Value))
        clicksound(sender, e)
    End Sub

    Private Sub mnuOctober_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOctober.Click
        dtSelectedDate = CType("1/1/1900", DateTime)

        Me.ShowMonth(eMonth.October, System.Convert.ToInt32(nudYear.Value))
        clicksound(sender, e)
    End Sub

    Private Sub mnuNovember_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNovember.Click
        dtSelectedDate = CType("1/1/1900", DateTime)

        Me.ShowMonth(eMonth.November, System.Convert.ToInt32(nudYear.Value))
        clicksound(sender, e)
    End Sub

    Private Sub mnuDecember_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDecember.Click
        dtSelectedDate = CType("1/1/1900", DateTime)

        Me.ShowMonth(eMonth.December, System.Convert.ToInt32(nudYear.Value))
        clicksound(sender, e)
    End Sub

    ''' <summary>
    ''' Selecting all the text lets typing replace the whole year.
    ''' </summary>
    Private Sub nudYear_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudYear.GotFocus
        nudYear.Select(0, nudYear.Text.Length)
    End Sub

    Private Sub nudYear_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudYear.ValueChanged
        ' iMonth is 0 until the first ShowMonth. This skips the ValueChanged that
        ' InitializeComponent raises while setting the year, and the one ShowMonth raises itself.
        If iMonth > 0 AndAlso nudYear.Value <> iYear Then
            dtSelectedDate = CType("1/1/1900", DateTime)
            ShowMonth(iMonth, System.Convert.ToInt32(nudYear.Value))
        End If
    End Sub

    ''' <summary>
    ''' btnNext is disabled in December, so iMonth + 1 never passes 12 and the year does not roll
    ''' over.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        dtSelectedDate = CType("1/1/1900", DateTime)

        ShowMonth(CType(iMonth + 1, eMonth), System.Convert.ToInt32(nudYear.Value))
        clicksound(sender, e)
    End Sub

    ''' <summary>
    ''' btnPrevious is disabled in January, so iMonth - 1 never drops below 1.
    ''' </summary>
    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        dtSelectedDate = CType("1/1/1900", DateTime)

        ShowMonth(CType(iMonth - 1, eMonth), System.Convert.ToInt32(nudYear.Value))
        clicksound(sender, e)
    End Sub

#End Region

#Region " mds added "

#Region "dates "
    Public Sub AddDate(ByVal gdt_Date As Date)
        ' Duplicates are ignored. The current month is redrawn so the mark appears at once.
        If Not col_DatesWithData.Contains(gdt_Date) Then
            col_DatesWithData.Add(gdt_Date)
            ShowMonth(iMonth, iYear)
        End If
    End Sub

    Public Sub RemoveDate(ByVal gdt_Date As Date)
        If col_DatesWithData.Contains(gdt_Date) Then
            col_DatesWithData.Remove(gdt_Date)
            ShowMonth(iMonth, iYear)
        End If
    End Sub
#End Region

    Private Sub ShowMonth(ByVal gi_Month As eMonth, ByVal gi_Year As Integer)
        Dim iPreviousMonths As Integer = 0
        Dim dt As Date, dt_FirstOfMonth As Date
        Dim iDayCount As Integer = 0

        pnButtons.Focus()       'picks up Panel's KeyDown-event

        iMonth = gi_Month
        iYear = gi_Year

        ' Select day label
        DeselectButtons()

        dt_FirstOfMonth = New Date(iYear, CInt(iMonth), 1)

        ' Set refresh buttons' state
        If iMonth = eMonth.January Then
            btnPrevious.Enabled = False
        Else
            btnPrevious.Enabled = True
        End If

        If iMonth = eMonth.December Then
            btnNext.Enabled = False
        Else
            btnNext.Enabled = True
        End If

        lblMonth.Text = CInt(iMonth) & "　月"
        ' When the year differs, this raises nudYear_ValueChanged, which leaves it alone because
        ' iYear already holds the new year.
        nudYear.Value = gi_Year


        ' The grid starts on Sunday. If the 1st is a Wednesday (DayOfWeek 3), the count starts at
        ' -3, so the first three buttons show the last days of the previous month.
        If dt_FirstOfMonth.DayOfWeek > 0 Then
            iDayCount = CInt(dt_FirstOfMonth.DayOfWeek) * -1
        End If


        For Each btn As CalButton In Me.col_Buttons
            dt = dt_FirstOfMonth.AddDays(CDbl(iDayCount))

            btn.ButtonDate = dt
            btn.HasData = False

            ' Buttons before day 1 or after the last day still show their dates but are disabled.
            ' 42 buttons always cover the worst case of 6 leading days plus 31.
            If (iDayCount < 0) Or (iDayCount > (DateTime.DaysInMonth(dt_FirstOfMonth.Year, dt_FirstOfMonth.Month) - 1)) Then

                btn.Enabled = False
                btn.Font = fontRegular
            Else

                btn.Enabled = True
                btn.Font = fontBold

                ' Contains compares whole Date values, so a date with a time of day never matches
                ' these midnight dates.
                If col_DatesWithData.Contains(dt) Then btn.HasData = True
                If dtSelectedDate = dt Then btn.Selected = True


            End If

            iDayCount += 1
        Next

        RaiseEvent MonthHasChanged()

    End Sub

    Private Sub DeselectButtons()

        For Each btn As CalButton In col_Buttons
            btn.Selected = False
        Next

    End Sub

    Private Sub AddButtons()

        Dim iCount As Integer
        Dim x As Integer = 0
        Dim y As Integer = 0
        Dim cb As CalButton

        For y = 0 To 5
            For x = 0 To 6
                ' 7 columns by 6 rows of 64x48 buttons, shifted down 24 pixels below the weekday
                ' labels: 7*64 = 448 wide, 24 + 6*48 = 312 high.
                cb = New CalButton(New System.Drawing.Point(x * 64, y * 48 + 24), New System.Drawing.Size(64, 48))
                cb.Name = "CB" & CStr(iCount)
                AddHandler cb.Click, AddressOf cb_Click
                ' cb_Click is added first, so it runs before the sound.
                AddHandler cb.Click, AddressOf clicksound
                col_Buttons.Add(cb)
                pnButtons.Controls.Add(cb)
                iCount += 1
            Next x
        Next y

    End Sub

    Private Sub clicksound(ByVal sender As Object, ByVal e As System.EventArgs)
        ' SND_MEMORY plays the bytes held in buffer, not a file name. SND_ASYNC returns without
        ' waiting for the sound to finish.
        PlaySound(buffer, 0, SND_MEMORY Or SND_ASYNC)
    End Sub
#End Region

    Public Class CalButton
        Inherits Button

        Private bSelected As Boolean = False
        Private bHasData As Boolean = False
        Private dt As Date

        ''' <summary>
        ''' dt still holds its default here, so the text is "1" until ButtonDate is set.
        ''' </summary>
        Public Sub New(ByVal Location As Point, ByVal size As Size)
            MyBase.New()

            Me.Location = Location
            Me.Size = size
            Me.Text = CType(dt.Day, String)
        End Sub

        ''' <summary>
        ''' Colour priority is selected (yellow), then has data (red), then light gray. Both setters
        ''' apply it, so their order does not matter.
        ''' </summary>
        Public Property Selected() As Boolean
            Get
                Return bSelected
            End Get
            Set(ByVal Value As Boolean)
                bSelected = Value

                If bSelected Then
                    Me.BackColor = Color.Yellow
                Else
                    If bHasData Then
                        Me.BackColor = Color.Red
                    Else
                        Me.BackColor = Color.LightGray
                    End If
                End If
            End Set
        End Property

        Public Property HasData() As Boolean
            Get
                Return bHasData
            End Get
            Set(ByVal Value As Boolean)

                bHasData = Value

                If bSelected Then
                    Me.BackColor = Color.Yellow
                Else
                    If bHasData Then
                        Me.BackColor = Color.Red
                    Else
                        Me.BackColor = Color.LightGray
                    End If
                End If
            End Set
        End Property

        Public Property ButtonDate() As Date
            Get
                Return dt
            End Get
            Set(ByVal Value As Date)

                dt = Value

                Me.Text = CType(dt.Day, String)
            End Set
        End Property
    End Class

End Class
