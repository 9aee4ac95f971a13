Imports System.Data.OleDb
Imports ReflectionIT.Common.Reporting

''' <summary>
''' Lists the investors of one partnership, or of all, grouped by partnership, through the
''' reporting library.
''' </summary>
Public Class frmInvestorListing

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmInvestorListing_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListPartnerships(lstPartnerships, True)

        ProgramHelp.SetShowHelp(Me, True)
        ProgramHelp.SetHelpKeyword(Me, "InvestorListing.htm")
        ProgramHelp.SetHelpNavigator(Me, HelpNavigator.Topic)
    End Sub

    ''' <summary>
    ''' Builds the report for the chosen partnership, "0" for all. Nothing is returned, after a
    ''' message, when there are no investors to list.
    ''' </summary>
    Public Function GetReport(ByVal ID As String) As Report
        ' Partnerships are read into the typed Investors data set, which lets the loop below use
        ' drP.ID and drP.Name.
        Dim dsP As New Investors
        Dim daP As New OleDbDataAdapter("SELECT * FROM Partnerships ORDER BY Name", CN.ConnectionString)
        Dim sqlI As String = "SELECT * FROM Investors"
        ' "0" lists all partnerships by name; any other ID narrows both queries to that one
        ' partnership.
        If ID <> "0" Then
            daP.SelectCommand.CommandText = "SELECT * FROM Partnerships WHERE ID = ?"
            daP.SelectCommand.Parameters.AddWithValue("ID", ID)
            sqlI &= " WHERE PartnershipID = ?"
        End If
        sqlI &= " ORDER BY LastName, FirstName"
        Dim daI As New OleDbDataAdapter(sqlI, CN.ConnectionString)
        If ID <> "0" Then daI.SelectCommand.Parameters.AddWithValue("PartnershipID", ID)
        daP.Fill(dsP, "Partnerships")
        Dim dsI As New DataSet("Investors")
        ' Only the investor count decides whether there is a report at all; a partnership with no
        ' investors is simply skipped in the loop.
        If daI.Fill(dsI, "Investors") = 0 Then
            MsgBox("There are no investors to list for this partnership.")
            Return Nothing
        End If

        Dim rpt As New Report
        rpt.Title = "INVESTOR LISTING"
        ' The subtitle is the text shown in the partnership list, not a value read from the
        ' database.
        rpt.SubTitle = lstPartnerships.Text
        For Each drP As Investors.PartnershipsRow In dsP.Partnerships
            ' Investors are picked for each partnership from the one table by a filter expression.
            ' Single quotes are doubled, so an ID of O'K becomes 'O''K'.
            Dim rows() As DataRow = dsI.Tables("Investors").Select("PartnershipID = '" & Replace(drP.ID, "'", "''") & "'")
            If rows.Length > 0 Then
                ' Each partnership starts with its ID and name and the column heads.
                Dim head As New ReportText(drP.ID & "  " & drP.Name, 0)
                head.Font = New Font(rpt.DefaultFont, FontStyle.Bold)
                rpt.Items.Add(head)
                rpt.Items.Add(Line("NAME", "TIN-SEQ", "PERCENT", "REGULAR", "WITHHELD", "DIST YTD", "STATUS"))
                rpt.Items.Add(New ReportHorizontalLine(0, rpt.Width))
                For Each dr As DataRow In rows
                    ' The formats give, for example, 12.5 as "12.50000" for the percent and 1234.5
                    ' as "1,234.50" for the amounts; a True status prints ACTIVE.
                    rpt.Items.Add(Line(Trim(dr("LastName")) & ", " & Trim(dr("FirstName")), dr("TIN") & "-" & dr("Sequence"), _
                        Format(dr("PartnerPercent"), "#0.00000"), Format(dr("RegularDist"), "###,##0.00"), Format(dr("Withholding"), "###,##0.00"), _
                        Format(dr("DistYTD"), "###,##0.00"), IIf(dr("Status"), "ACTIVE", "INACTIVE")))
                Next
                rpt.Items.Add(New ReportGroup(15))
            End If
        Next
        Return rpt
    End Function

    ''' <summary>One line of the listing: name and TIN on the left, the amounts right aligned.</summary>
    Private Function Line(ByVal name As String, ByVal tin As String, ByVal pct As String, ByVal dist As String, ByVal wth As String, ByVal ytd As String, ByVal status As String) As ReportGroup
        ' The heading line and every investor line go through this function, so their columns
        ' share the same positions and the headings stay over their amounts.
        Dim grp As New ReportGroup
        ' Names longer than 24 characters are cut to 24; shorter names are left whole.
        grp.Items.Add(New ReportText(Strings.Left(name, 24), 0))
        grp.Items.Add(New ReportText(tin, 205))
        For Each col As ReportText In New ReportText() {New ReportText(pct, 320, 70), New ReportText(dist, 395, 90), New ReportText(wth, 490, 80), New ReportText(ytd, 575, 90)}
            col.Alignment = HorizontalAlignment.Right
            grp.Items.Add(col)
        Next
        grp.Items.Add(New ReportText(status, 672))
        Return grp
    End Function

    Private Sub cmdDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDisplay.Click
        Dim rpt As Report = GetReport(CStr(lstPartnerships.SelectedValue))
        ' GetReport returns Nothing after showing its own message when there is nothing to list,
        ' so no preview opens.
        If rpt Is Nothing Then Exit Sub
        Dim ppvw As New PrintPreviewDialog
        ' The preview fills the working area of the primary screen, which leaves out the taskbar.
        ppvw.Height = Screen.PrimaryScreen.WorkingArea.Height
        ppvw.Width = Screen.PrimaryScreen.WorkingArea.Width
        rpt.Preview(ppvw)
        rpt.Dispose()
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Dim rpt As Report = GetReport(CStr(lstPartnerships.SelectedValue))
        If rpt Is Nothing Then Exit Sub
        ' Printing takes the same path as Display, with a print dialog in place of the preview.
        rpt.Print(New PrintDialog)
        rpt.Dispose()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

End Class
