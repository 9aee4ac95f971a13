' Lists investors, optionally limited to one partnership, and opens edit, add and transfer forms
' as MDI children of this form's parent, or deletes an investor. Each activation re-queries the
' table into a fresh DataSet and rebinds the list, so changes made in child forms appear when
' focus returns. Delete depends on the adapter and DataSet built by the most recent activation.
Partial Public Class frmInvestors
    ''' <summary>
    ''' When non-blank after trimming, it limits the list to rows whose PartnershipID matches, and
    ''' it is handed to new-investor forms.
    ''' </summary>
    Public ID As String
    Dim daInvestors As OleDb.OleDbDataAdapter
    Dim dsInvestor As DataSet

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmInvestors_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = 0
        Me.Left = 0

    End Sub

    Private Sub cmdEXIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEXIT.Click
        Me.Close()
    End Sub
    Private Sub lstInvestors_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmdEDIT.Click, MenuEdit.Click, lstInvestors.DoubleClick
        ' SelectedIndex is -1 when nothing is selected.
        If lstInvestors.SelectedIndex < 0 Then
            MsgBox("You must select an investor to edit.")
        Else
            Dim f As New frmInvestor
            ' SelectedValue holds the Key column of the chosen row, because activation sets
            ' ValueMember to Key.
            f.key = lstInvestors.SelectedValue
            f.MdiParent = Me.ParentForm
            f.Show()
        End If
    End Sub

    Private Sub cmdADD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdADD.Click, MenuAdd.Click
        Dim f As New frmInvestor
        ' Key 0 is passed instead of a selected row's key, along with the partnership filter.
        f.key = 0
        f.ID = ID
        f.MdiParent = Me.ParentForm
        f.Show()
    End Sub

    Private Sub cmdTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTransfer.Click, MenuTransfer.Click
        Dim f As New frmTransfer
        Dim drResult() As DataRow
        If lstInvestors.SelectedIndex < 0 Then
            MsgBox("You must select an investor to transfer.")
            Exit Sub
        End If

        drResult = dsInvestor.Tables("Investors").Select("key = " & _
            lstInvestors.SelectedValue)
        f.key = lstInvestors.SelectedValue
        f.MdiParent = Me.ParentForm
        f.Show()

    End Sub

    Private Sub frmInvestors_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Dim cb As OleDb.OleDbCommandBuilder
        Dim strSQL As String = "SELECT * FROM Investors"
        ' OleDb parameters are positional, so the ? is filled by the parameter added below; both
        ' lines test the same condition to stay in step.
        If Trim(ID) <> "" Then strSQL &= " WHERE PartnershipID = ?"
        strSQL &= " ORDER BY LastName, FirstName"
        daInvestors = New OleDb.OleDbDataAdapter(strSQL, CN.ConnectionString)
        If Trim(ID) <> "" Then daInvestors.SelectCommand.Parameters.AddWithValue("PartnershipID", Trim(ID))
        ' Bracket quoting lets the generated delete command handle column names with spaces or
        ' reserved words.
        cb = New OleDb.OleDbCommandBuilder(daInvestors)
        cb.QuotePrefix = "["
        cb.QuoteSuffix = "]"

        daInvestors.DeleteCommand = cb.GetDeleteCommand
        dsInvestor = New DataSet("Investors")
        daInvestors.Fill(dsInvestor, "Investors")

        lstInvestors.DisplayMember = "DisplayName"
        lstInvestors.ValueMember = "Key"
        ' DisplayMember and ValueMember are set before DataSource, so the list binds with those
        ' columns from the start.
        lstInvestors.DataSource = dsInvestor.Tables("Investors")

    End Sub

    Private Sub cmdDELETE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDELETE.Click, MenuDelete.Click
        Dim drResult() As DataRow

        If lstInvestors.SelectedIndex < 0 Then
            MsgBox("You must select an investor to delete.")
        ElseIf MsgBox("DELETE this Investor?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' For key 42, the filter reads "key = 42", and drResult(0) is that row.
            drResult = dsInvestor.Tables("Investors").Select("key = " & _
                lstInvestors.SelectedValue)
            drResult(0).Delete()
            ' Update sends the pending deletion to the database through the generated delete
            ' command.
            daInvestors.Update(dsInvestor.Tables("Investors"))
        End If

    End Sub

    Private Sub lstInvestors_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstInvestors.MouseDown
        Dim lst1 As ListBox

        lst1 = CType(sender, ListBox)
        If e.Button = MouseButtons.Right Then
            ' On a right-click, the selection moves to the index GetLBIndex returns, so handlers
            ' that read SelectedIndex act on that item.
            lst1.SelectedIndex = GetLBIndex(lst1)
        End If

    End Sub
End Class
