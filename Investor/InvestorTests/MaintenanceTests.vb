''' <summary>Check File Maintenance: a check added, deleted and replaced, and the Check Register that lists them.</summary>
Public Class MaintenanceTests

    ''' <summary>
    ''' With LastCheckNumber at 1000, the next check added through maintenance is expected to be
    ''' 1001.
    ''' </summary>
    Private Shared ReadOnly Data() As String = {
        "INSERT INTO Partnerships (ID, Name) VALUES ('OAK', 'Oak Street')",
        "INSERT INTO Investors (PartnershipID, TIN, Sequence, FirstName, LastName, DisplayName, Payee, PartnerPercent, RegularDist, Withholding, Status, DistYTD, WithYTD) VALUES " &
        "('OAK', '111', 1, 'Ann', 'Able', 'Able, Ann <111>-1 [OAK]', 'Ann Able', 10, 100, 0, 1, 0, 0)",
        "UPDATE Control SET LastCheckNumber = 1000"}

    ''' <summary>Adds a check of 500.00 with 50.00 withheld for Ann Able through the maintenance forms.</summary>
    Private Shared Function AddCheck(ByVal mainForm As frmMain) As frmListChecks
        mainForm.checkMaintenance.PerformClick()
        Dim list As frmListChecks = Opened(Of frmListChecks)()
        list.cmdAdd.PerformClick()
        Dim chk As frmCheckMaintenance = Opened(Of frmCheckMaintenance)()
        ' The only partnership is selected from the start, with its investors.
        Choose(chk.lstInvestors, "Able, Ann <111>-1 [OAK]")
        ' All three boxes are filled first and then validated together.
        Type(chk, chk.editAmount, "500", chk.editWith, "50", chk.editPeriod, "JANUARY")
        chk.cmdSave.PerformClick()
        ' The list form stays open and is returned, so callers can act on the check just added.
        Return list
    End Function

    <Fact>
    Public Sub AddedCheckTakesTheNextNumberAndADeleteTakesItOutOfTheYearToDate()
        Dim mainForm As frmMain = StartProgram(Data)
        Dim list As frmListChecks = AddCheck(mainForm)
        ' A check added here goes straight into Checks, not PreChecks, and its 500 is counted in
        ' DistYTD at once.
        Assert.Equal("1001:Ann Able:500:50", Sql("SELECT CheckNumber || ':' || Name || ':' || Amount || ':' || Withholding FROM Checks"))
        Assert.Equal(1001, Sql("SELECT LastCheckNumber FROM Control"))
        Assert.Equal(500D, Sql("SELECT DistYTD FROM Investors"))
        Assert.Equal(1, list.lstChecks.Items.Count)

        list.lstChecks.SelectedIndex = 0
        ' Yes answers the delete confirmation.
        AnswerMessage(DialogResult.Yes)
        list.cmdDelete.PerformClick()
        Assert.Equal(0L, Sql("SELECT count(*) FROM Checks"))
        ' Deleting takes the 500 and the 50 back out, leaving both year-to-date totals at 0.
        Assert.Equal(0D, Sql("SELECT DistYTD FROM Investors"))
        Assert.Equal(0D, Sql("SELECT WithYTD FROM Investors"))
        mainForm.Close()
    End Sub

    <Fact>
    Public Sub CheckWhoseSaveFailsPartWayIsNotWrittenAndCanBeSavedAgain()
        Dim mainForm As frmMain = StartProgram(Data)
        ' The check number is refused after the check and its year-to-date are written.
        Sql("CREATE TRIGGER NoNumber BEFORE UPDATE ON Control BEGIN SELECT RAISE(ABORT, 'refused'); END")
        ' Exactly one message box is expected: the report of the failed save.
        AnswerMessage()
        AddCheck(mainForm)
        Assert.Single(Messages)
        ' Neither the check nor its year-to-date survives the failure.
        Assert.Equal(0L, Sql("SELECT count(*) FROM Checks"))
        Assert.Equal(0D, Sql("SELECT DistYTD FROM Investors"))

        Sql("DROP TRIGGER NoNumber")
        ' The maintenance form stays open after the failure, so saving again retries with the same
        ' entries.
        Opened(Of frmCheckMaintenance)().cmdSave.PerformClick()
        ' The retry still gets 1001: the failed save used up no number.
        Assert.Equal("1001:500", Sql("SELECT CheckNumber || ':' || Amount FROM Checks"))
        Assert.Equal(1001, Sql("SELECT LastCheckNumber FROM Control"))
        Assert.Equal(500D, Sql("SELECT DistYTD FROM Investors"))
        mainForm.Close()
    End Sub

    <Fact>
    Public Sub ReplacedCheckIsVoidedAndTheRegisterShowsBoth()
        Dim mainForm As frmMain = StartProgram(Data)
        Dim list As frmListChecks = AddCheck(mainForm)
        list.lstChecks.SelectedIndex = 0
        AnswerMessage(DialogResult.No)      ' the replacement goes straight into Checks
        AnswerMessage(DialogResult.Yes)     ' void the check it replaces
        ' The two queued answers are used in the order the questions come.
        list.cmdReplace.PerformClick()
        ' The replacement is saved as the form presents it.
        Opened(Of frmCheckMaintenance)().cmdSave.PerformClick()
        ' Each check points at the other. 1001 has Replacing 1002 and Replaced 1; 1002 has
        ' Replacing 1001 and Replaced 0.
        Assert.Equal("1001:1002:1,1002:1001:0", Sql("SELECT group_concat(CheckNumber || ':' || Replacing || ':' || Replaced) FROM Checks"))
        ' The total stays 500: the voided check and its replacement count as one payment.
        Assert.Equal(500D, Sql("SELECT DistYTD FROM Investors"))

        mainForm.rptBank.PerformClick()
        Dim reg As frmCheckRegister = Opened(Of frmCheckRegister)()
        reg.lstPartnerships.SelectedIndex = 0
        ' The range runs from yesterday to today, so the test expects both checks to fall in it.
        reg.dtFrom.Value = Now.Date.AddDays(-1)
        reg.dtTo.Value = Now.Date
        Answer(Of PrintPreviewDialog)(Sub(f) f.Close())
        reg.cmdDisplay.PerformClick()
        ' Only the two questions of the replacement were asked: the register found its checks.
        Assert.Equal(2, Messages.Count)
        mainForm.Close()
    End Sub

    <Fact>
    Public Sub RegisterOfAllPartnershipsPagesAndTotalsEachOnce()
        ' All three checks share one date. Two belong to Oak Street and one to Elm Street, so a
        ' register over every partnership holds two groups.
        Dim mainForm As frmMain = StartProgram(Data(0), "INSERT INTO Partnerships (ID, Name) VALUES ('ELM', 'Elm Street')",
            "INSERT INTO Checks (CheckNumber, ID, Key, Name, CheckDate, Amount, Withholding, CheckMemo, Replacing, Replaced) VALUES " &
            "(1, 'OAK', 1, 'Ann Able', '2026-12-01 00:00:00', 100, 0, '', 0, 0), (2, 'ELM', 2, 'Bob Baker', '2026-12-01 00:00:00', 200, 0, '', 0, 0), " &
            "(3, 'OAK', 1, 'Ann Able', '2026-12-01 00:00:00', 300, 0, '', 0, 0)")
        mainForm.rptBank.PerformClick()
        Dim reg As frmCheckRegister = Opened(Of frmCheckRegister)()
        reg.lstPartnerships.SelectedIndex = 0
        reg.dtFrom.Value = #12/1/2026#
        reg.dtTo.Value = #12/1/2026#
        Dim pages As Integer = 0
        ' Printing through a PreviewPrintController renders the pages in memory with no printer.
        ' The PrintPage handler counts each page the register makes.
        Answer(Of PrintPreviewDialog)(Sub(f)
                                          AddHandler f.Document.PrintPage, Sub() pages += 1
                                          f.Document.PrintController = New Drawing.Printing.PreviewPrintController()
                                          f.Document.Print()
                                          f.Close()
                                      End Sub)
        reg.cmdDisplay.PerformClick()
        ' Two pages are expected, one per partnership, with no group printed twice.
        Assert.Equal(2, pages)
        mainForm.Close()
    End Sub
End Class
