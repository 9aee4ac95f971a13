''' <summary>The start: trial dialog, logon, main window with its navigator; the purchase stays unpaid.</summary>
Public Class StartTests

    <Fact>
    Public Sub FirstRunShowsThirtyDaysThenLogonLeadsIntoTheMainWindow()
        NewDatabase()
        Dim days As String = ""
        ' days is filled inside the trial handler and checked only at the end, after the start has
        ' run and the dialog has been answered.
        Answer(Of frmTrial)(Sub(f)
                                days = f.lblDays.Text
                                f.cmdTry.PerformClick()
                            End Sub)
        Answer(Of frmLogon)(Sub(f)
                                ' The wrong password goes in first, so the one expected error
                                ' message is "Invalid UserName or Password." before the right
                                ' password gets through.
                                f.txtPassword.Text = "wrong"
                                f.cmdLogon.PerformClick()
                                ' The box turns what is typed into lower case.
                                f.txtPassword.Text = "default_password"
                                f.cmdLogon.PerformClick()
                            End Sub)
        AnswerMessage()
        ' Constructing frmMain is what runs the trial, database and logon steps answered above, so
        ' the handlers have to be in place first.
        Dim mainForm As New frmMain()
        mainForm.Show()
        Pump()
        Assert.Equal("30", days)
        Assert.Equal({"Invalid UserName or Password."}, Messages)
        ' DEMO stays True because the trial was taken rather than a purchase.
        Assert.True(Main.DEMO)
        Assert.Contains(mainForm.MdiChildren, Function(f) TypeOf f Is frmNavigate)
        mainForm.Close()
    End Sub

    <Fact>
    Public Sub LogonThatCannotReadThePasswordSaysWhy()
        NewDatabase()
        ' With the Control rows gone, the logon has no user name and password to read, so it
        ' reports why and the dialog is closed by hand.
        Sql("DELETE FROM Control")
        Answer(Of frmTrial)(Sub(f) f.cmdTry.PerformClick())
        Answer(Of frmLogon)(Sub(f)
                                f.txtPassword.Text = "default_password"
                                f.cmdLogon.PerformClick()
                                f.Close()
                            End Sub)
        AnswerMessage()
        Main.Initialize_Program()
        Assert.Single(Messages)
        Assert.StartsWith("Error reading the user name and password: ", Messages(0))
    End Sub

    <Fact>
    Public Sub OlderDatabaseGetsTheLaterUpgradesAtStart()
        Dim mainForm As frmMain = StartProgram("ALTER TABLE Investors DROP COLUMN Payee")
        Assert.Equal(1L, Sql("SELECT count(*) FROM pragma_table_info('Investors') WHERE name = 'Payee'"))
        mainForm.Close()
    End Sub

    <Fact>
    Public Sub CancelOnTheTrialDialogEndsBeforeTheDatabase()
        NewDatabase()
        ' TrialCancel is cleared before and after, so the assertion reflects only this run and
        ' later tests start from False.
        Main.TrialCancel = False
        Answer(Of frmTrial)(Sub(f) f.cmdCancel.PerformClick())
        ' CN is cleared so that Assert.Null shows cancelling ends the start before any connection
        ' is opened.
        Main.CN = Nothing
        Main.Initialize_Program()
        Assert.True(Main.TrialCancel)
        Assert.Null(Main.CN)
        Main.TrialCancel = False
    End Sub

    <Fact>
    Public Sub EndedTrialShowsItsDaysAndLeavesTryDisabled()
        NewDatabase()
        ' A trial date 40 days back leaves 30 - 40 = -10 days, which the dialog shows as it is.
        SaveSetting("DORLELIA", "Investor", "TrialDate2", Now.Date.AddDays(-40))
        Main.TrialCancel = False
        Dim days As String = ""
        Dim tryEnabled As Boolean = True
        Answer(Of frmTrial)(Sub(f)
                                days = f.lblDays.Text
                                ' The window manager activates the dialog a moment after it shows, and
                                ' its Activated disables TRY; five seconds is long enough to wait.
                                Dim shown As Date = Now
                                While f.cmdTry.Enabled AndAlso (Now - shown).TotalSeconds < 5
                                    Application.DoEvents()
                                End While
                                tryEnabled = f.cmdTry.Enabled
                                ' A disabled TRY leads nowhere: only CANCEL closes the dialog.
                                f.cmdTry.PerformClick()
                                f.cmdCancel.PerformClick()
                            End Sub)
        Main.Initialize_Program()
        Assert.Equal("-10", days)
        Assert.False(tryEnabled)
        Assert.True(Main.TrialCancel)
        Main.TrialCancel = False
    End Sub

    <Fact>
    Public Sub BuyIsAnsweredUnpaidAndTheTrialStays()
        Dim mainForm As frmMain = StartProgram()
        ' The menu opens the trial dialog, where BUY and then TRY are clicked without any payment
        ' being recorded.
        mainForm.mnuBuy.PerformClick()
        Answer(Of frmTrial)(Sub(f)
                                f.cmdBuy.PerformClick()
                                f.cmdTry.PerformClick()
                            End Sub)
        Dim trial As New frmTrial()
        trial.lblDays.Text = "30"
        trial.ShowDialog()
        Assert.True(Main.DEMO)
        ' GetSetting returns its default when nothing was saved, so this holds only if no other
        ' serial number was stored.
        Assert.Equal("nonreg", GetSetting("MBCSREI", "Options", "SerialNumber", "nonreg"))
        Assert.Empty(Messages)
        mainForm.Close()
    End Sub
End Class
