''' <summary>
''' A dialog that collects a date range and a text for a search and hands them back to a wf_top
''' form. On load, the range defaults to the current month. dcol records which of the two date
''' pickers last took focus, and dates clicked on the calendar are written into that picker.
''' SetCaller must run before the search button is clicked, because the button passes both dates and
''' the text to the caller's SetPar and then closes the dialog.
''' </summary>
Public Class wf_topsearch
    Inherits System.Windows.Forms.Form
    Dim dcol As DateTimePicker
    Private caller As wf_top

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub wf_topsearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        hiduke1.Value = DateValue(Year(Today) & "/" & Month(Today) & "/1")
        ' The end date is one day before the first of next month, so 1 March gives 31 March.
        hiduke2.Value = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, hiduke1.Value))
        dcol = hiduke1
        ' The handler is detached while SelectedDate is set, so a DateClicked raised by this
        ' assignment does not write back into dcol.
        RemoveHandler MdsCalendar1.DateClicked, AddressOf MdsCalendar1_DateClicked
        MdsCalendar1.SelectedDate = hiduke1.Value
        AddHandler MdsCalendar1.DateClicked, AddressOf MdsCalendar1_DateClicked

        hiduke1.Select()
    End Sub

    Private Sub hiduke1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles hiduke1.GotFocus
        ' If this picker is already tracked and the calendar shows its date, nothing needs
        ' resyncing.
        If dcol Is sender AndAlso MdsCalendar1.SelectedDate = sender.value Then Exit Sub
        dcol = sender

        RemoveHandler MdsCalendar1.DateClicked, AddressOf MdsCalendar1_DateClicked
        MdsCalendar1.SelectedDate = sender.value
        AddHandler MdsCalendar1.DateClicked, AddressOf MdsCalendar1_DateClicked

        hiduke1.Select()
    End Sub

    Private Sub hiduke2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles hiduke2.GotFocus
        If dcol Is sender AndAlso MdsCalendar1.SelectedDate = sender.value Then Exit Sub
        dcol = sender
        RemoveHandler MdsCalendar1.DateClicked, AddressOf MdsCalendar1_DateClicked
        MdsCalendar1.SelectedDate = sender.value
        AddHandler MdsCalendar1.DateClicked, AddressOf MdsCalendar1_DateClicked
        hiduke2.Select()
    End Sub
    Private Sub MdsCalendar1_DateClicked(ByVal gdt_Date As Date) Handles MdsCalendar1.DateClicked
        Try
            ' If the assignment throws, the exception is swallowed and the picker keeps its old
            ' value.
            dcol.Value = gdt_Date
        Catch ex As Exception
        End Try
    End Sub

    Private Sub b_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_cancel.Click
        Me.Close()
    End Sub
    Public Sub SetCaller(ByVal caller As wf_top)
        Me.caller = caller
    End Sub
    Private Sub b_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_search.Click
        caller.SetPar(hiduke1.Value, hiduke2.Value, moji.Text)
        Me.Close()
    End Sub
End Class
