''' <summary>
''' Lists the checks in the table named by chktbl whose CheckDate falls in the chosen date range,
''' and opens frmCheckMaintenance to add, edit or replace one, handing it the table name where set
''' and a back reference to this form. Deletion happens here: the row is loaded by check number,
''' passed to UpdateYTD, then deleted and the list refilled. Edit, delete and replace read the check
''' number and ID back out of the list text that GetChecks builds, so that format and these parsers
''' must change together.
''' </summary>
Public Class frmListChecks

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Concatenated straight into every SQL string here, and read by OnLoad, so it must be set
    ''' before the form is shown; "PreChecks" also turns off replacing.
    ''' </summary>
    Public chktbl As String = "Checks"
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cmdExit.Click
        Me.Close()
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        If chktbl = "PreChecks" Then
            Me.Text = "PRE-CHECK Maintenance"
            cmdReplace.Enabled = False
            ContextMenu1.MenuItems(2).Enabled = False
        End If
        dtEnd.Value = Now.Date
        ' DateSerial rolls overflow forward: on 31 March it builds 31 February, which becomes
        ' early March, and in January month 0 becomes December of the year before.
        dtStart.Value = DateSerial(Now.Year, Now.Month - 1, Now.Day).Date
        GetChecks()
        ProgramHelp.SetShowHelp(Me, True)
        ProgramHelp.SetHelpKeyword(Me, "CheckMaintenance.htm")
        ProgramHelp.SetHelpNavigator(Me, HelpNavigator.Topic)
    End Sub

    Friend Sub GetChecks()
        ' The two ? markers are positional in OLE DB, so the parameters must be added start first,
        ' then end; the ID test leaves out rows whose ID is blank.
        Dim SqlStr As String = "SELECT * FROM " & chktbl & " WHERE ID > '   ' AND CheckDate BETWEEN ? AND ? ORDER BY CheckNumber"

        Dim DA As New OleDb.OleDbDataAdapter(SqlStr, CN.ConnectionString)
        DA.SelectCommand.Parameters.Add("@StartDate", OleDb.OleDbType.Date).Value = dtStart.Value
        ' Stretches the end day to 23:59:59 so checks stamped later that day still fall inside
        ' BETWEEN.
        DA.SelectCommand.Parameters.Add("@EndDate", OleDb.OleDbType.Date).Value = dtEnd.Value.Date.AddHours(23).AddMinutes(59).AddSeconds(59)
        Dim ds As New DataSet("Checks")
        DA.Fill(ds, "Checks")
        Dim row As DataRow

        lstChecks.Items.Clear()
        For Each row In ds.Tables("Checks").Rows
            ' Item text is "CHK# number [ID] date  name"; the click handlers depend on the number
            ' starting at character 6 and ending at the first space.
            lstChecks.Items.Add("CHK# " & row("CheckNumber") & " [" & row("ID") & "] " & CDate(row("CheckDate")).Date & _
             "  " & row("Name"))
        Next
        DA.Dispose()
        ds.Dispose()
    End Sub

    Private Sub dtStart_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles dtStart.ValueChanged
        GetChecks()
    End Sub

    Private Sub dtEnd_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles dtEnd.ValueChanged
        GetChecks()
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cmdAdd.Click, cmAdd.Click
        Dim frm As New frmCheckMaintenance
        frm.chktbl = chktbl
        frm.Text &= " - ADD"
        frm.CheckNumber = 0
        frm.Replacing = 0
        frm.MdiParent = Me.MdiParent
        frm.frm = Me
        frm.Show()
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cmdEdit.Click, lstChecks.DoubleClick, cmEdit.Click
        If lstChecks.SelectedIndex < 0 Then
            MsgBox("You must select a Check to edit.")
            Exit Sub
        End If
        Dim frm As New frmCheckMaintenance
        frm.chktbl = chktbl
        frm.Text &= " - EDIT"
        ' For "CHK# 1042 [ABC] ...", str becomes "1042 [ABC] ...", the first space is at 5, and
        ' Mid(str, 1, 4) gives 1042.
        Dim str As String = Mid(lstChecks.SelectedItem, 6)
        Dim i As Integer = InStr(str, " ")
        frm.CheckNumber = Val(Mid(str, 1, i - 1))
        frm.MdiParent = Me.MdiParent
        frm.frm = Me
        frm.Show()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cmdDelete.Click, cmDelete.Click
        If lstChecks.SelectedIndex < 0 Then
            MsgBox("You must select a Check to delete.")
            Exit Sub
        End If
        If MsgBox("DELETE THIS CHECK?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        Dim str As String = Mid(lstChecks.SelectedItem, 6)
        Dim i As Integer = InStr(str, " ")
        Dim sql As String = "SELECT * FROM " & chktbl & " WHERE CheckNumber = " & Val(Mid(str, 1, i - 1))
        Dim da As New OleDb.OleDbDataAdapter(sql, CN.ConnectionString)
        Dim ds As New DataSet("Checks")
        da.Fill(ds, "Checks")
        ' The builder generates the DELETE from this SELECT, which needs the table's key columns
        ' to be returned.
        Dim cb As New OleDb.OleDbCommandBuilder(da)
        da.DeleteCommand = cb.GetDeleteCommand
        ' U/P FUND YTD
        UpdateYTD(ds.Tables(0).Rows(0)("Key"), ds.Tables(0).Rows(0)("Amount"), ds.Tables(0).Rows(0)("Withholding"), False)
        ' Only the first row matching the check number is charged against YTD and deleted.
        ds.Tables("Checks").Rows(0).Delete()
        da.Update(ds, "Checks")
        GetChecks()
    End Sub

    Private Sub cmdReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cmdReplace.Click, cmReplace.Click
        If lstChecks.SelectedIndex < 0 Then
            MsgBox("You must select a Check to replace.")
            Exit Sub
        End If
        Dim frm As New frmCheckMaintenance
        frm.Text &= " - REPLACE"
        Dim str As String = Mid(lstChecks.SelectedItem, 6)
        Dim i As Integer = InStr(str, " ")
        frm.Replacing = Val(Mid(str, 1, i - 1))
        ' Replacing holds the old check's number while CheckNumber 0 marks a new check.
        frm.CheckNumber = 0
        i = InStr(str, "[")
        ' Takes the three characters after "[" as the ID, so IDs of any other length come out
        ' wrong.
        frm.ID = Mid(str, i + 1, 3)
        frm.MdiParent = Me.MdiParent
        frm.frm = Me
        frm.Show()
    End Sub

    Private Sub lstChecks_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstChecks.MouseDown
        Dim lb As ListBox = DirectCast(sender, ListBox)
        If e.Button = MouseButtons.Right Then
            ' Right-clicking selects the item under the pointer, so the context menu commands act
            ' on that item.
            lb.SelectedIndex = GetLBIndex(lb)
        End If
    End Sub

End Class
