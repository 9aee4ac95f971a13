' Prints or previews a landscape check register for a chosen date range, narrowed to one
' partnership or one investor when one is picked. Load fills the partnership list, and each
' partnership selection refills the investor list. Print and Display read both selections, GetData
' loads the matching checks with their partnership and investor rows into dsC and links them by
' relations, and the PrintDocument then calls PrintPage once per page. PrintPage walks the checks
' through the shared row index rw, the page counter pg and the running totals, which persist
' across pages and are cleared only after the last check is drawn.
Imports System.Data.OleDb
Imports System.Drawing.Printing

Partial Public Class frmCheckRegister

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Reused by GetData, which rewrites its command text and parameters for each report run.
    ''' </summary>
    Dim daP As New OleDbDataAdapter("SELECT * FROM Partnerships ORDER BY Name", CN.ConnectionString)
    ''' <summary>
    ''' Loads every investor; GetData fills it into dsC so checks can reach their investor rows.
    ''' </summary>
    Dim daI As New OleDbDataAdapter("SELECT * FROM Investors ORDER BY PartnershipID, LastName, FirstName", CN.ConnectionString)
    Dim daC As OleDbDataAdapter
    Dim dsC As DataSet
    Dim ID As String
    ''' <summary>
    ''' Index into dsC's Checks table that PrintPage carries from page to page; it returns to 0
    ''' after the last row is drawn.
    ''' </summary>
    Dim rw As Integer = 0
    Dim ln As Integer
    Dim pg As Integer = 0
    Dim Investor As Integer
    ''' <summary>
    ''' Per-partnership sums of net amount, check count and withholding, kept across pages until the
    ''' partnership's totals are printed.
    ''' </summary>
    Dim TotalCheck As Decimal
    ''' <summary>
    ''' Partnership ID of the block PrintPage is drawing, used to spot where the next partnership's
    ''' checks begin.
    ''' </summary>
    Dim xID As String
    Dim NumChecks As Integer
    Dim TotalWith, TotalGross As Decimal

#Region "Events"

    Private Sub frmCheckRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dsP As New DataSet("Partnerships")
        Dim drP As DataRow

        ' Only the schema is loaded first, so the "<ALL>" row with ID 0 is added before the real
        ' rows and lands at index 0.
        daP.FillSchema(dsP, SchemaType.Mapped, "Partnerships")

        drP = dsP.Tables("Partnerships").NewRow
        drP("ID") = 0
        drP("Name") = "<ALL>"
        dsP.Tables("Partnerships").Rows.Add(drP)

        daP.Fill(dsP, "Partnerships")

        lstPartnerships.BeginUpdate()
        ' The members come first, so the selection change that binding raises already has the ID.
        lstPartnerships.DisplayMember = "Name"
        lstPartnerships.ValueMember = "ID"
        lstPartnerships.DataSource = dsP.Tables("Partnerships")
        lstPartnerships.SelectedIndex = 0
        lstPartnerships.EndUpdate()

        RecallForm(Me)
        ProgramHelp.SetShowHelp(Me, True)
        ProgramHelp.SetHelpKeyword(Me, "CheckRegister.htm")
        ProgramHelp.SetHelpNavigator(Me, HelpNavigator.Topic)
    End Sub

    ''' <summary>
    ''' Rebuilds the investor list for the selected partnership, with an "&lt;ALL&gt;" entry keyed 0
    ''' placed first; errors are only shown in a message box.
    ''' </summary>
    Public Sub GetInvestors()
        Try
            Dim Command As String = "SELECT Key, DisplayName FROM Investors WHERE PartnershipID = ? ORDER BY LastName, FirstName"
            Dim daI As New OleDbDataAdapter(Command, CN.ConnectionString)
            Dim dsI As New DataSet("Investors")
            Dim drI As DataRow

            ' OLE DB binds the single ? marker by position, so this parameter's name is not used
            ' for matching.
            daI.SelectCommand.Parameters.AddWithValue("PartnershipID", CStr(lstPartnerships.SelectedValue))

            daI.FillSchema(dsI, SchemaType.Mapped, "Investors")

            drI = dsI.Tables("Investors").NewRow
            drI("Key") = 0
            drI("DisplayName") = "<ALL>"
            dsI.Tables("Investors").Rows.Add(drI)

            daI.Fill(dsI, "Investors")

            lstInvestors.DataSource = dsI.Tables("Investors")
            lstInvestors.DisplayMember = "DisplayName"
            lstInvestors.ValueMember = "Key"
            lstInvestors.SelectedIndex = 0
        Catch ex As Exception
            MsgBox("Error reading the investors: " & ex.Message)
        End Try
    End Sub

    Private Sub lstPartnerships_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPartnerships.SelectedIndexChanged
        ' Each partnership choice refills the investors, so the investor list always belongs to
        ' the current partnership.
        GetInvestors()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Close()
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        ' Investor 0 and ID "0" stand for the "<ALL>" entries and tell GetData not to filter on
        ' that field.
        ID = CStr(lstPartnerships.SelectedValue)
        Investor = CInt(lstInvestors.SelectedValue)
        If GetData() = False Then
            Return
        End If

        Dim ps As New PrintDocument
        AddHandler ps.PrintPage, AddressOf Me.PrintPage

        ps.DefaultPageSettings.Landscape = True
        ' Totals are zeroed before printing; rw and pg are expected to be zero already from the
        ' end of the previous run.
        TotalCheck = 0
        NumChecks = 0
        TotalWith = 0
        ps.Print()
    End Sub

    ''' <summary>
    ''' Loads the checks for the current selection into a new dsC and returns False, after telling
    ''' the user, when none match or the query fails.
    ''' </summary>
    Public Function GetData() As Boolean
        Dim dc As DataColumn
        Dim dr As DataRelation
        Dim drI As DataRelation
        Dim Command As String

        Try
            ' On the first run daC is Nothing, so Dispose throws and the empty Catch simply moves
            ' on.
            daC.Dispose()
            dsC.Dispose()
            GC.Collect()
        Catch ex As Exception
        End Try

        Command = "SELECT * FROM Checks WHERE CheckDate BETWEEN ? AND ?"

        daP.SelectCommand.CommandText = "SELECT * FROM Partnerships"
        daP.SelectCommand.Parameters.Clear()
        ' A chosen investor overrides the partnership: only Key is filtered and all partnerships
        ' are loaded, so every check keeps a parent row.
        If Investor <> 0 Then
            Command = Command & " AND Key = ?"
        Else
            If ID <> "0" Then
                Command = Command & " AND ID = ?"
                daP.SelectCommand.CommandText = "SELECT * FROM Partnerships WHERE ID = ?"
                daP.SelectCommand.Parameters.AddWithValue("ID", ID)
            End If
        End If

        ' Each partnership's checks come together, as PrintPage pages and totals them.
        Command &= " ORDER BY ID, CheckNumber"
        daC = New OleDbDataAdapter(Command, CN.ConnectionString)
        ' Parameters are added in the same order as the ? markers: from date, to date, then Key or
        ' ID.
        daC.SelectCommand.Parameters.AddWithValue("FromDate", dtFrom.Value.Date)
        ' Pushing the end to 23:59:59 keeps checks written at any time on the To day; a To date at
        ' midnight alone would drop them.
        daC.SelectCommand.Parameters.AddWithValue("ToDate", dtTo.Value.Date.Add(New TimeSpan(23, 59, 59)))
        If Investor <> 0 Then
            daC.SelectCommand.Parameters.AddWithValue("Key", Investor)
        ElseIf ID <> "0" Then
            daC.SelectCommand.Parameters.AddWithValue("ID", ID)
        End If
        dsC = New DataSet("Checks")

        Try
            daC.Fill(dsC, "Checks")
            If dsC.Tables("Checks").Rows.Count = 0 Then
                MsgBox("There are no Checks that meet the entered parameters.")
                Return False
            End If
        Catch ex As Exception
            MsgBox("There are no Checks that meet the entered parameters (x).")
            Return False
        End Try

        daP.Fill(dsC, "Partnerships")
        daI.Fill(dsC, "Investors")

        dc = dsC.Tables("Partnerships").Columns("ID")   ' Relationship Parent Column
        ' Links each check to its partnership; PrintPage reads the heading name and the page
        ' breaks through this relation.
        dr = New DataRelation("CheckPartner", dc, dsC.Tables("Checks").Columns("ID"))
        dsC.Relations.Add(dr)

        dc = dsC.Tables("Investors").Columns("Key")   ' Relationship Parent Column
        drI = New DataRelation("CheckInvestor", dc, dsC.Tables("Checks").Columns("Key"))
        ' Constraint enforcement is turned off before the investor relation is added, and a
        ' failure to add it is only reported; GetParentRow then throws in PrintPage, which falls
        ' back to the "NOT FOUND" text.
        dsC.EnforceConstraints = False

        Try
            dsC.Relations.Add(drI)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Return True
    End Function

    Private Sub cmdDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDisplay.Click
        ID = CStr(lstPartnerships.SelectedValue)             ' get form values
        Investor = CInt(lstInvestors.SelectedValue)

        If GetData() = False Then
            Return
        End If

        '   format print document

        Dim ps As New PrintDocument
        AddHandler ps.PrintPage, AddressOf Me.PrintPage
        ps.DefaultPageSettings.Landscape = True

        Dim Preview As New PrintPreviewDialog
        Preview.Document = ps
        ' The preview window is sized to the primary screen's working area.
        Preview.Height = Screen.PrimaryScreen.WorkingArea.Height
        Preview.Width = Screen.PrimaryScreen.WorkingArea.Width

        TotalCheck = 0
        NumChecks = 0
        TotalWith = 0
        Preview.ShowDialog()
        Preview.Dispose() : ps.Dispose()
    End Sub

    ''' <summary>
    ''' Draws one page: a heading for the current partnership, then check lines until the page
    ''' fills, the partnership changes or the checks run out.
    ''' </summary>
    Public Sub PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)      ' as specified in the AddHandler calls above
        Dim dr, drI As DataRow
        Dim fnt As Font = New Font("Courier New", 9)
        Dim firstName, tin As String
        Dim lineHeight As Single = fnt.GetHeight(ev.Graphics)
        Dim lines As Integer = CInt(ev.PageSettings.PaperSize.Height / lineHeight - 6)
        Dim desLine As Integer
        Dim lastName As String

        desLine = 8

        Try
            ' The heading uses the partnership row that owns the check at rw, which is the first
            ' check on this page.
            dr = dsC.Tables("Checks").Rows(rw).GetParentRow("CheckPartner")
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try

        xID = CStr(dr("ID"))

        '   Draw report heading

        header(ev, dr, fnt.GetHeight(ev.Graphics) * 2)
        ' Set before the loop so a page that ends by filling up or by a partnership change asks
        ' for another page.
        ev.HasMorePages = True

        While desLine < lines - 16
            dr = dsC.Tables("Checks").Rows(rw)
            ' A new partnership ends the page: its totals print here, the sums reset, and the next
            ' call starts a fresh heading with the new partnership.
            If CStr(dr("ID")) <> xID Then
                desLine += 1
                ev.Graphics.DrawString("TOTALS=>", fnt, Brushes.Black, 500, desLine * lineHeight)
                ev.Graphics.DrawString(lpad(CStr(NumChecks), 10), fnt, Brushes.Black, 550, desLine * lineHeight)
                ev.Graphics.DrawString(decFormat(TotalWith, 8, 2), fnt, Brushes.Black, 640, desLine * lineHeight)
                ev.Graphics.DrawString(decFormat(TotalCheck, 13, 2), fnt, Brushes.Black, 695, desLine * lineHeight)
                ' Gross is net plus withholding, so for checks of 100 with 10 withheld it adds 90
                ' and 10 back to 100.
                TotalGross = TotalCheck + TotalWith
                desLine += 1
                ev.Graphics.DrawString("Total Distribution=>", fnt, Brushes.Black, 550, desLine * lineHeight)
                ev.Graphics.DrawString(decFormat(TotalGross, 13, 2), fnt, Brushes.Black, 695, desLine * lineHeight)
                desLine += 1
                TotalCheck = 0
                NumChecks = 0
                TotalWith = 0
                xID = CStr(dr("ID"))
                fnt.Dispose()
                Return
            End If

            Try
                ' If the check's Key has no investor row, the catch prints the key with "NOT
                ' FOUND" and an empty TIN instead.
                drI = dr.GetParentRow("CheckInvestor")
                firstName = Trim(CStr(drI("FirstName")))
                lastName = Trim(CStr(drI("LastName")))
                tin = CStr(drI("TIN"))
            Catch ex As Exception
                firstName = "<KEY: " & CStr(dr("Key"))
                lastName = " - NOT FOUND>"
                tin = ""
            End Try

            ' Trim drops the spare space when either name part is empty.
            ev.Graphics.DrawString(Trim(firstName & " " & lastName), fnt, Brushes.Black, 10, desLine * lineHeight)
            ev.Graphics.DrawString(tin, fnt, Brushes.Black, 400, desLine * lineHeight)

            ev.Graphics.DrawString(CStr(CDate(dr("CheckDate")).Date), fnt, Brushes.Black, 500, desLine * lineHeight)  ' Payment Date
            ev.Graphics.DrawString(lpad(Format(dr("CheckNumber"), "#########0"), 10), fnt, Brushes.Black, 560, desLine * lineHeight) ' CheckNo
            If CDec(dr("Withholding")) <> 0 Then
                ev.Graphics.DrawString(decFormat(CDec(dr("Withholding")), 8, 2), fnt, Brushes.Black, 640, desLine * lineHeight)
            End If

            ' The printed amount is net of withholding.
            ev.Graphics.DrawString(decFormat(CDec(dr("Amount")) - CDec(dr("Withholding")), 13, 2), fnt, Brushes.Black, 695, desLine * lineHeight)
            ' Replacement notes are shown in a smaller font to the right for checks that were
            ' replaced or replace another.
            If CBool(dr("Replaced")) Or CInt(dr("Replacing")) <> 0 Then
                Dim fntMemo As New Font("Courier New", 7)
                ev.Graphics.DrawString(CStr(dr("CheckMemo")), fntMemo, Brushes.Black, 825, desLine * lineHeight)
                fntMemo.Dispose()
            End If
            desLine += 1

            ' Replaced checks stay listed but are left out of the count and all totals.
            If Not CBool(dr("Replaced")) Then     ' only add if not replaced
                TotalCheck += (CDec(dr("Amount")) - CDec(dr("Withholding")))
                NumChecks += 1
                TotalWith += CDec(dr("Withholding"))
            End If

            rw += 1
            ' After the last check the final partnership's totals print, desLine = lines ends the
            ' loop, and rw, pg and the totals reset so the next Print or Display starts from row 0
            ' on page 1.
            If rw > dsC.Tables("Checks").Rows.Count - 1 Then
                desLine += 1
                ev.Graphics.DrawString("TOTALS=>", fnt, Brushes.Black, 500, desLine * lineHeight)
                ev.Graphics.DrawString(lpad(CStr(NumChecks), 10), fnt, Brushes.Black, 550, desLine * lineHeight)
                ev.Graphics.DrawString(decFormat(TotalWith, 8, 2), fnt, Brushes.Black, 640, desLine * lineHeight)
                ev.Graphics.DrawString(decFormat(TotalCheck, 13, 2), fnt, Brushes.Black, 695, desLine * lineHeight)
                TotalGross = TotalCheck + TotalWith
                desLine += 1
                ev.Graphics.DrawString("Total Distribution=>", fnt, Brushes.Black, 550, desLine * lineHeight)
                ev.Graphics.DrawString(decFormat(TotalGross, 13, 2), fnt, Brushes.Black, 695, desLine * lineHeight)
                desLine = lines
                rw = 0
                pg = 0
                TotalCheck = 0
                NumChecks = 0
                TotalWith = 0
                ev.HasMorePages = False
            End If
        End While
        fnt.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the boxed heading with partnership ID, name, report date and page number, then the
    ''' column titles four lines below y.
    ''' </summary>
    Sub header(ByVal ev As PrintPageEventArgs, ByVal dr As DataRow, ByVal y As Integer) ' and print the report header
        Dim fnt As Font = New Font("Courier New", 10)

        ' Pages count up across partnerships within one run and are reset only by PrintPage after
        ' the last check.
        pg += 1
        ev.Graphics.DrawString(StrDup(85, "*"), fnt, Brushes.Black, 10, y - fnt.Height)
        ev.Graphics.DrawString("*CO: " & xID, fnt, Brushes.Black, 10, y)
        ev.Graphics.DrawString("CHECK REGISTER", fnt, Brushes.Black, 300, y)
        ev.Graphics.DrawString("DATE " & dtReport.Text, fnt, Brushes.Black, 600, y)
        ev.Graphics.DrawString("*", fnt, Brushes.Black, 732, y)
        ev.Graphics.DrawString("*" & CStr(dr("Name")), fnt, Brushes.Black, 10, y + fnt.Height)
        ev.Graphics.DrawString("PAGE " & pg.ToString(), fnt, Brushes.Black, 600, y + fnt.Height)
        ev.Graphics.DrawString("*", fnt, Brushes.Black, 732, y + fnt.Height)
        ev.Graphics.DrawString(StrDup(85, "*"), fnt, Brushes.Black, 10, y + (fnt.Height * 2))
        ev.Graphics.DrawString("NAME", fnt, Brushes.Black, 10, y + (fnt.Height * 4))
        ev.Graphics.DrawString("SOSEC#", fnt, Brushes.Black, 400, y + (fnt.Height * 4))
        ev.Graphics.DrawString("DATE", fnt, Brushes.Black, 520, y + (fnt.Height * 4))
        ev.Graphics.DrawString("CHECK#", fnt, Brushes.Black, 585, y + (fnt.Height * 4))
        ev.Graphics.DrawString("WITH", fnt, Brushes.Black, 665, y + (fnt.Height * 4))
        ev.Graphics.DrawString("NET", fnt, Brushes.Black, 770, y + (fnt.Height * 4))
        fnt.Dispose()
        ln = 7
    End Sub

    Private Sub frmCheckRegister_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Pairs with the RecallForm call in Load; both are given this form.
        StoreForm(Me)
    End Sub

#End Region

End Class
