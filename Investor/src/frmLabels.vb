Public Class frmLabels

    Private fnt As New Font("Times New Roman", 9)
    Private lh As Single = fnt.Height               ' Line height for printer font
    Private prdoc As System.Drawing.Printing.PrintDocument
    Private rw As Integer                           ' Row in data set being printed.

    Private da As OleDb.OleDbDataAdapter
    Private dsL As New DataSet("Labels")
    ''' <summary>
    ''' Only indexes 1 to 3 are used, one for each label column.
    ''' </summary>
    Private xAdj(3) As Integer
    Private yAdj As Integer
    Private cX, cY As Integer

    Private Row1, Col1 As Integer

    ''' <summary>Load form controls (populates partnership).  Then populate controls with previously
    ''' selected values, sets control Help values.</summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Dim da As New OleDb.OleDbDataAdapter("SELECT ID, Name FROM Partnerships ORDER BY NAME", CN.ConnectionString)
        Dim dsP As New DataSet("Partners")
        da.Fill(dsP, "Partnerships")

        lstPartnerships.DataSource = dsP.Tables("Partnerships")
        lstPartnerships.DisplayMember = "Name"
        lstPartnerships.ValueMember = "ID"

        ' Retrieve and set position parameters and other settings.
        numTop.Value = Val(GetSetting("DORLELIA Investor", Me.Name, "TopMargin", "0"))
        numCol1.Value = Val(GetSetting("DORLELIA Investor", Me.Name, "Column1", "0"))
        numCol2.Value = Val(GetSetting("DORLELIA Investor", Me.Name, "Column2", "0"))
        numCol3.Value = Val(GetSetting("DORLELIA Investor", Me.Name, "Column3", "0"))

        ProgramHelp.SetShowHelp(Me, True)
        ProgramHelp.SetHelpKeyword(Me, "InvestorLabels.htm")
        ProgramHelp.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
    End Sub
    Public Sub ItemCheck(ByVal lst As CheckedListBox, ByVal c As Boolean)
        'all items in the list to either checked (True) or unchecked (False)

        Dim j As Integer
        For j = 0 To lst.Items.Count - 1
            lst.SetItemChecked(j, c)
        Next

    End Sub

    Private Sub cmdPartSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPartSelect.Click
        ' SetItemChecked raises lstPartnerships_ItemCheck, so the investor query runs once for
        ' each partnership.
        ItemCheck(lstPartnerships, True)
    End Sub

    Private Sub cmdPartnerClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPartnerClear.Click
        ItemCheck(lstPartnerships, False)
    End Sub

    Private Sub lstPartnerships_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lstPartnerships.ItemCheck
        'On Partnership selection, this control gets the investors belonging to the partnership.

        Dim i, ic As Integer
        Dim prms As New ArrayList

        Dim SQLstr As String = "SELECT DisplayName, Key FROM Investors WHERE "

        ic = 0
        For i = 0 To (lstPartnerships.Items.Count - 1)
            ' ItemCheck fires before the check state changes, so the toggled item is judged by
            ' e.NewValue and every other item by GetItemChecked.
            If i = e.Index Then
                If e.NewValue = CheckState.Checked Then
                    ' Setting SelectedIndex makes SelectedValue return this item's ID.
                    lstPartnerships.SelectedIndex = i
                    If ic > 0 Then SQLstr = SQLstr & " OR"
                    SQLstr = SQLstr & " PartnershipID = ?"
                    prms.Add(CStr(lstPartnerships.SelectedValue))
                    ic = ic + 1
                End If
            ElseIf lstPartnerships.GetItemChecked(i) Then
                lstPartnerships.SelectedIndex = i
                If ic > 0 Then SQLstr = SQLstr & " OR"
                SQLstr = SQLstr & " PartnershipID = ?"
                prms.Add(CStr(lstPartnerships.SelectedValue))
                ic = ic + 1
            End If
        Next

        ' Items cannot be cleared while the list is data bound, so the binding is removed first.
        lstInvestors.DataSource = Nothing
        lstInvestors.Items.Clear()                                          ' Clear current investor list
        SQLstr = SQLstr & " ORDER BY PartnershipID, LastName, FirstName"
        Dim da As New OleDb.OleDbDataAdapter(SQLstr, CN.ConnectionString)
        ' OLE DB parameters are positional, so they must be added in the same order as the ?
        ' marks.
        For Each p As Object In prms
            da.SelectCommand.Parameters.AddWithValue("?", p)
        Next
        Dim ds As New DataSet("Investors")
        ' With no partnership checked the WHERE has no condition and Fill throws, which leaves the
        ' investor list empty; any other error is shown.
        Try
            da.Fill(ds, "Investors")                                        ' Retrieve records from query to fill the data set
        Catch ex As Exception
            If ic > 0 Then MsgBox("Error reading the investors: " & ex.Message)
        End Try
        lstInvestors.DataSource = ds.Tables("Investors")                    ' Format list box to display investors
        lstInvestors.DisplayMember = "DisplayName"                          '   displays display name .... (First Name lastname)
        lstInvestors.ValueMember = "Key"                                    ' Saves the investor actual key.
    End Sub

    Private Sub cmdInvestSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInvestSelect.Click
        ItemCheck(lstInvestors, True)
    End Sub

    Private Sub cmdInvestClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInvestClear.Click
        ItemCheck(lstInvestors, False)
    End Sub

    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        ' These keys match the ones read in OnLoad, where "0" is the default.
        SaveSetting("DORLELIA Investor", Me.Name, "TopMargin", numTop.Value)
        SaveSetting("DORLELIA Investor", Me.Name, "Column1", numCol1.Value)
        SaveSetting("DORLELIA Investor", Me.Name, "Column2", numCol2.Value)
        SaveSetting("DORLELIA Investor", Me.Name, "Column3", numCol3.Value)
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Public Sub LabelPosition(ByVal r As Integer, ByVal c As Integer)
        ' Determines the X and Y starting points on the page for the specified row/column of this label.
        ' Removes these values from the controlling values.

        If r = 0 Or c = 0 Then Exit Sub
        ' Columns are 275 units apart and each offset step moves 10 units. For example, c=2 with
        ' xAdj(2)=-3 gives 275-30=245.
        cX = (c - 1) * 275 + xAdj(c) * 10
        ' Rows are 7.14 line heights apart, below a 4-line top, and yAdj moves by whole lines. For
        ' example, r=3 with yAdj=1 gives (2*7.14+4+1)*lh = 19.28*lh.
        cY = (r - 1) * 7.14 * lh + 4 * lh + yAdj * lh
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Dim ds As DataSet
        Dim i As Integer
        Dim pd As New PrintDialog
        Dim prms As New ArrayList

        Try
            ' Fill appends to an existing table, so old rows are cleared to avoid printing them
            ' twice.
            dsL.Clear()
        Catch ex As Exception
        End Try

        prdoc = New System.Drawing.Printing.PrintDocument
        pd.Document = prdoc
        If pd.ShowDialog = DialogResult.Cancel Then
            prdoc.Dispose()
            Exit Sub
        End If

        Dim s As String = "SELECT * FROM Investors"
        ds = New DataSet("Labels")

        ' Checked investors take priority, and the partnership ticks are then ignored.
        If lstInvestors.CheckedItems.Count > 0 Then
            s = s & " WHERE"
            For i = 0 To (lstInvestors.Items.Count - 1)
                If lstInvestors.GetItemChecked(i) Then
                    lstInvestors.SelectedIndex = i
                    ' Each condition ends in " OR", and the last three characters are trimmed
                    ' after the loop.
                    s = s & " Key = ? OR"
                    prms.Add(lstInvestors.SelectedValue)
                End If
            Next

        ElseIf lstPartnerships.CheckedItems.Count = 0 Then
            Beep()
            MsgBox("Nothing selected for prininting.")
            Exit Sub

        Else
            ' Query database for  partnerships (primer).
            s = s & " WHERE"
            For i = 0 To (lstPartnerships.Items.Count - 1)
                If lstPartnerships.GetItemChecked(i) Then
                    lstPartnerships.SelectedIndex = i
                    s = s & " PartnershipID = ? OR"
                    prms.Add(CStr(lstPartnerships.SelectedValue))
                End If
            Next
        End If

        ' Remove last ' OR' and add sort order for investors.
        s = Mid(s, 1, Len(s) - 3) & " ORDER BY LastName, FirstName"

        da = New OleDb.OleDbDataAdapter(s, CN.ConnectionString)
        For Each p As Object In prms
            da.SelectCommand.Parameters.AddWithValue("?", p)
        Next
        If da.Fill(dsL, "Labels") = 0 Then                              ' Retrieve records from query to fill the data set
            MsgBox("There are no investors to print labels for.")
            prdoc.Dispose()
            Exit Sub
        End If

        ' prdoc is new on every print, so the handlers do not pile up.
        AddHandler prdoc.PrintPage, AddressOf PrintPage

        rw = 0
        ' These are zero-based offsets of the first label, and they apply to the first page only.
        Row1 = numRow.Value - 1
        Col1 = NumCol.Value - 1
        xAdj(1) = numCol1.Value
        xAdj(2) = numCol2.Value
        xAdj(3) = numCol3.Value
        yAdj = numTop.Value

        prdoc.Print()

    End Sub

    Public Sub PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Print labels based on the data table containing selected investors.

        Dim r, c As Integer
        r = 1 + Row1
        c = 1 + Col1
        ' This loop prints one page. Setting r to 11 ends it early once the records run out.
        Do While r <= 10
            ' rw carries over between PrintPage calls and is reset only in cmdPrint_Click.
            ' Rows(rw) needs at least one selected record, which cmdPrint_Click makes sure of.
            Dim dr As DataRow = dsL.Tables("Labels").Rows(rw)
            LabelPosition(r, c)         ' Calculates the X and Y on the page.

            Dim prnt1, prnt2 As String
            prnt2 = ""
            prnt1 = Trim(dr("FirstName")) & " " & Trim(dr("LastName"))

            ' Long names are split at the last space. A name with no space is cut into
            ' 32-character pieces.
            If prnt1.Length > 32 Then               ' Allow for 32 character line
                Dim i As Integer                    ' split the text text line.
                For i = prnt1.Length To 1 Step -1
                    If Mid(prnt1, i, 1) = " " Then
                        prnt2 = Mid(prnt1, i + 1)
                        prnt1 = Mid(prnt1, 1, i - 1)
                        Exit For
                    End If
                Next
                ' If the loop finds no space, it runs to the end and i finishes at 0.
                If i = 0 Then                           ' If no space in line then split it
                    prnt2 = Mid(prnt1, 33)              ' Retrun last 32 characters to line 2.
                    prnt1 = Mid(prnt1, 1, 32)           '   and the first 32 to line 1.
                End If
            End If

            ' Print first name and last name plus any sequence to the label.
            e.Graphics.DrawString(prnt1, fnt, Brushes.Black, cX, cY)
            If Trim(prnt2) <> "" Then
                ' Every printed line moves the label down one whole line height.
                cY += CInt(lh)
                e.Graphics.DrawString(prnt2, fnt, Brushes.Black, cX, cY)
            End If

            ' Print the address.
            If Trim(dr("Address1") & "") <> "" Then
                cY += CInt(lh)
                e.Graphics.DrawString(dr("Address1"), fnt, Brushes.Black, cX, cY)
            End If
            If Trim(dr("Address2") & "") <> "" Then
                cY += CInt(lh)
                e.Graphics.DrawString(dr("Address2"), fnt, Brushes.Black, cX, cY)
            End If
            If Trim(dr("Address3") & "") <> "" Then
                cY += CInt(lh)
                e.Graphics.DrawString(dr("Address3"), fnt, Brushes.Black, cX, cY)
            End If
            cY += CInt(lh)
            e.Graphics.DrawString(Trim(dr("City") & "") & ", " & dr("State") & " " & dr("Zip") & "     " & dr("PartnershipID"), _
                                   fnt, Brushes.Black, cX, cY)

            c = c + 1                                           ' Increment to next column.
            If c > 3 Then                                       ' If attempt to print past end of page
                r = r + 1                                       '  then to next page.
                c = 1
            End If

            ' HasMorePages stays True until the last record, so PrintPage is called again for the
            ' next sheet.
            e.HasMorePages = True                               ' Specify there is at least 1 page.
            rw = rw + 1                                         ' Increment record counter.
            If rw > dsL.Tables("Labels").Rows.Count - 1 Then    ' Limit by the records available.
                r = 11
                e.HasMorePages = False
            End If

            ' After the first label, later labels and pages start at row 1, column 1.
            Row1 = 0
            Col1 = 0

        Loop
    End Sub
End Class
