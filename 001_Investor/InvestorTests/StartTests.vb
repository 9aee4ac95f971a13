''' <summary>The start: trial dialog, logon, main window with its navigator; the purchase stays unpaid.</summary>
Public Class StartTests

    <Fact>
    Public Sub FirstRunShowsThirtyDaysThenLogonLeadsIntoTheMainWindow()
        NewDatabase()
        Dim days As String = ""
        Answer(Of frmTrial)(Sub(f)
                                days = f.lblDays.Text
                                f.cmdTry.PerformClick()
                            End Sub)
        Answer(Of frmLogon)(Sub(f)
                                f.txtPassword.Text = "wrong"
                                f.cmdLogon.PerformClick()
                                ' The box turns what is typed into lower case.
                                f.txtPassword.Text = "default_password"
                                f.cmdLogon.PerformClick()
                            End Sub)
        AnswerMessage()
        Dim mainForm As New frmMain()
        mainForm.Show()
        Pump()
        Assert.Equal("30", days)
        Assert.Equal({"Invalid UserName or Password."}, Messages)
        Assert.True(Main.DEMO)
        Assert.Contains(mainForm.MdiChildren, Function(f) TypeOf f Is frmNavigate)
        mainForm.Close()
    End Sub

    <Fact>
    Public Sub CancelOnTheTrialDialogEndsBeforeTheDatabase()
        NewDatabase()
        Main.TrialCancel = False
        Answer(Of frmTrial)(Sub(f) f.cmdCancel.PerformClick())
        Main.CN = Nothing
        Main.Initialize_Program()
        Assert.True(Main.TrialCancel)
        Assert.Null(Main.CN)
        Main.TrialCancel = False
    End Sub

    <Fact>
    Public Sub BuyIsAnsweredUnpaidAndTheTrialStays()
        Dim mainForm As frmMain = StartProgram()
        mainForm.mnuBuy.PerformClick()
        Answer(Of frmTrial)(Sub(f)
                                f.cmdBuy.PerformClick()
                                f.cmdTry.PerformClick()
                            End Sub)
        Dim trial As New frmTrial()
        trial.lblDays.Text = "30"
        trial.ShowDialog()
        Assert.True(Main.DEMO)
        Assert.Equal("nonreg", GetSetting("MBCSREI", "Options", "SerialNumber", "nonreg"))
        Assert.Empty(Messages)
        mainForm.Close()
    End Sub
End Class
