''' <summary>
''' Prints or previews a register of pre-check rows, grouped by partnership, after the user picks a
''' partnership and optionally one investor from two list boxes. Choosing a partnership reloads the
''' investor list, and either button calls GetData to load the matching checks with their
''' partnerships and investors into one related DataSet. PrintPage then draws as many rows as fit on
''' each page, calling header at the top of each page. It ends a page early when the partnership
''' changes, so each partnership starts on a new page with its own totals. The row cursor, page
''' count and running totals are form fields, so they carry over from one page to the next.
''' </summary>
Public Class frmPreCheckRegister

    ''' <summary>
    ''' GetData rewrites this adapter's command text and parameters, so this ordered query is only
    ''' in force for the list filled at Load.
    ''' </summary>
    Dim daP As New OleDb.OleDbDataAdapter("SELECT * FROM Partnerships ORDER BY Name", CN.ConnectionString)
    ''' <summary>
    ''' Always loads every investor, so each check's Key can find its parent row in the
    ''' CheckInvestor relation.
    ''' </summary>
    Dim daI As New OleDb.OleDbDataAdapter("SELECT * FROM Investors ORDER BY PartnershipID, LastName, FirstName", CN.ConnectionString)
    Dim daC As OleDb.OleDbDataAdapter
    Dim dsC As DataSet
    Dim ID As String
    ''' <summary>
    ''' Index of the next PreChecks row to print, kept between PrintPage calls and reset to 0 only
    ''' after the last row is drawn.
    ''' </summary>
    Dim rw As Integer = 0
    Dim ln As Integer
    ''' <summary>
    ''' Page number shown by header; it runs on across partnerships and is reset only when the
    ''' report ends.
    ''' </summary>
    Dim pg As Integer = 0
    Dim Investor As Integer
    ''' <summary>
    ''' Running net, count and withholding totals for the partnership now being printed, cleared
    ''' after each TOTALS block.
    ''' </summary>
    Dim TotalCheck As Decimal
    Dim xID As String
    Dim NumChecks As Integer
    Dim TotalWith As Decimal
    Dim TotalGross As Decimal

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmPreCheckRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ds As New DataSet("Partnerships")
        Dim newRow As DataRow
        ' The schema is loaded before any data, so the "<ALL>" row with ID 0 is added first and
        ' Fill appends the real partnerships after it.
        daP.FillSchema(ds, SchemaType.Source, "Partnerships")

        newRow = ds.Tables("Partnerships").NewRow()
        newRow("ID") = 0
        newRow("Name") = "<ALL>"
        ds.Tables("Partnerships").Rows.Add(newRow)

        daP.Fill(ds, "Partnerships")

        lstPartnerships.BeginUpdate()
        ' The members come first, so the selection change that binding raises already has the ID.
        lstPartnerships.DisplayMember = "Name"
        lstPartnerships.ValueMember = "ID"
        lstPartnerships.DataSource = ds.Tables("Partnerships")
        lstPartnerships.SelectedIndex = 0
        lstPartnerships.EndUpdate()

        ' ** Display HELP file
        ProgramHelp.SetShowHelp(Me, True)
        ProgramHelp.SetHelpKeyword(Me, "Pre-CheckRegister.htm")
        ProgramHelp.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)

    End Sub

    ''' <summary>
    ''' Rebuilds the investor list for the selected partnership, with "&lt;ALL&gt;" as Key 0 at the
    ''' top. On any error the list is left as it was, and the error is shown.
    ''' </summary>
    Sub GetInvestors()
        Try
            Dim sqlINV As String = "SELECT Key, DisplayName FROM Investors WHERE PartnershipID = ? ORDER BY LastName, FirstName"
            Dim daINV As New OleDb.OleDbDataAdapter(sqlINV, CN.ConnectionString)
            ' With "<ALL>" selected the parameter is "0", so the list holds the "<ALL>" row plus
            ' any investors whose PartnershipID is "0".
            daINV.SelectCommand.Parameters.AddWithValue("@PartnershipID", CStr(lstPartnerships.SelectedValue) & "")
            Dim dsINV As New DataSet("Investors")
            daINV.FillSchema(dsINV, SchemaType.Source, "Investors")
            ' Key 0 is the value GetData reads as "no single investor".
            Dim newRow As DataRow = dsINV.Tables("Investors").NewRow()
            newRow("Key") = 0
            newRow("DisplayName") = "<ALL>"
            dsINV.Tables("Investors").Rows.Add(newRow)
            daINV.Fill(dsINV, "Investors")
            lstInvestors.DataSource = dsINV.Tables("Investors")
            lstInvestors.DisplayMember = "DisplayName"
            lstInvestors.ValueMember = "Key"
            lstInvestors.SelectedIndex = 0
        Catch ex As Exception
            MsgBox("Error reading the investors: " & ex.Message)
        End Try
    End Sub

    Private Sub lstPartnerships_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPartnerships.SelectedIndexChanged
        GetInvestors()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        ' ID keeps the partnership as a string, and Investor holds the investor Key as an integer
        ' that GetData tests against 0.
        ID = lstPartnerships.SelectedValue
        Investor = lstInvestors.SelectedValue
        If GetData() = False Then
            Exit Sub
        End If
        Dim pdoc As New System.Drawing.Printing.PrintDocument
        AddHandler pdoc.PrintPage, AddressOf PrintPage

        ' Totals start from zero so a run cannot carry figures left over from an earlier one.
        TotalCheck = 0
        NumChecks = 0
        TotalWith = 0
        pdoc.Print()
    End Sub

    Function GetData() As Boolean
        Dim dcC As DataColumn
        Dim drC As DataRelation
        Dim dcI As DataColumn
        Dim drI As DataRelation
        Dim sqlPreChecks As String
        Dim prmValue As Object = Nothing

        Try
            ' On the first call daC and dsC are still Nothing, and the empty Catch swallows that
            ' error.
            daC.Dispose()
            dsC.Dispose()
            GC.Collect()
        Catch ex As Exception
        End Try

        sqlPreChecks = "SELECT * FROM PreChecks"
        ' The partnership query is reset to unfiltered each time, so a filter from an earlier run
        ' does not carry over.
        daP.SelectCommand.CommandText = "SELECT * FROM Partnerships"
        daP.SelectCommand.Parameters.Clear()
        ' A chosen investor takes precedence over the partnership; checks are then matched by Key
        ' alone, and all partnerships are loaded.
        If Investor <> 0 Then
            sqlPreChecks = sqlPreChecks & " WHERE Key = ?"
            prmValue = lstInvestors.SelectedValue
        ElseIf ID <> "0" Then
            sqlPreChecks = sqlPreChecks & " WHERE ID = ?"
            prmValue = If(ID, "")
            daP.SelectCommand.CommandText = "SELECT * FROM Partnerships WHERE ID = ?"
            daP.SelectCommand.Parameters.AddWithValue("@ID", If(ID, ""))
        Else
            ' With both lists on "<ALL>", this keeps rows whose ID sorts after three spaces, which
            ' leaves out blank IDs.
            sqlPreChecks = sqlPreChecks & " WHERE ID > '   '"
        End If

        ' Each partnership's checks come together, as PrintPage pages and totals them.
        sqlPreChecks = sqlPreChecks & " ORDER BY ID, CheckNumber"
        daC = New OleDb.OleDbDataAdapter(sqlPreChecks, CN.ConnectionString)
        If prmValue IsNot Nothing Then
            daC.SelectCommand.Parameters.AddWithValue("@Value", prmValue)
        End If

        dsC = New DataSet("Checks")
        Try
            daC.Fill(dsC, "PreChecks")
            If dsC.Tables("PreChecks").Rows.Count = 0 Then
                MsgBox("There are no Pre-Checks that meet the entered parameters.")
                Return False
            End If
        Catch ex As Exception
            MsgBox("There are no Pre-Checks that meet the entered parameters (x).")
            Return False
        End Try

        ' Both relations add foreign-key checks, so every check's ID and Key must match a loaded
        ' partnership and investor, or adding the relation fails.
        daP.Fill(dsC, "Partnerships")
        daI.Fill(dsC, "Investors")

        dcC = dsC.Tables("Partnerships").Columns("ID")
        dcI = dsC.Tables("PreChecks").Columns("ID")
        drC = New DataRelation("CheckPartner", dcC, dcI)
        dsC.Relations.Add(drC)

        dcC = dsC.Tables("Investors").Columns("Key")
        dcI = dsC.Tables("PreChecks").Columns("Key")
        drI = New DataRelation("CheckInvestor", dcC, dcI)
        dsC.Relations.Add(drI)

        Return True
    End Function

    Private Sub cmdDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDisplay.Click
        ID = lstPartnerships.SelectedValue
        Investor = lstInvestors.SelectedValue
        If GetData() = False Then
            Exit Sub
        End If
        Dim pdoc As New System.Drawing.Printing.PrintDocument
        AddHandler pdoc.PrintPage, AddressOf PrintPage
        Dim ppvw As New PrintPreviewDialog

        ppvw.Document = pdoc
        ppvw.Height = Screen.PrimaryScreen.WorkingArea.Height
        ppvw.Width = Screen.PrimaryScreen.WorkingArea.Width

        ' Resets the totals before the preview dialog renders the pages.
        TotalCheck = 0
        NumChecks = 0
        ppvw.ShowDialog()
        ppvw.Dispose() : pdoc.Dispose()
    End Sub

    Sub PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        Dim sInvestor As DataRow
        Dim drC As DataRow = Nothing
        ' If the page size uses hundredths of an inch and ht were 14, a paper height of 1100 gives
        ' 1100/14 - 6 = 72.6, which rounds to y = 73, so rows are drawn while ln < 63; row lines
        ' start at ln 8.
        Dim fnt As Font = New Font("Courier New", 9)
        Dim ht As Single = fnt.GetHeight(ev.Graphics)
        Dim y As Integer = CInt(ev.PageSettings.PaperSize.Height / ht - 6)
        Dim ln As Integer = 8

        Try
            ' The partnership that owns the next row to print supplies the name and ID for this
            ' page's header.
            drC = dsC.Tables("PreChecks").Rows(rw).GetParentRow("CheckPartner")
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try

        xID = CStr(drC("ID"))
        Call header(ev, drC, CInt(2 * ht))
        ' HasMorePages stays True unless the last row is reached, so a page that fills up or ends
        ' at a partnership break is followed by another.
        ev.HasMorePages = True
        While ln < y - 10
            drC = dsC.Tables("PreChecks").Rows(rw)
            ' A new partnership ID closes the current group: totals are printed and the page ends
            ' here, so the next page's header shows the new partnership.
            If CStr(drC("ID")) <> xID Then
                'PrintTotals
                ln = ln + 1
                ev.Graphics.DrawString("TOTALS=>", fnt, Brushes.Black, 500, ln * ht)
                ev.Graphics.DrawString(lpad(CStr(NumChecks), 10), fnt, Brushes.Black, 550, ln * ht)
                ev.Graphics.DrawString(decFormat(TotalWith, 8, 2), fnt, Brushes.Black, 640, ln * ht)
                ev.Graphics.DrawString(decFormat(TotalCheck, 13, 2), fnt, Brushes.Black, 695, ln * ht)
                ' Gross adds the withholding back to the net, e.g. net 760 plus withholding 240
                ' gives 1000, the sum of the Amount values.
                TotalGross = TotalCheck + TotalWith
                ln = ln + 1
                ev.Graphics.DrawString("Total Distribution=>", fnt, Brushes.Black, 550, ln * ht)
                ev.Graphics.DrawString(decFormat(TotalGross, 13, 2), fnt, Brushes.Black, 695, ln * ht)
                ln = ln + 1
                TotalCheck = 0
                NumChecks = 0
                TotalWith = 0
                xID = CStr(drC("ID"))
                ' The row with the new ID is not consumed; rw still points to it, so it becomes
                ' the first row on the next page.
                Exit Sub
            End If
            sInvestor = drC.GetParentRow("CheckInvestor")
            ev.Graphics.DrawString(Trim(Trim(CStr(sInvestor("FirstName"))) & " " & Trim(CStr(sInvestor("LastName")))), fnt, Brushes.Black, 10, ln * ht)
            ev.Graphics.DrawString(CStr(sInvestor("TIN")), fnt, Brushes.Black, 400, ln * ht)
            ev.Graphics.DrawString(CStr(CDate(drC("CheckDate")).Date), fnt, Brushes.Black, 500, ln * ht)
            ev.Graphics.DrawString(lpad(Format(drC("CheckNumber"), "#########0"), 10), fnt, Brushes.Black, 560, ln * ht)
            ' A withholding of zero leaves that column blank, but the net is still printed.
            If CDec(drC("Withholding")) <> 0 Then
                ev.Graphics.DrawString(decFormat(CDec(drC("Withholding")), 8, 2), fnt, Brushes.Black, 640, ln * ht)
            End If
            ' Net is Amount minus Withholding, e.g. 1000 - 240 prints 760.
            ev.Graphics.DrawString(decFormat(CDec(drC("Amount")) - CDec(drC("Withholding")), 13, 2), fnt, Brushes.Black, 695, ln * ht)
            ln = ln + 1
            TotalCheck = TotalCheck + (CDec(drC("Amount")) - CDec(drC("Withholding")))
            NumChecks = NumChecks + 1
            TotalWith = TotalWith + CDec(drC("Withholding"))
            rw = rw + 1
            ' After the last row, the final totals are printed and all cursors and totals are
            ' reset, so the same form can print the report again.
            If rw > dsC.Tables("PreChecks").Rows.Count - 1 Then
                ln = ln + 1
                ev.Graphics.DrawString("TOTALS=>", fnt, Brushes.Black, 500, ln * ht)
                ev.Graphics.DrawString(lpad(CStr(NumChecks), 10), fnt, Brushes.Black, 550, ln * ht)
                ev.Graphics.DrawString(decFormat(TotalWith, 8, 2), fnt, Brushes.Black, 640, ln * ht)
                ev.Graphics.DrawString(decFormat(TotalCheck, 13, 2), fnt, Brushes.Black, 695, ln * ht)
                TotalGross = TotalCheck + TotalWith
                ln = ln + 1
                ev.Graphics.DrawString("Total Distribution=>", fnt, Brushes.Black, 550, ln * ht)
                ev.Graphics.DrawString(decFormat(TotalGross, 13, 2), fnt, Brushes.Black, 695, ln * ht)
                ' Setting ln to y ends the While loop.
                ln = y
                rw = 0
                pg = 0
                TotalCheck = 0
                NumChecks = 0
                TotalWith = 0
                ev.HasMorePages = False
            End If
        End While

    End Sub

    Sub header(ByVal ev As System.Drawing.Printing.PrintPageEventArgs, ByVal dr As DataRow, ByVal y As Integer)
        Dim fnt As Font = New Font("Courier New", 10)

        ' The page number increases on every page drawn, including a new page started after a
        ' partnership break.
        pg = pg + 1
        ' The banner lines sit one font height above and below the title lines at y, and the
        ' column headings are four font heights below y.
        ev.Graphics.DrawString(StrDup(85, "*"), fnt, Brushes.Black, 10, y - fnt.Height)
        ev.Graphics.DrawString("*CO: " & xID, fnt, Brushes.Black, 10, y)
        ev.Graphics.DrawString("PRE CHECK REGISTER", fnt, Brushes.Black, 300, y)
        ev.Graphics.DrawString("DATE " & dtReport.Text, fnt, Brushes.Black, 600, y)
        ev.Graphics.DrawString("*", fnt, Brushes.Black, 732, y)

        ev.Graphics.DrawString("*" & CStr(dr("Name")), fnt, Brushes.Black, 10, y + fnt.Height)
        ev.Graphics.DrawString("PAGE " & pg.ToString, fnt, Brushes.Black, 600, y + fnt.Height)
        ev.Graphics.DrawString("*", fnt, Brushes.Black, 732, y + fnt.Height)
        ev.Graphics.DrawString(StrDup(85, "*"), fnt, Brushes.Black, 10, y + fnt.Height * 2)
        ev.Graphics.DrawString("NAME", fnt, Brushes.Black, 10, y + fnt.Height * 4)
        ev.Graphics.DrawString("SOSEC#", fnt, Brushes.Black, 400, y + fnt.Height * 4)
        ev.Graphics.DrawString("DATE", fnt, Brushes.Black, 520, y + fnt.Height * 4)
        ev.Graphics.DrawString("CHECK#", fnt, Brushes.Black, 585, y + fnt.Height * 4)
        ev.Graphics.DrawString("WITH", fnt, Brushes.Black, 665, y + fnt.Height * 4)
        ev.Graphics.DrawString("NET", fnt, Brushes.Black, 770, y + fnt.Height * 4)

        ln = 7
    End Sub

End Class
