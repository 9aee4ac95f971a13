''' <summary>The Edit menu: Combine Investors, Update YTD Distributions, Close Year, Sample Check, the Check Layout Editor.</summary>
Public Class EditTests

    ''' <summary>
    ''' Bob already has 300 distributed and 10 withheld year-to-date, and check 7 carries Key 2.
    ''' After the combine it is expected to carry 1, Ann's.
    ''' </summary>
    Private Shared ReadOnly Data() As String = {
        "INSERT INTO Partnerships (ID, Name) VALUES ('OAK', 'Oak Street')",
        "INSERT INTO Investors (PartnershipID, TIN, Sequence, FirstName, LastName, DisplayName, Payee, PartnerPercent, RegularDist, Withholding, Status, DistYTD, WithYTD, DistPriorYear, WithPriorYear) VALUES " &
        "('OAK', '111', 1, 'Ann', 'Able', 'Able, Ann <111>-1 [OAK]', 'Ann Able', 10, 100, 0, 1, 0, 0, 0, 0), " &
        "('OAK', '222', 1, 'Bob', 'Baker', 'Baker, Bob <222>-1 [OAK]', 'Bob Baker', 15, 150, 5, 1, 300, 10, 0, 0)",
        "INSERT INTO Checks (CheckNumber, ID, Key, Name, CheckDate, Amount, Withholding, Period, Message, CheckMemo, VoidDate, Cleared, Replacing, Replaced) VALUES " &
        "(7, 'OAK', 2, 'Bob Baker', '2026-12-01 00:00:00', 150, 5, '', '', '', '1900-01-01 00:00:00', 0, 0, 0)"}

    <Fact>
    Public Sub CombinedInvestorsBecomeOneWithTheirChecks()
        Dim mainForm As frmMain = StartProgram(Data)
        mainForm.editCombine.PerformClick()
        Dim comb As frmCombine = Opened(Of frmCombine)()
        comb.lstKeep.SelectedIndex = comb.lstKeep.FindStringExact("Able, Ann <111>-1 [OAK]")
        ' Using the same index in both lists makes the first attempt name one investor twice,
        ' which must be refused without touching the file.
        comb.lstCombine.SelectedIndex = comb.lstKeep.SelectedIndex
        AnswerMessage()
        comb.cmdCombine.PerformClick()
        Assert.Equal({"You must select two different investors to combine."}, Messages)
        Assert.Equal(2L, Sql("SELECT count(*) FROM Investors"))

        comb.lstCombine.SelectedIndex = comb.lstCombine.FindStringExact("Baker, Bob <222>-1 [OAK]")
        comb.cmdCombine.PerformClick()
        ' The kept investor adds both rows' amounts: percent 10+15=25, regular 100+150=250,
        ' withholding 0+5=5, DistYTD 0+300=300, WithYTD 0+10=10. It keeps Ann's payee.
        Assert.Equal("Ann Able:25:250:5:300:10", Sql("SELECT group_concat(Payee || ':' || PartnerPercent || ':' || RegularDist || ':' || Withholding || ':' || DistYTD || ':' || WithYTD) FROM Investors"))
        Assert.Equal(1L, Sql("SELECT Key FROM Checks WHERE CheckNumber = 7"))
        ' The keep list is expected to be refreshed to the one remaining investor.
        Assert.Equal(1, comb.lstKeep.Items.Count)
        mainForm.Close()
    End Sub

    <Fact>
    Public Sub YearToDateSetByHandIsKeptAndCloseYearMovesIt()
        Dim mainForm As frmMain = StartProgram(Data)
        mainForm.editDistributions.PerformClick()
        Dim ytd As frmDistYTD = Opened(Of frmDistYTD)()
        Dim grd As DataGridView = ytd.grdInvestors
        ' Row 0 is expected to be Ann; the check below orders by last name, giving "1200,300".
        grd.Rows(0).Cells("DistYTD").Value = 1200D
        ' A total that is not a number is refused and keeps its value.
        grd.CurrentCell = grd.Rows(1).Cells("DistYTD")
        ' BeginEdit, typing into the editing control and EndEdit take the path a user's edit
        ' takes, so the grid's own parsing sees "abc".
        grd.BeginEdit(True)
        grd.EditingControl.Text = "abc"
        grd.EndEdit()
        ytd.cmdSave.PerformClick()
        Assert.Equal("1200,300", Sql("SELECT group_concat(DistYTD) FROM (SELECT DistYTD FROM Investors ORDER BY LastName)"))

        mainForm.editDistributions.PerformClick()
        ' Reopening the form reads the saved 1200 back from the file.
        Assert.Equal(1200D, Opened(Of frmDistYTD)().grdInvestors.Rows(0).Cells("DistYTD").Value)
        AnswerMessage()
        ' Close Year asks through a message box, answered OK by the queued answer.
        mainForm.mnuClose.PerformClick()
        ' Ann's 1200 is expected to move into DistPriorYear, leaving DistYTD at 0.
        Assert.Equal("1200:0", Sql("SELECT DistPriorYear || ':' || DistYTD FROM Investors WHERE TIN = '111'"))
        mainForm.Close()
    End Sub

    <Fact>
    Public Sub LayoutEditorSavesThePositionsThatTheSampleCheckPrints()
        Dim mainForm As frmMain = StartProgram()
        Answer(Of CheckLayout)(Sub(f)
                                   ' The label starts at 599 so that one Right nudge brings it to
                                   ' the 600 asserted below.
                                   f.lblDate.Left = 599
                                   ' The arrow keys nudge the label under the mouse, wherever the focus is: the
                                   ' key goes the way the message loop sends it.
                                   Cursor.Position = f.lblDate.PointToScreen(New Drawing.Point(2, 2))
                                   f.cmdSave.Focus()
                                   ' &H100 is the Windows key-down message, fed to the button's
                                   ' PreProcessMessage as the message loop would feed it.
                                   f.cmdSave.PreProcessMessage(Message.Create(f.cmdSave.Handle, &H100, New IntPtr(Keys.Right), IntPtr.Zero))
                                   f.cmdSave.PerformClick()
                                   f.cmdExit.PerformClick()
                               End Sub)
        mainForm.mnuLayout.PerformClick()
        Assert.Equal(600.0, CDbl(Sql("SELECT posDateX FROM Control")))
        ' GetCheckPos reloads the saved positions into Main. posDateY was not moved, so it keeps
        ' 86.
        Main.GetCheckPos()
        Assert.Equal(600.0F, Main.posDateX)
        Assert.Equal(86.0F, Main.posDateY)
        AnswerPrintDialog()
        ' The sample check prints through the print dialog without raising any message.
        mainForm.rptSample.PerformClick()
        Assert.Empty(Messages)
        mainForm.Close()
    End Sub
End Class
