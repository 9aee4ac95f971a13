''' <summary>The navigator: partnerships and their investors, added, edited, deleted and transferred.</summary>
Public Class NavigatorTests

    ''' <summary>
    ''' First throws if no navigator is among the MDI children; StartProgram's main window is
    ''' expected to open one.
    ''' </summary>
    Private Shared Function Navigator(ByVal mainForm As frmMain) As frmNavigate
        Return mainForm.MdiChildren.OfType(Of frmNavigate)().First()
    End Function

    <Fact>
    Public Sub AddedPartnershipIsInTheFileAndADuplicateIdIsRefused()
        Dim mainForm As frmMain = StartProgram()
        Dim nav As frmNavigate = Navigator(mainForm)
        ' The same ID, OAK, is saved twice under different names; only the second save should be
        ' refused.
        For Each name As String In {"Oak Street", "Elm Street"}
            nav.cmdADDp.PerformClick()
            ' Pump lets the partnership form finish opening before it is looked up.
            Pump()
            Dim part As frmPartnership = Opened(Of frmPartnership)()
            Type(part, part.editID, "OAK", part.editName, name)
            ' An answer is queued on each pass, but only the duplicate raises a message, so one
            ' answer is left unused.
            AnswerMessage()
            part.cmdSave.PerformClick()
            Pump()
        Next
        Assert.Equal({"You are trying to add a Partnership with the same Partnership ID as an existing Partnership."}, Messages)
        ' The refused duplicate must not overwrite the first partnership's name.
        Assert.Equal("Oak Street", Sql("SELECT Name FROM Partnerships WHERE ID = 'OAK'"))
        Assert.Equal(1, nav.lstPartnerships.Items.Count)
        mainForm.Close()
    End Sub

    <Fact>
    Public Sub AddedInvestorIsListedAndAnEditIsSaved()
        Dim mainForm As frmMain = StartProgram("INSERT INTO Partnerships (ID, Name) VALUES ('OAK', 'Oak Street')")
        Dim nav As frmNavigate = Navigator(mainForm)
        nav.cmdADDi.PerformClick()
        Pump()
        Dim inv As frmInvestor = Opened(Of frmInvestor)()
        ' The display text expected below is built from these entries: "Last, First <TIN>-Sequence
        ' [partnership ID]".
        Type(inv, inv.editFirstName, "Jane", inv.editLastName, "Doe", inv.editTIN, "123-45-6789", inv.editSequence, "1", inv.editRegularDist, "100")
        inv.cmdSave.PerformClick()
        Pump()
        Assert.Equal("Doe, Jane <123-45-6789>-1 [OAK]", nav.lstInvestors.GetItemText(nav.lstInvestors.Items(0)))
        ' The payee is expected to be the first name and last name joined.
        Assert.Equal("Jane Doe", Sql("SELECT Payee FROM Investors"))

        nav.lstInvestors.SelectedIndex = 0
        nav.cmdEditi.PerformClick()
        Pump()
        inv = Opened(Of frmInvestor)()
        ' CDbl is used below so the comparison does not depend on the type the column returns.
        Type(inv, inv.editRegularDist, "250.5")
        inv.cmdSave.PerformClick()
        Pump()
        Assert.Equal(250.5, CDbl(Sql("SELECT RegularDist FROM Investors")))
        ' Empty Messages means no message box was answered and no unexpected dialog was closed.
        Assert.Empty(Messages)
        mainForm.Close()
    End Sub

    ''' <summary>
    ''' Two investors in Oak Street: Ann with 10% and 100 regular, Bob with 15% and 150.
    ''' </summary>
    Private Const Two As String = "INSERT INTO Investors (PartnershipID, TIN, Sequence, FirstName, LastName, DisplayName, Payee, PartnerPercent, RegularDist, Withholding, Status, DistYTD, WithYTD) VALUES " &
        "('OAK', '111', 1, 'Ann', 'Able', 'Able, Ann <111>-1 [OAK]', 'Ann Able', 10, 100, 0, 1, 0, 0), " &
        "('OAK', '222', 1, 'Bob', 'Baker', 'Baker, Bob <222>-1 [OAK]', 'Bob Baker', 15, 150, 0, 1, 0, 0)"

    <Fact>
    Public Sub TransferMovesTheInterestAndTheValidatorRefusesABadPercent()
        Dim mainForm As frmMain = StartProgram("INSERT INTO Partnerships (ID, Name) VALUES ('OAK', 'Oak Street')", Two)
        Dim nav As frmNavigate = Navigator(mainForm)
        ' SelectedIndex -1 clears the selection, so the transfer must be refused.
        nav.lstInvestors.SelectedIndex = -1
        AnswerMessage()
        nav.cmdTransferi.PerformClick()
        Assert.Equal({"You must select an investor to transfer."}, Messages)
        ' Messages is emptied so that the final check sees only the transfer's own message.
        Messages.Clear()
        nav.lstInvestors.SelectedIndex = 0
        nav.cmdTransferi.PerformClick()
        Pump()
        Dim tran As frmTransfer = Opened(Of frmTransfer)()
        ' This answer is queued before cmdADD because the add opens the investor form modally. The
        ' answer fills in and saves Cy Carter.
        Answer(Of frmInvestor)(Sub(f)
                                   Type(f, f.editFirstName, "Cy", f.editLastName, "Carter", f.editTIN, "333", f.editSequence, "1")
                                   f.cmdSave.PerformClick()
                               End Sub)
        tran.cmdADD.PerformClick()
        ' The new investor is expected at index 3. Its list text here has no angle brackets around
        ' the TIN.
        Assert.Equal(3, tran.lstNew_1.FindString("Carter, Cy 333-1"))
        tran.lstNew_1.SelectedIndex = tran.lstNew_1.FindString("Baker")
        ' Choosing a receiver is expected to fill in Ann's whole 10% with five decimals.
        Assert.Equal("10.00000", tran.txtPct_1.Text)
        ' A percent above 100 and a non-number must both fail validation.
        For Each bad As String In {"150", "abc"}
            tran.txtPct_1.Text = bad
            Assert.False(tran.ValidateChildren())
        Next
        tran.txtPct_1.Text = "10"
        Assert.True(tran.ValidateChildren())
        AnswerMessage()
        tran.cmdSAVE.PerformClick()
        Pump()
        Assert.Equal({"DONE"}, Messages)
        ' Bob gains Ann's share: 15+10=25 percent and 150+100=250 regular. Ann is left inactive.
        Assert.Equal(25.0, CDbl(Sql("SELECT PartnerPercent FROM Investors WHERE TIN = '222'")))
        Assert.Equal(250.0, CDbl(Sql("SELECT RegularDist FROM Investors WHERE TIN = '222'")))
        Assert.Equal(False, Sql("SELECT Status FROM Investors WHERE TIN = '111'"))
        mainForm.Close()
    End Sub

    <Fact>
    Public Sub TransferRefusesAFirstRowPercentThatLeavesTheTotalShort()
        Dim mainForm As frmMain = StartProgram("INSERT INTO Partnerships (ID, Name) VALUES ('OAK', 'Oak Street')", Two)
        Dim nav As frmNavigate = Navigator(mainForm)
        nav.lstInvestors.SelectedIndex = 0
        nav.cmdTransferi.PerformClick()
        Pump()
        Dim tran As frmTransfer = Opened(Of frmTransfer)()
        ' Two receiving rows are set up: Ann in the first and Bob in the second.
        tran.lstNew_1.SelectedIndex = tran.lstNew_1.FindString("Able")
        tran.lstNew_2.SelectedIndex = tran.lstNew_2.FindString("Baker")
        ' The focus enters the first percent box and leaves it, so its validation runs with "1".
        tran.txtPct_1.Focus()
        tran.txtPct_1.Text = "1"
        tran.txtDist_1.Focus()
        AnswerMessage()
        tran.cmdSAVE.PerformClick()
        Pump()
        ' 1% allocated against Ann's 10% is refused, and both percentages stay as they were.
        Assert.Equal({"Percentage allocated is different than original percentage."}, Messages)
        Assert.Equal("10,15", Sql("SELECT group_concat(PartnerPercent) FROM Investors"))
        mainForm.Close()
    End Sub

    <Fact>
    Public Sub DeletedInvestorAndPartnershipLeaveTheFile()
        Dim mainForm As frmMain = StartProgram("INSERT INTO Partnerships (ID, Name) VALUES ('OAK', 'Oak Street')", Two)
        Dim nav As frmNavigate = Navigator(mainForm)
        ' Index 1 is expected to be Bob, since only Ann remains afterwards.
        nav.lstInvestors.SelectedIndex = 1
        AnswerMessage(DialogResult.Yes)
        nav.cmdDELETEi.PerformClick()
        Assert.Equal("Ann Able", Sql("SELECT group_concat(Payee) FROM Investors"))
        AnswerMessage(DialogResult.Yes)
        ' A second Yes answers the partnership delete's confirmation.
        nav.cmdDELETEp.PerformClick()
        Assert.Equal(0L, Sql("SELECT count(*) FROM Partnerships"))
        mainForm.Close()
    End Sub
End Class
