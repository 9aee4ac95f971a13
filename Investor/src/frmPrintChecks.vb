' Prints the pending checks in the PreChecks table onto check stock, and lets the user go on to
' post them. Loading the form only confirms that checks exist and shows the first check number.
' cmdPrint_Click sets the page orientation and the first-page count, then PrintChecks reloads
' PreChecks, Partnerships and Investors into the shared dataset, links them and starts the print
' job. PrintPage runs once per page, drawing checks from the shared row cursor rw. When the first
' page is short, a second portrait job prints the remaining checks three to a page.
Imports System.ComponentModel
Imports System.Drawing.Printing

Public Class frmPrintChecks

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Partner As String
    ''' <summary>
    ''' Seven address slots, 0 to 6: the payee name, up to five address lines, and the city, state
    ''' and zip line.
    ''' </summary>
    Private Investor(6) As String
    ''' <summary>
    ''' rw is the index of the next PreChecks row to print, kept across PrintPage calls and across
    ''' both print jobs.
    ''' </summary>
    Private Amount As Decimal, rw As Integer, Period As String, Message As String
    ''' <summary>
    ''' Checks is the number of checks to draw on the page now printing.
    ''' </summary>
    Private CheckDate As Date, Checks As Integer

    'create adapters to fill dataset
    Private daC As New System.Data.OleDb.OleDbDataAdapter( _
    "SELECT * FROM PreChecks WHERE ID > '   ' ORDER BY CheckNumber", Main.CN.ConnectionString)
    Private daP As New System.Data.OleDb.OleDbDataAdapter()
    Private daI As New System.Data.OleDb.OleDbDataAdapter()

    Private ds As New DataSet("Checks")
    Private prdoc As New System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Subtracted from every drawn coordinate; 23 while the landscape first page prints, 0
    ''' afterwards.
    ''' </summary>
    Private fy, fx As Single
    ''' <summary>
    ''' True only while the short first page prints as its own job, so that job stops once its
    ''' checks are drawn.
    ''' </summary>
    Private firstpageshort As Boolean

    'procedures to print payit checks

    Private Sub frmPrintChecks_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Height = 192
        Width = 304

        'get check layout info from registry
        GetCheckPos()

        numChecks.Value = 3
        ' This fill only tests for pending checks; the table is cleared below because PrintChecks
        ' reloads everything before printing.
        If daC.Fill(ds, "PreChecks") <= 0 Then
            MsgBox("There are no checks to be printed.")
            Me.Close()
        Else
            ' The query orders by CheckNumber, so row 0 holds the lowest check number.
            txtCheck.Text = CStr(ds.Tables("PreChecks").Rows(0).Item("CheckNumber"))
            daC.Dispose() : ds.Clear()
        End If
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        If MsgBox("Are you ready to print checks?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            'define weather 3 or 1 checks will be printed on first page

            Checks = CInt(numChecks.Value)
            ' A count under three goes on a landscape first page; for example, 1 prints one check,
            ' and a second job then prints the rest.
            If Checks < 3 Then
                'page set to landscape
                prdoc.DefaultPageSettings.Landscape = True
                firstpageshort = True
                fy = 23.0 : fx = 23.0
                MsgBox("Place the first page of checks in the printer tray, face up with the top to the right.")

            Else
                'no change to page orientation
                prdoc.DefaultPageSettings.Landscape = False
                firstpageshort = False
            End If
            PrintChecks()

        End If
    End Sub

    Private Sub cmdPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPost.Click
        If MsgBox("Are you sure that you want to post the checks to the master file?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim f As frmPostChecks
            f = New frmPostChecks
            f.ShowDialog()
        End If
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Nothing is read or printed unless the print dialog returns OK; the dialog's choices apply to
    ''' prdoc for both jobs.
    ''' </summary>
    Public Sub PrintChecks()
        Dim colChk As DataColumn, colI As DataColumn, colP As DataColumn
        Dim relChk As DataRelation, relI As DataRelation, cRows As Integer
        Dim pd As New PrintDialog With {.Document = prdoc}
        If pd.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' prdoc lives as long as the form, so a handler from an earlier print is removed first.
        RemoveHandler prdoc.PrintPage, AddressOf PrintPage
        AddHandler prdoc.PrintPage, AddressOf PrintPage
        daC = New System.Data.OleDb.OleDbDataAdapter( _
        "SELECT * FROM PreChecks WHERE ID > '   ' ORDER BY CheckNumber", Main.CN.ConnectionString)
        daP = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM Partnerships", Main.CN.ConnectionString)
        daI = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM Investors", Main.CN.ConnectionString)

        'open datatables, anew on each print, without the tables and relations of an earlier one
        ds.Reset()
        Try
            daC.Fill(ds, "PreChecks")
            daP.Fill(ds, "Partnerships")
            daI.Fill(ds, "Investors")
        Catch ex As Exception
            MsgBox("Error reading Check tables: " & ex.Message)
            Exit Sub
        End Try

        'set keys
        colChk = ds.Tables("PreChecks").Columns("ID")
        colP = ds.Tables("Partnerships").Columns("ID")

        ' Adding this relation makes Partnerships.ID unique and requires every check ID to match a
        ' partnership, so Relations.Add throws on a duplicate or unmatched ID.
        relChk = New DataRelation("CheckPartner", colP, colChk)

        'set relation between checks and partnership
        ds.Relations.Add(relChk)
        colChk = ds.Tables("PreChecks").Columns("Key")
        colI = ds.Tables("Investors").Columns("Key")

        ' The same rule holds here: Investors.Key must be unique and every check Key must match an
        ' investor.
        relI = New DataRelation("CheckInvestor", colI, colChk)

        'set relation between checks and investor
        ds.Relations.Add(relI)

        cRows = ds.Tables("PreChecks").Rows.Count
        ' The progress bar counts checks, and rw restarts at the first row for this print.
        ProgressBar1.Value = 0 : ProgressBar1.Maximum = cRows : rw = 0
        prdoc.Print()
        ' Rows left after the short first job are printed in a second job.
        If firstpageshort And rw <= ds.Tables("Prechecks").Rows.Count - 1 Then
            'print the rest of the checks
            MsgBox("Place remaining checks in printer tray, face up with the top toward printer.")
            Checks = 3 : firstpageshort = False
            'page orientation set to portrait
            prdoc.DefaultPageSettings.Landscape = False
            fy = 0.0 : fx = 0.0
            prdoc.Print()
        End If
    End Sub

    ''' <summary>
    ''' Draws up to Checks checks on a page, each 18.45 font heights below the last, and reads its
    ''' data from the dataset and rw that PrintChecks set up.
    ''' </summary>
    Public Sub PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim rowC, rowP, rowI As DataRow, i As Integer
        Dim fntHead As New Font("Times New Roman", 12)
        Dim fntSmall As New Font("Times New Roman", 10)
        Dim fntMedium As New Font("Times New Roman", 11)
        Dim ch, r As Integer, PayeeName As String, iy As Single, x As String
        ch = fntHead.Height

        ' r counts the checks still to draw on this page; iy is the current check's vertical
        ' offset in font heights.
        r = Checks : iy = 0.0
        'rowI contains name and address info for the checks
        While r > 0
            rowC = ds.Tables("PreChecks").Rows(rw)

            rowP = rowC.GetParentRow("CheckPartner")
            Partner = CStr(rowP.Item("Name")) 'name of partnership

            rowI = rowC.GetParentRow("CheckInvestor")
            PayeeName = CStr(rowC.Item("Name"))

            'rows for multiline address label
            i = 0 : Array.Clear(Investor, 0, UBound(Investor) + 1)
            ' MailToFlag picks the mailing fields, written last name first, over the regular
            ' address fields.
            If CBool(rowI.Item("MailToFlag")) Then
                Investor(i) = Trim(CStr(rowI.Item("mLastName"))) & " " & Trim(CStr(rowI.Item("mFirstName")))
                i = i + 1
                If Trim(rowI.Item("mAddress1") & "") <> "" Then Investor(i) = Trim(CStr(rowI.Item("mAddress1"))) : i = i + 1
                If Trim(rowI.Item("mAddress2") & "") <> "" Then Investor(i) = Trim(CStr(rowI.Item("mAddress2"))) : i = i + 1
                If Trim(rowI.Item("mAddress3") & "") <> "" Then Investor(i) = Trim(CStr(rowI.Item("mAddress3"))) : i = i + 1
                If Trim(rowI.Item("mAddress4") & "") <> "" Then Investor(i) = Trim(CStr(rowI.Item("mAddress4"))) : i = i + 1
                If Trim(rowI.Item("mAddress5") & "") <> "" Then Investor(i) = Trim(CStr(rowI.Item("mAddress5"))) : i = i + 1
                ' With a blank city the slot is still Nothing, so the line becomes just state and
                ' zip; the slot is at most 6, since at most five address lines come before it.
                If Trim(rowI.Item("mCity") & "") <> "" Then Investor(i) = Trim(CStr(rowI.Item("mCity"))) & ", "
                Investor(i) = Investor(i) & CStr(rowI.Item("mState")) & " " & CStr(rowI.Item("mZip"))
            Else
                Investor(i) = Trim(CStr(rowI.Item("FirstName"))) & " " & Trim(CStr(rowI.Item("LastName")))
                i = i + 1
                If Trim(rowI.Item("Address1") & "") <> "" Then Investor(i) = Trim(CStr(rowI.Item("Address1"))) : i = i + 1
                If Trim(rowI.Item("Address2") & "") <> "" Then Investor(i) = Trim(CStr(rowI.Item("Address2"))) : i = i + 1
                If Trim(rowI.Item("Address3") & "") <> "" Then Investor(i) = Trim(CStr(rowI.Item("Address3"))) : i = i + 1
                If Trim(rowI.Item("Address4") & "") <> "" Then Investor(i) = Trim(CStr(rowI.Item("Address4"))) : i = i + 1
                If Trim(rowI.Item("Address5") & "") <> "" Then Investor(i) = Trim(CStr(rowI.Item("Address5"))) : i = i + 1
                If Trim(rowI.Item("City") & "") <> "" Then Investor(i) = Trim(CStr(rowI.Item("City"))) & ", "
                Investor(i) = Investor(i) & CStr(rowI.Item("State")) & " " & CStr(rowI.Item("Zip"))
            End If

            ' The printed amount is net of withholding.
            Amount = CDec(rowC.Item("Amount")) - CDec(rowC.Item("Withholding")) 'amount of distribution
            Period = CStr(rowC.Item("Period"))
            ' A blank Period falls back to CheckMemo, and a null memo gives an empty memo line.
            If Trim(Period) = "" Then Period = CStr(IIf(IsDBNull(rowC.Item("CheckMemo")), "", rowC.Item("CheckMemo")))
            Try : Message = CStr(rowC.Item("Message")) : Catch : End Try
            CheckDate = CDate(rowC.Item("CheckDate")).Date

            ProgressBar1.Value += 1 : rw += 1
            ' The FOR- and partnership lines are shifted by only fx/2.5 horizontally.
            e.Graphics.DrawString("FOR-", fntHead, Brushes.Black, posForX - fx / 2.5, iy * ch + posForY - fy)
            e.Graphics.DrawString(Partner, fntHead, Brushes.Black, posForX - fx / 2.5, iy * ch + posForY + ch - fy)
            e.Graphics.DrawString(CStr(CheckDate), fntHead, Brushes.Black, posDateX - fx, iy * ch + posDateY - fy)
            e.Graphics.DrawString(PayeeName, fntSmall, Brushes.Black, posPayeeX - fx, iy * ch + posPayeeY - fy)
            ' The asterisks are literal, so 1234.5 prints as **1,234.50.
            e.Graphics.DrawString(Format(Amount, "**###,###,##0.00"), fntHead, Brushes.Black, posAmountX - fx, iy * ch + posAmountY - fy)
            ' Outside demo mode, the cents come from the fraction: for 1234.56, (1234.56 - 1234) *
            ' 100 = 56 gives " 56/100****" after the NumberToAlpha text.
            If DEMO Then
                x = "D E M O * V O I D * D E M O * V O I D"
            Else : x = "****" & Trim(NumberToAlpha(Amount)) : x = x & " " & Format((Amount - Fix(Amount)) * 100, "00") & "/100****"
            End If

            e.Graphics.DrawString(x, fntHead, Brushes.Black, posAlphaX - fx, iy * ch + posAlphaY - fy)

            'print payee name and address
            For i = 0 To UBound(Investor)
                ' Each address line sits one font height below the one before, moved down with the
                ' check by iy.
                e.Graphics.DrawString(Investor(i), fntMedium, Brushes.Black, posAddressX - fx, i * ch + posAddressY + iy * ch - fy)
            Next

            'print memo line
            e.Graphics.DrawString(Period, fntHead, Brushes.Black, posMemoX - fx, iy * ch + posMemoY - fy)
            'code to detect printing of more than one page
            r -= 1 : iy += 18.45
            ' A full page with rows still left keeps HasMorePages True, so the next PrintPage call
            ' carries on from rw.
            e.HasMorePages = True
            ' For example, with 5 checks at three per page, page one ends with rw = 3; on page two
            ' rw reaches 5 with r = 1, which sets r to 0 and ends the job.
            If rw > ds.Tables("Prechecks").Rows.Count - 1 Or (firstpageshort And r = 0) Then r = 0 : e.HasMorePages = False
        End While
        ' Pages after the first always take three checks, whatever count the first page used.
        Checks = 3
        fntHead.Dispose() : fntSmall.Dispose() : fntMedium.Dispose()
    End Sub


End Class
