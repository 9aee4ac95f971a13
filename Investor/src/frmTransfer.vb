' Moves one investor's partnership share to up to ten other investors in the same partnership. On
' load, the form reads the original investor's row by `key` and fills every investor combo box
' with that partnership's investors. Choosing investors splits the original percent and
' distribution evenly across the numbered rows; CalcTotals then sums what the boxes show. Save
' only proceeds when those sums equal the original amounts. It adds each row's share to the chosen
' investor's record, or zeroes and closes out the original record when the original investor is
' not among the recipients.
Partial Class frmTransfer
    ''' <summary>
    ''' Must be set before the form is shown, because Load selects the original investor's row with
    ''' it and reads Rows(0) without checking that a row came back.
    ''' </summary>
    Public key As Integer
    ''' <summary>
    ''' Slots 1 to 10 hold the text chosen in lstNew_1 to lstNew_10, so cmdADD_Click can reselect
    ''' each choice after the lists are refilled; slot 0 is not used.
    ''' </summary>
    Dim inv(10) As String
    Dim ID As String
    Dim changed As Boolean = False
    ''' <summary>
    ''' Original amounts taken from the loaded row; CalcSplits divides them and cmdSAVE_Click
    ''' compares the totals against them.
    ''' </summary>
    Dim tPCT As Decimal 'TOTAL PERCENT
    Dim tDIST As Decimal 'TOTAL DISTRIBUTION
    ''' <summary>
    ''' Sums of the displayed percent and distribution boxes, set only by CalcTotals; cmdSAVE_Click
    ''' rejects the transfer unless they equal tPCT and tDIST.
    ''' </summary>
    Dim totPct As Decimal
    Dim totDist As Decimal
    ''' <summary>
    ''' Maps a combo's SelectedIndex to an investor Key, so invkeys(n) belongs to item n and entry 0
    ''' stays unused for the blank first item.
    ''' </summary>
    Dim invkeys() As Integer
    Dim daInv As New OleDb.OleDbDataAdapter
    Dim dsInv As New DataSet("Investors")
    ''' <summary>
    ''' The original investor's row, kept with its adapter and command-built UpdateCommand so
    ''' cmdSAVE_Click can write the close-out back.
    ''' </summary>
    Dim drInv As DataRow

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmTransfer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = 0
        Me.Left = 0
        ' The key is joined into the SQL text, so it must be an integer value already held in
        ' `key`.
        daInv = New OleDb.OleDbDataAdapter("SELECT * FROM Investors WHERE Key = " & key, CN.ConnectionString)
        daInv.Fill(dsInv, "Investors")
        Dim cmdB As New OleDb.OleDbCommandBuilder(daInv)
        daInv.UpdateCommand = cmdB.GetUpdateCommand
        drInv = dsInv.Tables("Investors").Rows(0)

        txtOriginal.Text = drInv.Item("TIN") & "-" & drInv.Item("Sequence") & " " & Trim(drInv.Item("FirstName")) & " " & Trim(drInv.Item("LastName"))
        txtPercent.Text = Format(drInv.Item("PartnerPercent"), "##.00000")
        tPCT = drInv.Item("PartnerPercent")
        txtRegDist.Text = Format(drInv.Item("RegularDist"), "###,##0.00")
        tDIST = drInv.Item("RegularDist")
        ID = drInv.Item("PartnershipID")
        ' Sets the partnership ID before filling the lists, because GetInvestors filters on it.
        LoadInvestors()
        dtOut.Value = Now.Date
        ProgramHelp.SetShowHelp(Me, True)
        ProgramHelp.SetHelpKeyword(Me, "TransferInterest.htm")
        ProgramHelp.SetHelpNavigator(Me, HelpNavigator.Topic)
    End Sub

    Private Sub cmdADD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdADD.Click
        Dim frmNewInvestor As New frmInvestor
        frmNewInvestor.ID = ID
        frmNewInvestor.ShowDialog()
        LoadInvestors()

        ' LoadInvestors cleared every list, so each earlier choice is found again by its exact
        ' text; Format(i, "##") turns 1 into "1", which matches the lstNew_1 to lstNew_10 names.
        For i As Integer = 1 To 10
            If Trim(inv(i)) <> "" Then
                For Each cctrl As Control In grpInvestors.Controls
                    If cctrl.Name = "lstNew_" & Format(i, "##") Then
                        Dim li As ComboBox = cctrl
                        ' Reselecting raises lstNew_Click, which recalculates the splits again.
                        li.SelectedIndex = (li.FindStringExact(inv(i)))
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

    Public Sub LoadInvestors()
        Dim ctrl As New Control
        For Each ctrl In grpInvestors.Controls
            If TypeOf (ctrl) Is ComboBox Then
                ' Every combo runs the same query and rebuilds invkeys in the same order, so the
                ' one shared invkeys array fits every list.
                GetInvestors(ctrl)
            End If
        Next
    End Sub

    Public Sub GetInvestors(ByVal sender As Object)
        Dim cmbInv As ComboBox = sender
        ' This adapter and dataset are locals that hide the form-level daInv and dsInv, so the
        ' original row stays untouched.
        Dim daInv As New OleDb.OleDbDataAdapter("SELECT TIN, Sequence, FirstName, LastName, Key FROM Investors WHERE PartnershipID = ? ORDER BY LastName, FirstName", CN.ConnectionString.ToString)
        daInv.SelectCommand.Parameters.AddWithValue("?", ID)
        Dim dsInv As New DataSet("Investors")
        Dim iCount As Integer
        cmbInv.Items.Clear()
        ' A blank first item lets a row stay unused; CalcSplits and cmdSAVE_Click treat
        ' SelectedIndex 0 as "no investor".
        cmbInv.Items.Add(" ")
        iCount = daInv.Fill(dsInv, "Investors")
        ' Sized past iCount, so items 1 to iCount map straight to invkeys(1) to invkeys(iCount).
        ReDim invkeys(iCount + 1)
        For i As Integer = 1 To iCount
            cmbInv.Items.Add(Trim(dsInv.Tables("Investors").Rows(i - 1).Item("LastName")) & ", " & Trim(dsInv.Tables("Investors").Rows(i - 1).Item("FirstName")) & " " & dsInv.Tables("Investors").Rows(i - 1).Item("TIN") & "-" & dsInv.Tables("Investors").Rows(i - 1).Item("Sequence"))
            invkeys(i) = dsInv.Tables("Investors").Rows(i - 1).Item("Key")
        Next
    End Sub

    Public Sub lstNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstNew_10.SelectedIndexChanged, lstNew_9.SelectedIndexChanged, lstNew_8.SelectedIndexChanged, lstNew_7.SelectedIndexChanged, lstNew_6.SelectedIndexChanged, lstNew_5.SelectedIndexChanged, lstNew_4.SelectedIndexChanged, lstNew_3.SelectedIndexChanged, lstNew_2.SelectedIndexChanged, lstNew_1.SelectedIndexChanged
        Dim cmbInv As ComboBox = sender
        Dim indx As Integer
        Dim c As Control
        Dim ck As DateTimePicker

        ' The name "lstNew_" is seven characters, so the number starts at character 8; for
        ' example, "lstNew_10" gives 10.
        indx = Val(Mid(cmbInv.Name, 8))

        inv(indx) = cmbInv.SelectedItem

        For Each c In grpInvestors.Controls
            ' Finds the date picker with the same number suffix, for example "dtIn_3" for
            ' "lstNew_3", and checks it only when a real investor is chosen.
            If c.Name = "dtIn_" & Mid(cmbInv.Name, InStr(cmbInv.Name, "_") + 1) Then
                ck = c
                Exit For
            End If
        Next
        If Trim(cmbInv.SelectedItem) = "" Then
            ck.Checked = False
        Else
            ck.Checked = True
        End If
        ck.Refresh()

        ' Splits are redone automatically only while `changed` is False; cmdCalc_Click also resets
        ' it to False.
        If changed = True Then

        Else
            CalcSplits()
            CalcTotals()
        End If
    End Sub

    Private Sub txtOriginal_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOriginal.Enter, txtPercent.Enter, txtRegDist.Enter, txtTotalDist.Enter, txtTotalPct.Enter
        ' Moves focus away from these display and total boxes so they cannot be typed into.
        grpInvestors.Select()
    End Sub

    Private Sub cmdCANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCANCEL.Click
        Me.Close()
    End Sub

    Public Sub CalcTotals()
        totPct = 0
        totDist = 0

        Dim cctrl As Control
        Dim lname As String
        For Each cctrl In grpInvestors.Controls
            ' Uses the fourth character of each name: "txtPct_n" gives "P" and "txtDist_n" gives
            ' "D", while "lstNew_n" and "dtIn_n" give other letters and are skipped.
            lname = Mid(cctrl.Name, 4, 1)
            Select Case lname
                Case "P"
                    ' Val reads the text as shown, so the totals are built from the rounded
                    ' displayed values, not from the unrounded shares.
                    totPct = totPct + CDec(Val(cctrl.Text))
                Case "D"
                    totDist = totDist + CDec(Val(cctrl.Text))
            End Select
        Next
        txtTotalPct.Text = Format(totPct, "#0.00000")
        txtTotalDist.Text = Format(totDist, "#####0.00")
    End Sub

    Public Sub CalcSplits()
        Dim c As Control
        Dim ct As Control
        Dim li As ComboBox
        Dim lname As String
        Dim indx As Integer
        Dim pct As Decimal
        Dim pctLeft As Decimal
        Dim dist As Decimal
        Dim distLeft As Decimal
        Dim selectedRows As Integer
        Dim tot1 As Decimal
        Dim tot2 As Decimal
        selectedRows = 0
        tot1 = 0
        tot2 = 0
        pctLeft = tPCT
        distLeft = tDIST

        ' The first pass counts the chosen investors and blanks every control that is neither a
        ' list nor a date picker, so unused rows keep no old amounts.
        For Each c In grpInvestors.Controls
            If Mid(c.Name, 1, 3) = "lst" Then
                li = c
                If li.SelectedIndex > 0 Then
                    selectedRows = selectedRows + 1
                End If
            ElseIf Mid(c.Name, 1, 2) <> "dt" Then
                c.Text = ""
            End If
        Next
        If selectedRows = 0 Then Exit Sub

        ' This is an even split; for example, a distribution of 100 across 3 investors gives
        ' 33.333... each.
        pct = tPCT / selectedRows
        dist = tDIST / selectedRows
        For Each c In grpInvestors.Controls
            If Mid(c.Name, 1, 3) = "lst" Then
                li = c
                If li.SelectedIndex > 0 Then
                    For Each ct In grpInvestors.Controls
                        indx = InStr(ct.Name, "_")
                        ' Picks out the amount boxes whose number suffix matches this combo's
                        ' number, skipping the combo itself and its dtIn picker.
                        If Mid(ct.Name, 1, 3) <> "lst" And LCase(Mid(ct.Name, 1, 3)) <> "dti" And Val(Mid(ct.Name, indx + 1)) = Val(Mid(c.Name, 8)) Then
                            lname = Mid(ct.Name, 4, 1)
                            Select Case lname
                                Case "P"
                                    ct.Text = Format(Decimal.Round(pct, 5), "#0.00000")
                                    pctLeft = pctLeft - pct
                                    tot1 = tot1 + Decimal.Round(pct, 5)
                                    ' Each box shows the rounded share, and tot1 and tot2 add up
                                    ' those rounded shares. Once the unrounded remainder rounds
                                    ' below one share, the current box takes the share plus the
                                    ' original minus the running total. For example, with 100
                                    ' split three ways, the boxes show 33.33, 33.33, and then
                                    ' 33.34, so the total is exactly 100.00.
                                    If Decimal.Round(pctLeft, 5) < Decimal.Round(pct, 5) Then
                                        ct.Text = Format(pct + (tPCT - tot1), "#0.00000")
                                        pctLeft = 0
                                    End If
                                Case "D"
                                    ct.Text = Format(Decimal.Round(dist, 2), "#####0.00")
                                    distLeft = distLeft - dist
                                    tot2 = tot2 + Decimal.Round(dist, 2)
                                    If Decimal.Round(distLeft, 2) < Decimal.Round(dist, 2) Then
                                        ct.Text = Format(dist + (tDIST - tot2), "#####0.00")
                                        distLeft = 0
                                    End If
                            End Select
                        End If
                    Next
                End If
            End If
            ' Stops once both remainders have been zeroed by the last-share adjustment; with a
            ' zero original amount, the remainder for that amount starts at zero.
            If pctLeft = 0 And distLeft = 0 Then Exit Sub
        Next

    End Sub

    Private Sub txtPct_1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPct_1.Leave, txtPct_2.Leave, txtPct_3.Leave, txtPct_4.Leave, txtPct_5.Leave, txtPct_6.Leave, txtPct_7.Leave, txtPct_8.Leave, txtPct_9.Leave, txtPct_10.Leave
        ' Manual edits to a box only update the totals; they do not redistribute the amounts.
        CalcTotals()
    End Sub

    Private Sub txtdist_1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDist_1.Leave, txtDist_2.Leave, txtDist_3.Leave, txtDist_4.Leave, txtDist_5.Leave, txtDist_6.Leave, txtDist_7.Leave, txtDist_8.Leave, txtDist_9.Leave, txtDist_10.Leave
        CalcTotals()
    End Sub

    Private Sub cmdCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalc.Click
        CalcSplits()
        CalcTotals()
        changed = False
    End Sub

    Private Sub cmdSAVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSAVE.Click
        Dim c As Control
        Dim cmbInv As ComboBox
        Dim Indx As Integer
        Dim originalIsRecipient As Boolean = False
        Indx = 0
        ' Both checks use totals from the last CalcTotals run; before any calculation they are 0,
        ' so the save stops unless the original amount is 0.
        If tPCT <> totPct Then
            MsgBox("Percentage allocated is different than original percentage.")
            Exit Sub
        End If
        If tDIST <> totDist Then
            MsgBox("Distribution allocated is different than original distribution.")
            Exit Sub
        End If
        Dim myPCT As Decimal = tPCT
        Dim myDIST As Decimal = tDIST
        For Each c In grpInvestors.Controls

            If Mid(c.Name, 1, 3) = "lst" Then
                cmbInv = c

                If cmbInv.SelectedIndex > 0 Then

                    ' SelectedIndex maps through invkeys to the recipient's Key; the row is only
                    ' changed when exactly one record matches.
                    Dim da As New OleDb.OleDbDataAdapter("SELECT * FROM Investors WHERE Key = " & invkeys(cmbInv.SelectedIndex), CN.ConnectionString)
                    Dim ds As New DataSet("Investors")
                    If da.Fill(ds, "Investors") = 1 Then
                        Dim cmd As New OleDb.OleDbCommandBuilder(da)
                        da.UpdateCommand = cmd.GetUpdateCommand
                        Dim dr As DataRow
                        dr = ds.Tables("Investors").Rows(0)
                        Dim myCont As Control
                        For Each myCont In grpInvestors.Controls
                            If myCont.Name = "txtDist_" & Mid(cmbInv.Name, InStr(cmbInv.Name, "_") + 1) Then
                                ' When the original investor is also a recipient, its new share
                                ' replaces its old amount; any other recipient has the share added
                                ' to what it already holds.
                                If invkeys(cmbInv.SelectedIndex) = drInv.Item("Key") Then
                                    originalIsRecipient = True
                                    dr.Item("RegularDist") = CType(myCont.Text, Decimal)
                                Else
                                    dr.Item("RegularDist") = dr.Item("RegularDist") + CType(myCont.Text, Decimal)
                                End If
                            End If
                            If myCont.Name = "txtPct_" & Mid(cmbInv.Name, InStr(cmbInv.Name, "_") + 1) Then
                                If invkeys(cmbInv.SelectedIndex) = drInv.Item("Key") Then
                                    dr.Item("PartnerPercent") = CType(myCont.Text, Decimal)
                                Else
                                    dr.Item("PartnerPercent") = dr.Item("PartnerPercent") + CType(myCont.Text, Decimal)
                                End If
                            End If
                            If myCont.Name = "dtIn_" & Mid(cmbInv.Name, InStr(cmbInv.Name, "_") + 1) Then
                                ' Only new recipients get a DateIn; the original investor keeps
                                ' its own date.
                                If invkeys(cmbInv.SelectedIndex) <> drInv.Item("Key") Then
                                    Dim myDate As DateTimePicker = myCont
                                    dr.Item("DateIn") = myDate.Value
                                End If
                            End If
                        Next
                        dr.Item("Status") = True
                        da.Update(ds, "Investors")
                        da.Dispose()
                        ds.Dispose()
                        cmd.Dispose()
                    End If

                End If
            End If
        Next
        ' When the original investor is not a recipient, its record is closed: amounts go to 0,
        ' DateOut is taken from dtOut, and Status is set to False, written through the adapter
        ' prepared at Load.
        If originalIsRecipient = False Then
            drInv.Item("RegularDist") = 0
            drInv.Item("PartnerPercent") = 0
            drInv.Item("DateOut") = dtOut.Value
            drInv.Item("Status") = False
            daInv.Update(dsInv, "Investors")
        End If
        MsgBox("DONE")
        Me.Close()
    End Sub

    Private Sub dtOut_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtOut.ValueChanged
        Dim ct As Control
        For Each ct In grpInvestors.Controls
            ' Copies the transfer-out date into every row's date picker while keeping each
            ' picker's checked state, so a date change does not alter which rows are marked as in
            ' use.
            If ct.GetType.ToString = "System.Windows.Forms.DateTimePicker" Then
                Dim cdte As DateTimePicker = ct
                Dim tst As Boolean = cdte.Checked
                cdte.ShowCheckBox = False
                cdte.Value = dtOut.Value
                cdte.Checked = tst
                cdte.ShowCheckBox = True

            End If
        Next
    End Sub
End Class
