' Adds, edits or reissues one check row on the shared connection CN, in the table named by chktbl
' or in PreChecks or Checks for a replacement. The caller sets CheckNumber, Replacing, ID, frm and
' chktbl before the form loads. OnLoad chooses the mode, fills the partnership and investor lists,
' builds or loads the row and binds it to the controls. cmdSave copies the list choices into the
' row and writes the check inside one transaction. In that transaction it also adjusts
' year-to-date totals through UpdateYTD, advances Control for new checks and marks the replaced
' check, then refreshes frm's list.
Imports System.Data.OleDb

Public Class frmCheckMaintenance
    ''' <summary>
    ''' Nonzero means edit the check with this number; zero means add a new one.
    ''' </summary>
    Public CheckNumber As Integer
    ''' <summary>
    ''' Number of the check being reissued, or zero; tests such as "If Replacing" treat any nonzero
    ''' value as True.
    ''' </summary>
    Public Replacing As Integer
    ''' <summary>
    ''' Partnership ID to preselect for a new check; blank leaves the first partnership selected.
    ''' </summary>
    Public ID As String
    ''' <summary>
    ''' List form whose GetChecks runs after every save attempt, whether it succeeded or not.
    ''' </summary>
    Public frm As frmListChecks
    ''' <summary>
    ''' Table name concatenated straight into the SELECT when no replacement prompt decides the
    ''' table.
    ''' </summary>
    Public chktbl As String

    ''' <summary>
    ''' daC writes the check, daO the replaced check and daCtl the Control row; each starts as an
    ''' empty adapter so cmdSave can loop over all three in every mode.
    ''' </summary>
    Dim daC As New OleDbDataAdapter
    Dim daO As New OleDbDataAdapter
    Dim daCtl As New OleDbDataAdapter
    ''' <summary>
    ''' Holds the Partnerships, Investors, Checks, Control and OldCheck tables that the lists and
    ''' bound controls read.
    ''' </summary>
    Dim dsC As New DataSet("Checks")
    ''' <summary>
    ''' Copy of the check as first read, kept unedited so saving can reverse its old amounts.
    ''' </summary>
    Dim dsBase As New DataSet("BaseCheck")
    ''' <summary>
    ''' OnLoad clears this only after the replacement test, so that test always sees True.
    ''' </summary>
    Dim addFlag As Boolean = True
    ''' <summary>
    ''' Answer to the replacement prompt; Yes sends the new check to PreChecks and makes cmdSave
    ''' skip the year-to-date adjustment.
    ''' </summary>
    Dim rc As MsgBoxResult

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Dim str As String
        'what chktbl are we maintaining, Checks, PreChecks, Archive?
        Me.Top = 0
        Me.Left = 0
        If chktbl = "PreChecks" Then Me.Text = "PRE-" & Me.Text
        'primary lookup table for dropdown list
        Dim dap As New OleDbDataAdapter("SELECT ID, Name FROM Partnerships ORDER BY Name", CN.ConnectionString)
        dap.Fill(dsC, "Partnerships")
        'display those partnerships
        lstPartnerships.DataSource = dsC.Tables("Partnerships")
        lstPartnerships.DisplayMember = "Name"
        lstPartnerships.ValueMember = "ID"

        'are we ADDING or EDITING a check
        If addFlag And Replacing <> 0 Then
            Label2.Text = "New Investor"
            rc = MsgBox("Do you want Investor Manager to print the replacement check?", MsgBoxStyle.YesNoCancel)
            Select Case rc
                Case MsgBoxResult.Yes : str = "SELECT * FROM PreChecks"
                Case MsgBoxResult.No : str = "SELECT * FROM Checks"
                Case MsgBoxResult.Cancel : Me.Close() : Return
            End Select
        Else
            str = "SELECT * FROM " & chktbl
        End If
        ' A check number narrows the query to that one row and switches the form to edit mode.
        If CheckNumber <> 0 Then
            str = str & " WHERE CheckNumber = " & CheckNumber
            addFlag = False
        End If
        'CONSTRUCT ADAPTER FOR UPDATES
        daC = New OleDbDataAdapter(str, CN.ConnectionString)
        ' The builder derives insert and update commands from the SELECT; brackets quote column
        ' names such as Key and Name.
        Dim cb As New OleDbCommandBuilder(daC)
        cb.QuotePrefix = "["
        cb.QuoteSuffix = "]"
        'CONTEXT SENSITIVE HELP
        ProgramHelp.SetShowHelp(Me, True)
        ProgramHelp.SetHelpKeyword(Me, "AddEditCheck.htm")
        ProgramHelp.SetHelpNavigator(Me, HelpNavigator.Topic)

        'NEW CHECK SET UP
        If addFlag Then
            ' FillSchema gives the empty table its columns and constraints without reading rows,
            ' so NewRow has every field.
            daC.FillSchema(dsC, SchemaType.Source, "Checks")
            daC.InsertCommand = cb.GetInsertCommand
            Dim drC As DataRow = dsC.Tables("Checks").NewRow
            Initialize_newrow(drC, dsC.Tables("Checks"))
            dsC.Tables("Checks").Rows.Add(drC)
            daCtl = New OleDbDataAdapter("SELECT LastCheckNumber FROM Control", CN.ConnectionString)
            daCtl.Fill(dsC, "Control")
            Dim cbCtl As New OleDbCommandBuilder(daCtl)
            cbCtl.QuotePrefix = "["
            cbCtl.QuoteSuffix = "]"
            daCtl.UpdateCommand = cbCtl.GetUpdateCommand
            ' The next number is LastCheckNumber plus one, e.g. 1041 gives 1042. VoidDate
            ' 1900-01-01 is the same date the dtVoid handlers store for an unchecked picker.
            dsC.Tables("Checks").Rows(0)("CheckNumber") = CInt(dsC.Tables("Control").Rows(0)("LastCheckNumber")) + 1
            dsC.Tables("Checks").Rows(0)("VoidDate") = DateSerial(1900, 1, 1).Date
            lstPartnerships.SelectedIndex = 0
            lblReplacing.Visible = True
            editReplacing.Visible = True
            'lookup the partnership selected from the investor form
            Dim i As Integer
            If Trim(ID) <> "" Then
                ' Stepping the selection through the list until its value equals ID also leaves
                ' that partnership selected, and GetInvestors loads its investors.
                For i = 0 To lstPartnerships.Items.Count - 1
                    lstPartnerships.SelectedIndex = i
                    If CStr(lstPartnerships.SelectedValue) = ID Then
                        GetInvestors()
                        Exit For
                    End If
                Next
            End If
            ' With no partnership found above, the investors are those of the one selected.
            If IsNothing(lstInvestors.DataSource) Then GetInvestors()
            If Replacing Then
                'copy the payment data of the check being replaced
                daO = New OleDbDataAdapter("SELECT * FROM Checks WHERE CheckNumber = " & Replacing, CN.ConnectionString)
                ' OldCheck is edited and written back at save; the dsBase copy keeps the old
                ' amounts for reversal.
                daO.Fill(dsC, "OldCheck")
                'fill out BASE data so we can adjust YTDinvestor and YTDpartnerships
                daO.Fill(dsBase, "Checks")
                Dim cb3 As New OleDbCommandBuilder(daO)
                cb3.QuotePrefix = "["
                cb3.QuoteSuffix = "]"
                daO.UpdateCommand = cb3.GetUpdateCommand
                Dim j As Integer
                ' Payment fields are copied only when the old check's Key is among this
                ' partnership's investors; the loop also leaves that investor selected.
                For j = 0 To lstInvestors.Items.Count - 1
                    lstInvestors.SelectedIndex = j
                    If CInt(lstInvestors.SelectedValue) = CInt(dsC.Tables("OldCheck").Rows(0)("Key")) Then
                        dsC.Tables("Checks").Rows(0)("Name") = dsC.Tables("OldCheck").Rows(0)("Name")
                        dsC.Tables("Checks").Rows(0)("Amount") = dsC.Tables("OldCheck").Rows(0)("Amount")
                        dsC.Tables("Checks").Rows(0)("Withholding") = dsC.Tables("OldCheck").Rows(0)("Withholding")

                        dsC.Tables("Checks").Rows(0)("Period") = dsC.Tables("OldCheck").Rows(0)("Period")
                        dsC.Tables("Checks").Rows(0)("Message") = dsC.Tables("OldCheck").Rows(0)("Message")

                        Exit For
                    End If
                Next
                dsC.Tables("Checks").Rows(0)("CheckNumber") = CInt(dsC.Tables("Control").Rows(0)("LastCheckNumber")) + 1
            End If
            ' Saved in the row so cmdSave can write the "REPLACED CHECK" memo.
            dsC.Tables("Checks").Rows(0)("Replacing") = Replacing
            ProgramHelp.SetShowHelp(Me, True)
            ProgramHelp.SetHelpKeyword(Me, "ReplaceCheck.htm")
            ProgramHelp.SetHelpNavigator(Me, HelpNavigator.Topic)
        Else
            'MANAGER wants to EDIT an existing check
            daC.Fill(dsC, "Checks") 'data for editing
            daC.Fill(dsBase, "Checks") 'base data to make money adjustments
            daC.UpdateCommand = cb.GetUpdateCommand

            Dim i As Integer
            'move the list to the partnership for this check
            For i = 0 To lstPartnerships.Items.Count - 1
                lstPartnerships.SelectedIndex = i
                If CStr(lstPartnerships.SelectedValue) = CStr(dsC.Tables("Checks").Rows(0)("ID")) Then
                    GetInvestors()
                    Exit For
                End If
            Next
            Dim j As Integer
            ' Without a match, the selection ends on the last investor, and cmdSave writes that
            ' selection into Key.
            For j = 0 To lstInvestors.Items.Count - 1
                lstInvestors.SelectedIndex = j
                If CInt(lstInvestors.SelectedValue) = CInt(dsC.Tables("Checks").Rows(0)("Key")) Then
                    Exit For
                End If
            Next
            If CInt(dsC.Tables("Checks").Rows(0)("Replacing")) <> 0 Then
                lblReplacing.Visible = True
                editReplacing.Visible = True
            End If
        End If
        ' Binding runs only after the Checks row exists. Net is Amount minus Withholding, e.g.
        ' 500.00 - 50.00 = 450.00, passed to decFormat with width 13 and 2 decimals.
        BindFields(Me, dsC, "Checks")
        txtNet.Text = decFormat(CDec(dsC.Tables("Checks").Rows(0)("Amount")) - CDec(dsC.Tables("Checks").Rows(0)("Withholding")), 13, 2)
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Pushes edits still pending in the bound controls into the row before it is read.
        Me.BindingContext(dsC, "Checks").EndCurrentEdit()
        ' The check, the year-to-date totals, Control and the replaced check are written on CN
        ' within one transaction, so a failed step leaves none of them written; the rows keep their
        ' changes, so SAVE can be tried again.
        Dim tran As OleDbTransaction = CN.BeginTransaction()
        Try
            ' Keeping RowState after Update means that, after a rollback, the next SAVE sends the
            ' same insert or update again.
            For Each da As OleDbDataAdapter In New OleDbDataAdapter() {daC, daCtl, daO}
                da.AcceptChangesDuringUpdate = False
                Enlist(tran, da.InsertCommand, da.UpdateCommand)
            Next
            ' The list selections are not bound, so they are copied into the row here, with the payee
            ' that choosing an investor puts in the Name box.
            dsC.Tables("Checks").Rows(0)("ID") = lstPartnerships.SelectedValue
            dsC.Tables("Checks").Rows(0)("Key") = lstInvestors.SelectedValue
            dsC.Tables("Checks").Rows(0)("Name") = editName.Text
            ' The memo is set only on a replacement that is not itself marked Replaced, e.g.
            ' "REPLACED CHECK #1041 ON " plus the check date.
            If CInt(dsC.Tables("Checks").Rows(0)("Replacing")) <> 0 And Not CBool(dsC.Tables("Checks").Rows(0)("Replaced")) Then
                dsC.Tables("Checks").Rows(0)("CheckMemo") = "REPLACED CHECK #" & CStr(dsC.Tables("Checks").Rows(0)("Replacing")) & " ON " & CDate(dsC.Tables("Checks").Rows(0)("CheckDate")).Date
            End If

            ' Update returns the number of rows written; zero jumps to DONE, where the transaction
            ' is rolled back.
            Dim a As Integer = daC.Update(dsC, "Checks")
            If a = 0 Then
                MsgBox("Error updating Checks table: " & dsC.Tables("Checks").Rows(0).RowError.ToString)
                GoTo DONE
            End If
            'if we are adding a record
            If addFlag Then
                'if a REPLACEMENT issued
                If rc <> MsgBoxResult.Yes Then
                    UpdateYTD(dsC.Tables("Checks").Rows(0)("Key"), dsC.Tables("Checks").Rows(0)("Amount"), dsC.Tables("Checks").Rows(0)("Withholding"), True, tran)
                End If
                ' Control takes the saved number itself, so the next new check gets one more.
                dsC.Tables("Control").Rows(0)("LastCheckNumber") = dsC.Tables("Checks").Rows(0)("CheckNumber")
                a = daCtl.Update(dsC, "Control")
                If a = 0 Then
                    MsgBox("Error updating Control Table: " & dsC.Tables("Control").Rows(0).RowError.ToString)
                    GoTo DONE
                End If

                'A CHECK IS BEING EDITED
            Else
                ' The old values are reversed (False) and the new ones applied (True). Going from
                ' 500 to 600 subtracts 500 and adds 600, a net +100; this also moves the money
                ' correctly if the investor changed.
                UpdateYTD(dsBase.Tables("Checks").Rows(0)("Key"), dsBase.Tables("Checks").Rows(0)("Amount"), dsBase.Tables("Checks").Rows(0)("Withholding"), False, tran)
                UpdateYTD(dsC.Tables("Checks").Rows(0)("Key"), dsC.Tables("Checks").Rows(0)("Amount"), dsC.Tables("Checks").Rows(0)("Withholding"), True, tran)
            End If
            'A CHECK HAS BEEN REPLACED BY THE NEW CHECK
            If Replacing Then
                dsC.Tables("OldCheck").Rows(0)("Replacing") = dsC.Tables("Checks").Rows(0)("CheckNumber")
                dsC.Tables("OldCheck").Rows(0)("Replaced") = True
                dsC.Tables("OldCheck").Rows(0)("CheckMemo") = "REPLACED " & CDate(dsC.Tables("Checks").Rows(0)("CheckDate")).Date & " WITH CHECK #" & CStr(dsC.Tables("Checks").Rows(0)("CheckNumber"))
                ' Voiding removes the old check's original amounts from its investor's totals.
                If MsgBox("Do you want to void the check that this check is replacing?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    dsC.Tables("OldCheck").Rows(0)("VoidDate") = Now.Date
                    'UPDATE THE YTD INVESTOR
                    UpdateYTD(dsBase.Tables("Checks").Rows(0)("Key"), dsBase.Tables("Checks").Rows(0)("Amount"), dsBase.Tables("Checks").Rows(0)("Withholding"), False, tran)
                End If
                a = daO.Update(dsC, "OldCheck")
                If a = 0 Then
                    MsgBox("Error updating Replaced Check: " & dsC.Tables("OldCheck").Rows(0).RowError.ToString)
                    GoTo DONE
                End If
            End If
            ' Clearing tran keeps DONE from rolling back a transaction that is already committed.
            tran.Commit() : tran = Nothing
            Me.Close()
        Catch eX As OleDbException
            ' An OleDbException is most often a duplicate check number; the database's own words
            ' follow.
            MsgBox("You are trying to add a Check with the same Check # as an existing Check." & vbCrLf & eX.Message)
        Catch eX As Exception
            Console.WriteLine(eX.GetType().ToString())
            MsgBox(eX.Message)
        End Try
' Reached after a commit, a failed Update or a caught exception; only an uncommitted transaction
' is rolled back.
DONE:
        If Not IsNothing(tran) Then tran.Rollback()
        'REBIND CHECKS LIST
        frm.GetChecks()

    End Sub

    ''' <summary>
    ''' Investors are reloaded only when the chosen partnership's value is not blank.
    ''' </summary>
    Private Sub lstPartnerships_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPartnerships.SelectionChangeCommitted
        Dim str As String = lstPartnerships.SelectedValue
        If Trim(str) <> "" Then
            GetInvestors()
        End If
    End Sub

    ''' <summary>
    ''' Rebinds lstInvestors to the investors of the selected partnership, sorted by DisplayName.
    ''' </summary>
    Public Sub GetInvestors()
        ' The binding must be removed before Items.Clear, because the items of a bound list cannot
        ' be changed.
        lstInvestors.DataSource = Nothing
        lstInvestors.Items.Clear()
        ' On the first call the Investors table does not exist yet, so the error from clearing it
        ' is ignored.
        Try
            dsC.Tables("Investors").Clear()
        Catch : End Try
        Dim str As String = "SELECT * FROM Investors WHERE PartnershipID = ? ORDER BY DisplayName"
        Dim DA As New OleDbDataAdapter(str, CN.ConnectionString)
        ' OleDb matches "?" placeholders by position, so this one value fills PartnershipID.
        DA.SelectCommand.Parameters.AddWithValue("?", CStr(lstPartnerships.SelectedValue))
        DA.Fill(dsC, "Investors")

        lstInvestors.DataSource = dsC.Tables("Investors")
        lstInvestors.DisplayMember = "DisplayName"
        lstInvestors.ValueMember = "Key"
        DA.Dispose()
    End Sub

    ''' <summary>
    ''' An unchecked picker is reset to 1900-01-01, the same not-voided date new checks get; Checked
    ''' is cleared again afterwards so the box stays unchecked.
    ''' </summary>
    Private Sub dtVoid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtVoid.Click
        If dtVoid.Checked = False Then
            dtVoid.Value = DateSerial(1900, 1, 1)
            dtVoid.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Repeats the click handler's reset when focus leaves the picker, so the stored date is right
    ''' either way.
    ''' </summary>
    Private Sub dtVoid_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtVoid.Validating
        If dtVoid.Checked = False Then
            dtVoid.Value = DateSerial(1900, 1, 1)
            dtVoid.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Puts the selected investor's Payee into editName, which cmdSave copies into the check's
    ''' Name; it reads the first returned row.
    ''' </summary>
    Private Sub lstInvestors_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstInvestors.SelectionChangeCommitted
        Dim str As String = "SELECT Payee FROM Investors WHERE Key = ?"
        Dim da As OleDbDataAdapter
        Dim ds As DataSet
        da = New OleDbDataAdapter(str, CN.ConnectionString)
        da.SelectCommand.Parameters.AddWithValue("?", lstInvestors.SelectedValue)
        ds = New DataSet("A")
        da.Fill(ds, "Investors")
        editName.Text = ds.Tables(0).Rows(0)("Payee")
        ds.Dispose()
        da.Dispose()
    End Sub

    ''' <summary>
    ''' Recomputes net when either box loses focus; Val reads only a leading number, so "abc" counts
    ''' as 0 and "12x" as 12.
    ''' </summary>
    Private Sub edit_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles editAmount.Validating, editWith.Validating
        txtNet.Text = decFormat(Val(editAmount.Text) - Val(editWith.Text), 13, 2)
    End Sub

End Class
