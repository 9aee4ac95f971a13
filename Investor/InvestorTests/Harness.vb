Imports System.IO
Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helpers: a fresh database made from the schema, direct SQL on it, and an answerer for
''' the modal dialogs and message boxes that the program shows.
''' </summary>
Public Module Harness
    ''' <summary>The text of every message box answered, and of every dialog closed unasked.</summary>
    Public Messages As New List(Of String)
    Private ReadOnly answers As New List(Of Tuple(Of Func(Of Form, Boolean), Action(Of Form)))
    Private ReadOnly handled As New List(Of Form)
    <ThreadStatic()> Private ticker As Timer

    ''' <summary>Makes a fresh Investor.mdb from Investor.sql in a folder of its own and points the program at it.</summary>
    Public Sub NewDatabase()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "InvestorTests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Main.aPath = folder
        Sql(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Investor.sql")))
        ' A first run: the trial starts counting anew.
        Try
            DeleteSetting("DORLELIA", "Investor", "TrialDate2")
        Catch
        End Try
        Messages.Clear()
        answers.Clear()
    End Sub

    ''' <summary>Runs a statement on the database file, with ? values in order; returns the first value a query gives.</summary>
    Public Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Using c As New SqliteConnection("Data Source=" & Path.Combine(Main.aPath, "Investor.mdb") & ";Version=3")
            c.Open()
            Using cmd As SqliteCommand = c.CreateCommand()
                cmd.CommandText = text
                For Each v As Object In values
                    cmd.Parameters.Add(New SqliteParameter() With {.Value = v})
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Starts the program on a fresh database as a user would: TRY on the trial dialog, the seeded
    ''' password at the logon, then the main window with its navigator. The statements fill the
    ''' database first.
    ''' </summary>
    Public Function StartProgram(ByVal ParamArray statements() As String) As frmMain
        NewDatabase()
        For Each text As String In statements
            Sql(text)
        Next
        Answer(Of frmTrial)(Sub(f) f.cmdTry.PerformClick())
        Answer(Of frmLogon)(Sub(f)
                                f.txtPassword.Text = "default_password"
                                f.cmdLogon.PerformClick()
                            End Sub)
        Dim mainForm As New frmMain()
        mainForm.Show()
        Pump()
        Return mainForm
    End Function

    ''' <summary>Answers the next modal dialog of type T with the given action.</summary>
    Public Sub Answer(Of T As Form)(ByVal act As Action(Of T))
        Expect(Function(f) TypeOf f Is T, Sub(f) act(DirectCast(f, T)))
    End Sub

    ''' <summary>Answers the next print dialog with the given button.</summary>
    Public Sub AnswerPrintDialog(Optional ByVal result As DialogResult = DialogResult.OK)
        Expect(Function(f) f.GetType.Name = "DialogForm", Sub(f) f.DialogResult = result)
    End Sub

    ''' <summary>Answers the next message box with the given button, keeping its text in Messages.</summary>
    Public Sub AnswerMessage(Optional ByVal result As DialogResult = DialogResult.OK)
        Expect(Function(f) f.GetType.Name = "MessageBoxForm",
               Sub(f)
                   Messages.Add(MessageText(f))
                   f.DialogResult = result
               End Sub)
    End Sub

    ''' <summary>Queues an answer for the next modal dialog and makes sure the ticker looks for it.</summary>
    Private Sub Expect(ByVal matches As Func(Of Form, Boolean), ByVal act As Action(Of Form))
        answers.Add(Tuple.Create(matches, act))
        If ticker Is Nothing Then
            ticker = New Timer With {.Interval = 50}
            AddHandler ticker.Tick, AddressOf Tick
        End If
        ticker.Start()
    End Sub

    Private Function MessageText(ByVal f As Form) As String
        Dim fi As Reflection.FieldInfo = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(fi Is Nothing, f.Text, CStr(fi.GetValue(f)))
    End Function

    ''' <summary>
    ''' Gives the top modal dialog its answer; a dialog that no answer expects is closed and noted, so
    ''' that no test waits for a person.
    ''' </summary>
    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        Dim top As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not handled.Contains(f))
        If top Is Nothing Then Exit Sub
        handled.Add(top)
        If answers.Count > 0 AndAlso answers(0).Item1(top) Then
            ' Run after the tick, which does not tick again while it runs: the answer may open a
            ' dialog of its own, which a later tick answers.
            Dim act As Action(Of Form) = answers(0).Item2
            answers.RemoveAt(0)
            top.BeginInvoke(act, top)
        Else
            Messages.Add("unexpected " & top.GetType.Name & ": " & MessageText(top))
            top.DialogResult = DialogResult.Cancel
        End If
    End Sub

    ''' <summary>Types into the form's boxes as a user would: each text box validates as the focus leaves it.</summary>
    Public Sub Type(ByVal frm As ContainerControl, ByVal ParamArray pairs() As Object)
        For i As Integer = 0 To pairs.Length - 1 Step 2
            CType(pairs(i), Control).Text = CStr(pairs(i + 1))
        Next
        frm.ValidateChildren()
    End Sub

    ''' <summary>Picks an item of a drop-down list as a user would, so that its SelectionChangeCommitted is raised.</summary>
    Public Sub Choose(ByVal cbo As ComboBox, ByVal text As String)
        cbo.SelectedIndex = cbo.FindStringExact(text)
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(cbo, {EventArgs.Empty})
    End Sub

    ''' <summary>The newest open form of type T.</summary>
    Public Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().LastOrDefault()
    End Function

    ''' <summary>Lets the forms handle what is waiting for them.</summary>
    Public Sub Pump()
        For i As Integer = 1 To 5
            Application.DoEvents()
        Next
    End Sub
End Module
