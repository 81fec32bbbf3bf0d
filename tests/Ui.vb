Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Helpers for driving the program's forms under Mono and Xvfb.</summary>
Public Module Ui
    ''' <summary>The program's folder, where diary.mdb is.</summary>
    Public ReadOnly Dir As String = IO.Path.GetDirectoryName(GetType(farm_diary.f_mdi).Assembly.Location)

    ''' <summary>Lets the forms handle their pending messages for a while.</summary>
    Public Sub Pump(Optional ByVal ms As Integer = 200)
        Dim until As Date = Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < until
    End Sub

    ''' <summary>Calls a private member of the program (event handlers, taiken).</summary>
    Public Function CallPrivate(ByVal target As Object, ByVal name As String, ParamArray args() As Object) As Object
        Dim t As Type = If(TypeOf target Is Type, DirectCast(target, Type), target.GetType)
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.Static
        Do
            Dim m As MethodInfo = t.GetMethod(name, flags Or BindingFlags.DeclaredOnly)
            If m IsNot Nothing Then Return m.Invoke(If(TypeOf target Is Type, Nothing, target), args)
            t = t.BaseType
        Loop While t IsNot Nothing
        Throw New MissingMethodException(name)
    End Function

    ''' <summary>Clicks a button of a form by its field name.</summary>
    Public Sub Click(ByVal form As Object, ByVal button As String)
        Dim f As FieldInfo = Nothing
        Dim t As Type = form.GetType
        Do While f Is Nothing AndAlso t IsNot Nothing
            f = t.GetField("_" & button, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
            If f Is Nothing Then f = t.GetField(button, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
            t = t.BaseType
        Loop
        DirectCast(f.GetValue(form), Button).PerformClick()
        Pump(50)
    End Sub

    ''' <summary>
    ''' Runs SQL on diary.mdb beside the program with @p0, @p1... bound to args (dates stored as
    ''' the database keeps them); a select gives its rows as "a b|c d".
    ''' </summary>
    Public Function Sql(ByVal text As String, ByVal ParamArray args() As Object) As String
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & IO.Path.Combine(Dir, "diary.mdb")), cmd As New Mono.Data.Sqlite.SqliteCommand(text, cn)
            cn.Open()
            For i As Integer = 0 To args.Length - 1
                Dim v As Object = args(i)
                If TypeOf v Is Date Then v = CDate(v).ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
                cmd.Parameters.AddWithValue("@p" & i, v)
            Next
            Dim rows As New List(Of String)
            Using r As Mono.Data.Sqlite.SqliteDataReader = cmd.ExecuteReader()
                While r.Read()
                    rows.Add(String.Join(" ", Enumerable.Range(0, r.FieldCount).Select(Function(i) CStr(r.GetValue(i)))))
                End While
            End Using
            Return String.Join("|", rows)
        End Using
    End Function

    ''' <summary>Makes diary.mdb beside the program new and empty from its schema.</summary>
    Public Sub FreshDb()
        Dim db As String = IO.Path.Combine(Dir, "diary.mdb")
        If IO.File.Exists(db) Then IO.File.Delete(db)
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & db)
            cn.Open()
            Using cmd As Mono.Data.Sqlite.SqliteCommand = cn.CreateCommand()
                cmd.CommandText = IO.File.ReadAllText(IO.Path.Combine(Dir, "diary.sql"))
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Sub ClearTrial()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\taiken", False)
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\synemex", False)
    End Sub

    ''' <summary>Runs the program's trial check; True when it lets the program start.</summary>
    Public Function Trial() As Boolean
        Return CBool(CallPrivate(GetType(farm_diary.f_mdi).Assembly.GetType("farm_diary.global"), "taiken"))
    End Function

    ''' <summary>Shows a new main window, which opens the month list.</summary>
    Public Function OpenMdi() As farm_diary.f_mdi
        Dim mdi As New farm_diary.f_mdi
        mdi.Show()
        Pump()
        Return mdi
    End Function

    ''' <summary>Starts the program as Sub Main does, behind a first-day trial check.</summary>
    Public Function Start() As farm_diary.f_mdi
        ClearTrial()
        Assert.True(Trial())
        Return OpenMdi()
    End Function

    Public Function TopOf(ByVal mdi As farm_diary.f_mdi) As farm_diary.wf_top
        Return mdi.MdiChildren.OfType(Of farm_diary.wf_top).Single()
    End Function

    Public Function OpenTop() As farm_diary.wf_top
        Return TopOf(OpenMdi())
    End Function

    ''' <summary>Opens the main window and clicks a button of its month list; returns the ondoglaph it opens.</summary>
    Public Function OpenGraph(ByVal button As String) As farm_diary.ondoglaph
        Dim top As farm_diary.wf_top = OpenTop()
        Click(top, button)
        Pump()
        Return top.MdiParent.MdiChildren.OfType(Of farm_diary.ondoglaph).Single()
    End Function

    Public Sub CloseAll()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
        Next
        Pump()
    End Sub

    ''' <summary>The DataGridView the grid stand-in shows, once it has caught up.</summary>
    Public Function Grid(ByVal fp As FarPoint.Win.Spread.FpSpread) As DataGridView
        Pump(100)
        Return DirectCast(fp.Controls(0), DataGridView)
    End Function

    ''' <summary>A private field of o or of its base types.</summary>
    Public Function Field(ByVal o As Object, ByVal name As String) As Object
        Dim t As Type = o.GetType
        Do
            Dim f As FieldInfo = t.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
            If f IsNot Nothing Then Return f.GetValue(o)
            t = t.BaseType
        Loop While t IsNot Nothing
        Return Nothing
    End Function

    ''' <summary>Runs act once on the first visible form that match picks (for the modal dialogs).</summary>
    Public Sub OnDialog(ByVal match As Func(Of Form, Boolean), ByVal act As Action(Of Form))
        Dim tm As New Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                Dim f As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso match(x))
                                If f Is Nothing Then Return
                                tm.Dispose()
                                act(f)
                            End Sub
        tm.Start()
    End Sub
End Module

''' <summary>
''' Answers the program's message boxes and file dialogs while a test runs: records each
''' message, clicks the queued answer (else the first button), and types the queued path into a
''' file dialog (else cancels it).
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Private WithEvents tm As New Timer With {.Interval = 50}
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Answers As New Queue(Of DialogResult)
    Public ReadOnly Files As New Queue(Of String)
    Private ReadOnly answered As New HashSet(Of Form)

    Public Sub New()
        tm.Start()
    End Sub

    Private Sub tm_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tm.Tick
        ' A dialog being answered is left alone until it has closed.
        answered.RemoveWhere(Function(x) Not x.Visible)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible OrElse Not answered.Add(f) Then Continue For
            Select Case f.GetType.Name
                Case "MessageBoxForm"
                    Messages.Add(CStr(Field(f, "msgbox_text")))
                    If Answers.Count > 0 Then
                        f.DialogResult = Answers.Dequeue()
                    Else
                        f.BeginInvoke(New MethodInvoker(AddressOf DirectCast(Field(f, "buttons"), Button())(0).PerformClick))
                    End If
                Case "DialogForm"
                    Dim dlg As Object = Field(f, "owner")
                    If TypeOf dlg Is FileDialog Then
                        If Files.Count > 0 Then
                            DirectCast(Field(dlg, "fileNameComboBox"), ComboBox).Text = Files.Dequeue()
                            ' Clicked after this tick, so that an overwrite question it raises is answered too.
                            f.BeginInvoke(New MethodInvoker(AddressOf DirectCast(Field(dlg, "openSaveButton"), Button).PerformClick))
                        Else
                            DirectCast(Field(dlg, "cancelButton"), Button).PerformClick()
                        End If
                    End If
            End Select
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tm.Stop()
        tm.Dispose()
    End Sub
End Class
