Imports System.Data.OleDb

''' <summary>
''' Starts a check run: one pending check in PreChecks for every active investor of the chosen
''' partnership, or of all partnerships, that has a regular distribution.
''' </summary>
Public Class frmCheckStart

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmCheckStart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListPartnerships(lstPartnerships, True)
        dtCheck.Value = Now.Date

        ProgramHelp.SetShowHelp(Me, True)
        ProgramHelp.SetHelpKeyword(Me, "StartCheckProcess.htm")
        ProgramHelp.SetHelpNavigator(Me, HelpNavigator.Topic)
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStart.Click
        ' A selected value of "0" leaves out the partnership filter, so every active investor with
        ' a regular distribution in any partnership gets a check.
        Dim ID As String = CStr(lstPartnerships.SelectedValue)
        Dim sql As String = "SELECT * FROM Investors WHERE Status = ? AND RegularDist > 0"
        If ID <> "0" Then sql &= " AND PartnershipID = ?"
        sql &= " ORDER BY PartnershipID, LastName, FirstName"
        Dim daI As New OleDbDataAdapter(sql, CN.ConnectionString)
        daI.SelectCommand.Parameters.AddWithValue("Status", True)
        ' OLE DB parameters are positional, so Status must be added before PartnershipID to match
        ' the order of the ? marks.
        If ID <> "0" Then daI.SelectCommand.Parameters.AddWithValue("PartnershipID", ID)
        Dim ds As New DataSet("CheckStart")
        ' With no investors, nothing is written and LastCheckNumber stays as it was.
        If daI.Fill(ds, "Investors") = 0 Then
            MsgBox("There are no investors to be paid.")
            Exit Sub
        End If

        Dim daC As New OleDbDataAdapter("SELECT * FROM PreChecks", CN.ConnectionString)
        ' FillSchema gives PreChecks its columns and keys but no rows, so the count shown at the
        ' end is just the checks made here.
        daC.FillSchema(ds, SchemaType.Source, "PreChecks")
        Dim cb As New OleDbCommandBuilder(daC)
        cb.QuotePrefix = "["
        cb.QuoteSuffix = "]"
        daC.InsertCommand = cb.GetInsertCommand

        Dim daCtl As New OleDbDataAdapter("SELECT LastCheckNumber FROM Control", CN.ConnectionString)
        daCtl.Fill(ds, "Control")
        Dim cbCtl As New OleDbCommandBuilder(daCtl)
        cbCtl.QuotePrefix = "["
        cbCtl.QuoteSuffix = "]"
        daCtl.UpdateCommand = cbCtl.GetUpdateCommand

        ' Check numbers go on from Control.LastCheckNumber, as a single new check does in
        ' frmCheckMaintenance.
        Dim chk As Integer = CInt(ds.Tables("Control").Rows(0)("LastCheckNumber"))
        For Each drI As DataRow In ds.Tables("Investors").Rows
            Dim drC As DataRow = ds.Tables("PreChecks").NewRow
            Initialize_newrow(drC, ds.Tables("PreChecks"))
            ' Numbers run on one per investor. For example, with LastCheckNumber 100 and three
            ' investors the checks are 101, 102 and 103, and 103 is stored back.
            chk += 1
            drC("CheckNumber") = chk
            drC("ID") = drI("PartnershipID")
            drC("Key") = drI("Key")
            drC("Name") = drI("Payee")
            drC("Amount") = drI("RegularDist")
            drC("Withholding") = drI("Withholding")
            drC("CheckDate") = dtCheck.Value.Date
            drC("Period") = txtPeriod.Text
            drC("Message") = txtMessage.Text
            ' 1900-01-01 stands for no void date, in the same way that frmInvestor stores it as
            ' "no date".
            drC("VoidDate") = DateSerial(1900, 1, 1).Date
            ds.Tables("PreChecks").Rows.Add(drC)
        Next
        Try
            ' If the insert fails, the sub leaves before Control is touched, so the check numbers
            ' are not advanced.
            daC.Update(ds, "PreChecks")
        Catch eX As OleDbException
            MsgBox("Error writing the pre-checks: " & eX.Message)
            Exit Sub
        End Try
        ' The counter lives in Control's first row, the same row that was read for the starting
        ' number above.
        ds.Tables("Control").Rows(0)("LastCheckNumber") = chk
        daCtl.Update(ds, "Control")
        MsgBox(ds.Tables("PreChecks").Rows.Count & " checks were made.")
        Me.Close()
    End Sub

End Class
