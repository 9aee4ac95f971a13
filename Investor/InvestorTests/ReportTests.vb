Imports ReflectionIT.Common.Reporting

''' <summary>The Reports and Help menus: Investor Listing, Investor Labels, About.</summary>
Public Class ReportTests

    ''' <summary>
    ''' Ash Street has no investors. Cal Cole in Elm Street is inactive, which the listing should
    ''' show.
    ''' </summary>
    Private Shared ReadOnly Data() As String = {
        "INSERT INTO Partnerships (ID, Name) VALUES ('OAK', 'Oak Street'), ('ELM', 'Elm Street'), ('ASH', 'Ash Street')",
        "INSERT INTO Investors (PartnershipID, TIN, Sequence, FirstName, LastName, DisplayName, Payee, Address1, City, State, Zip, PartnerPercent, RegularDist, Withholding, Status, DistYTD) VALUES " &
        "('OAK', '111', 1, 'Ann', 'Able', 'Able, Ann <111>-1 [OAK]', 'Ann Able', '1 Main St', 'Town', 'TX', '75001', 10, 100, 0, 1, 0), " &
        "('OAK', '222', 1, 'Bob', 'Baker', 'Baker, Bob <222>-1 [OAK]', 'Bob Baker', '2 Main St', 'Town', 'TX', '75001', 15, 150, 0, 1, 0), " &
        "('ELM', '333', 1, 'Cal', 'Cole', 'Cole, Cal <333>-1 [ELM]', 'Cal Cole', '3 Main St', 'Town', 'TX', '75001', 20, 200, 0, 0, 0), " &
        "('ELM', '444', 1, 'Dee', 'Dunn', 'Dunn, Dee <444>-1 [ELM]', 'Dee Dunn', '4 Main St', 'Town', 'TX', '75001', 5, 75, 0, 1, 0)"}

    <Fact>
    Public Sub InvestorListingGroupsEveryPartnershipsInvestors()
        Dim mainForm As frmMain = StartProgram(Data)
        mainForm.rptInvestor.PerformClick()
        Dim lst As frmInvestorListing = Opened(Of frmInvestorListing)()
        ' The report is built directly, so its items can be checked without displaying or printing
        ' it.
        Dim rpt As Report = lst.GetReport("0")
        ' The top-level texts are the partnership headings. Ash Street has none because it has no
        ' investors, and Elm Street comes before Oak Street.
        Assert.Equal({"ELM  Elm Street", "OAK  Oak Street"}, rpt.Items.OfType(Of ReportText)().Select(Function(t) t.Text))
        Dim texts As IEnumerable(Of String) = rpt.Items.OfType(Of ReportGroup)().SelectMany(Function(g) g.Items.OfType(Of ReportText)()).Select(Function(t) t.Text)
        Assert.Contains("Cole, Cal", texts)
        ' Cal's inactive status is expected to appear in the listing as "INACTIVE".
        Assert.Contains("INACTIVE", texts)

        ' Display and Print are each exercised once, with their dialogs answered.
        Answer(Of PrintPreviewDialog)(Sub(f) f.Close())
        lst.cmdDisplay.PerformClick()
        AnswerPrintDialog()
        lst.cmdPrint.PerformClick()

        AnswerMessage()
        ' Ash Street has no investors, so Display should refuse it with a message.
        lst.lstPartnerships.SelectedIndex = lst.lstPartnerships.FindStringExact("Ash Street")
        lst.cmdDisplay.PerformClick()
        Assert.Equal({"There are no investors to list for this partnership."}, Messages)
        mainForm.Close()
    End Sub

    <Fact>
    Public Sub LabelsPrintForTheCheckedPartnershipsAndNothingCheckedIsRefused()
        Dim mainForm As frmMain = StartProgram(Data)
        mainForm.rptLabels.PerformClick()
        Dim lbl As frmLabels = Opened(Of frmLabels)()
        ' The print dialog comes first and the refusal after it. The answers are queued in that
        ' order, and an answer out of order would close the dialog as unexpected.
        AnswerPrintDialog()
        AnswerMessage()
        lbl.cmdPrint.PerformClick()
        Assert.Equal({"Nothing selected for prininting."}, Messages)

        ' Their second and third address lines are empty.
        lbl.lstPartnerships.SetItemChecked(lbl.lstPartnerships.FindStringExact("Oak Street"), True)
        ' Checking Oak Street lists its two investors.
        Assert.Equal(2, lbl.lstInvestors.Items.Count)
        AnswerPrintDialog()
        lbl.cmdPrint.PerformClick()
        ' Printing Oak Street's labels adds no message, so the one refusal remains the only entry.
        Assert.Single(Messages)

        lbl.lstPartnerships.SetItemChecked(lbl.lstPartnerships.FindStringExact("Oak Street"), False)
        lbl.lstPartnerships.SetItemChecked(lbl.lstPartnerships.FindStringExact("Ash Street"), True)
        AnswerPrintDialog()
        AnswerMessage()
        lbl.cmdPrint.PerformClick()
        ' Index 1 follows the first refusal still held at index 0.
        Assert.Equal("There are no investors to print labels for.", Messages(1))
        mainForm.Close()
    End Sub

    <Fact>
    Public Sub AboutNamesTheProgramAndItsVersion()
        Dim mainForm As frmMain = StartProgram()
        mainForm.mnuHelpAbout.PerformClick()
        Dim about As frmAbout = Opened(Of frmAbout)()
        Assert.Same(mainForm, about.MdiParent)
        ' The version text is expected to match the program assembly's version exactly.
        Assert.Equal("Version " & GetType(frmAbout).Assembly.GetName().Version.ToString(), about.lblVersion.Text)
        about.cmdOK.PerformClick()
        ' OK closes the About form, so no About form is left open.
        Assert.Null(Opened(Of frmAbout)())
        mainForm.Close()
    End Sub
End Class
