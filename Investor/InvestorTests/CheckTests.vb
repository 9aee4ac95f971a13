''' <summary>Check processing: start, pre-check register, print, post, and the check file's maintenance.</summary>
Public Class CheckTests

    ''' <summary>
    ''' Of the four investors only Ann Able and Bob Baker are both in Oak Street and active: Cal
    ''' Cole has Status 0 and Dee Dunn belongs to Elm Street. The closing UPDATE sets the extra
    ''' address and mailing columns to empty text on every investor row.
    ''' </summary>
    Private Shared ReadOnly Data() As String = {
        "INSERT INTO Partnerships (ID, Name) VALUES ('OAK', 'Oak Street'), ('ELM', 'Elm Street')",
        "INSERT INTO Investors (PartnershipID, TIN, Sequence, FirstName, LastName, DisplayName, Payee, Address1, City, State, Zip, MailToFlag, PartnerPercent, RegularDist, Withholding, Status, DistYTD, WithYTD) VALUES " &
        "('OAK', '111', 1, 'Ann', 'Able', 'Able, Ann <111>-1 [OAK]', 'Ann Able', '1 Main St', 'Town', 'TX', '75001', 0, 10, 100, 10, 1, 0, 0), " &
        "('OAK', '222', 1, 'Bob', 'Baker', 'Baker, Bob <222>-1 [OAK]', 'Bob Baker', '2 Main St', 'Town', 'TX', '75001', 0, 15, 150, 0, 1, 0, 0), " &
        "('OAK', '333', 1, 'Cal', 'Cole', 'Cole, Cal <333>-1 [OAK]', 'Cal Cole', '3 Main St', 'Town', 'TX', '75001', 0, 0, 50, 0, 0, 0, 0), " &
        "('ELM', '444', 1, 'Dee', 'Dunn', 'Dunn, Dee <444>-1 [ELM]', 'Dee Dunn', '4 Main St', 'Town', 'TX', '75001', 0, 5, 75, 0, 1, 0, 0)",
        "UPDATE Investors SET Address4 = '', Address5 = '', mFirstName = '', mLastName = '', mAddress1 = '', mAddress2 = '', mAddress3 = '', mAddress4 = '', mAddress5 = '', mCity = '', mState = '', mZip = ''"}

    ''' <summary>Start Check Process for Oak Street on the given date.</summary>
    Private Shared Sub StartChecks(ByVal mainForm As frmMain, ByVal day As Date)
        mainForm.checkStart.PerformClick()
        Dim frm As frmCheckStart = Opened(Of frmCheckStart)()
        ' FindStringExact gives -1 when no item matches, and that clears the selection instead of
        ' picking some other partnership.
        frm.lstPartnerships.SelectedIndex = frm.lstPartnerships.FindStringExact("Oak Street")
        frm.dtCheck.Value = day
        ' Type sets the text and then validates the form's children, so the period box is checked
        ' as if the focus had left it.
        Type(frm, frm.txtPeriod, "JANUARY 2027")
        ' This answer is queued before the click. The message box opens modally inside
        ' PerformClick, so its answer must already be waiting for the ticker.
        AnswerMessage()
        frm.cmdStart.PerformClick()
    End Sub

    <Fact>
    Public Sub StartMakesAPreCheckForEachActiveInvestorThatIsPaid()
        Dim mainForm As frmMain = StartProgram(Data)
        ' Ann (100, 10 withheld) and Bob (150, 0 withheld) are expected to get numbers 1 and 2.
        ' Cal is skipped as inactive and Dee as belonging to another partnership, so Control's
        ' LastCheckNumber should end at 2.
        StartChecks(mainForm, #1/15/2027#)
        Assert.Equal({"2 checks were made."}, Messages)
        Assert.Equal("1:Ann Able:100:10:JANUARY 2027,2:Bob Baker:150:0:JANUARY 2027", Sql("SELECT group_concat(CheckNumber || ':' || Name || ':' || Amount || ':' || Withholding || ':' || Period) FROM PreChecks"))
        Assert.Equal(2, Sql("SELECT LastCheckNumber FROM Control"))
        mainForm.Close()
    End Sub

    <Fact>
    Public Sub PreCheckMaintenanceEditsAPendingCheck()
        Dim mainForm As frmMain = StartProgram(Data)
        StartChecks(mainForm, Now.Date)
        mainForm.checkPreMaintenance.PerformClick()
        Dim list As frmListChecks = Opened(Of frmListChecks)()
        Assert.Equal("PRE-CHECK Maintenance", list.Text)
        ' In pre-check maintenance the replace button is expected to stay disabled.
        Assert.False(list.cmdReplace.Enabled)
        Assert.Equal(2, list.lstChecks.Items.Count)
        ' Index 1 is expected to be pre-check number 2, Bob's, which the amount assertion below
        ' reads back.
        list.lstChecks.SelectedIndex = 1
        list.cmdEdit.PerformClick()
        Dim chk As frmCheckMaintenance = Opened(Of frmCheckMaintenance)()
        Type(chk, chk.editAmount, "120")
        chk.cmdSave.PerformClick()
        Assert.Equal(120D, Sql("SELECT Amount FROM PreChecks WHERE CheckNumber = 2"))
        ' Editing a pre-check must not post it: Checks stays empty.
        Assert.Equal(0L, Sql("SELECT count(*) FROM Checks"))
        mainForm.Close()
    End Sub

    <Fact>
    Public Sub PreCheckAddedInMaintenanceTakesTheInvestorsPayee()
        Dim mainForm As frmMain = StartProgram(Data)
        ' No check run has started, so PreChecks is empty and the add starts from a blank form.
        mainForm.checkPreMaintenance.PerformClick()
        Opened(Of frmListChecks)().cmdAdd.PerformClick()
        Dim chk As frmCheckMaintenance = Opened(Of frmCheckMaintenance)()
        ' Choose raises SelectionChangeCommitted, which the test relies on to fill lstInvestors
        ' with Oak Street's investors.
        Choose(chk.lstPartnerships, "Oak Street")
        Choose(chk.lstInvestors, "Baker, Bob <222>-1 [OAK]")
        ' The focus moves into the amount box and then out to Save, so the box validates the way a
        ' user's tabbing would make it.
        chk.editAmount.Focus()
        chk.editAmount.Text = "180"
        chk.cmdSave.Focus()
        chk.cmdSave.PerformClick()
        ' The name is expected to come from the investor's Payee, "Bob Baker", not from the
        ' DisplayName used in the list.
        Assert.Equal("Bob Baker:180", Sql("SELECT Name || ':' || Amount FROM PreChecks"))
        mainForm.Close()
    End Sub

    <Fact>
    Public Sub StartWithNoInvestorToPayWritesNothing()
        ' Data(0) inserts only the partnerships, so there is no investor at all to pay.
        Dim mainForm As frmMain = StartProgram(Data(0))
        StartChecks(mainForm, #1/15/2027#)
        Assert.Equal({"There are no investors to be paid."}, Messages)
        Assert.Equal(0L, Sql("SELECT count(*) FROM PreChecks"))
        mainForm.Close()
    End Sub

    <Fact>
    Public Sub PostChecksPostsThoseInTheRangeAndAddsThemToTheYearToDate()
        Dim mainForm As frmMain = StartProgram(Data)
        StartChecks(mainForm, #1/15/2027#)
        ' Moving check 2 to February puts it outside the January range given to Post below, so
        ' only check 1 should be posted.
        Sql("UPDATE PreChecks SET CheckDate = ? WHERE CheckNumber = 2", #2/20/2027#)
        mainForm.checkPost.PerformClick()
        Dim post As frmPostChecks = Opened(Of frmPostChecks)()
        post.dtFrom.Value = #1/1/2027#
        post.dtTo.Value = #1/31/2027#
        post.cmdPost.PerformClick()
        Assert.Equal("1", Sql("SELECT group_concat(CheckNumber) FROM Checks"))
        Assert.Equal("2", Sql("SELECT group_concat(CheckNumber) FROM PreChecks"))
        ' Posting adds the check to the year-to-date: Ann goes from 0 to 100 distributed and 10
        ' withheld, while Bob, still pending, stays at 0.
        Assert.Equal(100D, Sql("SELECT DistYTD FROM Investors WHERE TIN = '111'"))
        Assert.Equal(10D, Sql("SELECT WithYTD FROM Investors WHERE TIN = '111'"))
        Assert.Equal(0D, Sql("SELECT DistYTD FROM Investors WHERE TIN = '222'"))
        ' The posted line is expected to start with "CHK#" followed by the number right-aligned in
        ' a padded field.
        Assert.StartsWith("CHK#          1", CStr(post.lstPosted.Items(0)))
        mainForm.Close()
    End Sub

    <Fact>
    Public Sub PostingThatFailsPartWayWritesNothing()
        Dim mainForm As frmMain = StartProgram(Data)
        StartChecks(mainForm, #1/15/2027#)
        ' The year-to-date update is refused after the checks are written.
        Sql("CREATE TRIGGER NoYTD BEFORE UPDATE ON Investors BEGIN SELECT RAISE(ABORT, 'refused'); END")
        mainForm.checkPost.PerformClick()
        Dim post As frmPostChecks = Opened(Of frmPostChecks)()
        post.dtFrom.Value = #1/1/2027#
        post.dtTo.Value = #1/31/2027#
        ' Messages(0) already holds the start's "2 checks were made.", so the posting error is
        ' expected at index 1.
        AnswerMessage()
        post.cmdPost.PerformClick()
        Assert.StartsWith("A Severe ERROR Ocurred while posting checks:", Messages(1))
        ' The failure must roll back everything: no check reaches Checks and both pre-checks
        ' remain.
        Assert.Equal(0L, Sql("SELECT count(*) FROM Checks"))
        Assert.Equal(2L, Sql("SELECT count(*) FROM PreChecks"))

        ' Nothing was left half done: posting again, once the update is allowed, posts each check once.
        Sql("DROP TRIGGER NoYTD")
        ' The post form is still open with the same January range, so this retries the same
        ' posting.
        post.cmdPost.PerformClick()
        Assert.Equal("1,2", Sql("SELECT group_concat(CheckNumber) FROM Checks"))
        Assert.Equal(0L, Sql("SELECT count(*) FROM PreChecks"))
        ' Ann's total is 100, not 200: the failed attempt added nothing that the retry could
        ' double.
        Assert.Equal(100D, Sql("SELECT DistYTD FROM Investors WHERE TIN = '111'"))
        mainForm.Close()
    End Sub

    <Fact>
    Public Sub PreCheckRegisterAndPrintChecksPrintThePendingChecks()
        Dim mainForm As frmMain = StartProgram(Data)
        StartChecks(mainForm, #1/15/2027#)
        mainForm.rptPreCheck.PerformClick()
        Dim reg As frmPreCheckRegister = Opened(Of frmPreCheckRegister)()
        ' The preview dialog is answered by closing it, so the register is built without anyone
        ' viewing it.
        Answer(Of PrintPreviewDialog)(Sub(f) f.Close())
        reg.cmdDisplay.PerformClick()

        ' The print form is made directly rather than from the menu.
        Dim prn As New frmPrintChecks()
        prn.Show()
        ' The first pending check number, 1, is expected to be offered.
        Assert.Equal("1", prn.txtCheck.Text)
        ' The question box comes before the print dialog. Answers are used in queue order, and one
        ' that does not match the top dialog closes that dialog as unexpected.
        AnswerMessage(DialogResult.Yes)
        AnswerPrintDialog()
        prn.cmdPrint.PerformClick()
        ' The progress bar is expected to reach 2, one step per pending check.
        Assert.Equal(2, prn.ProgressBar1.Value)
        ' A print cancelled in its dialog prints nothing; the next one prints the checks once more.
        Dim pages As Integer = 0
        ' The form's private prdoc field is read by reflection, so PrintPage can be counted from
        ' here on.
        Dim doc As Drawing.Printing.PrintDocument = CType(GetType(frmPrintChecks).GetField("prdoc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(prn), Drawing.Printing.PrintDocument)
        AddHandler doc.PrintPage, Sub() pages += 1
        For Each result As DialogResult In {DialogResult.Cancel, DialogResult.OK}
            AnswerMessage(DialogResult.Yes)
            AnswerPrintDialog(result)
            prn.cmdPrint.PerformClick()
            ' Even the cancelled pass is expected to leave the bar at 2.
            Assert.Equal(2, prn.ProgressBar1.Value)
        Next
        ' Only one page is counted in all: none from the cancelled pass, and one from the OK pass
        ' holding both checks.
        Assert.Equal(1, pages)
        ' A dialog that no answer matched would appear in Messages as "unexpected …", so none may
        ' be there.
        Assert.Empty(Messages.Where(Function(m) m.StartsWith("unexpected")))
        mainForm.Close()
    End Sub
End Class
