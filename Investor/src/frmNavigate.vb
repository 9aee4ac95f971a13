' A Windows Forms window that lists partnerships on the left and, for the selected partnership,
' its investors on the right. Both lists are filled through OleDb data adapters built from the
' connection string in Main.CN. Load fills the partnership table once, while each selection change
' in that list disposes and rebuilds the investor adapter and dataset with a parameterized query.
' Edit, add and transfer open detail forms under the same MDI parent, and deletes mark a dataset
' row and push it back through a generated delete command. curPartner and curInvestor remember
' list positions so they can be restored when the window is activated again.
Option Strict On
Option Explicit On
Imports System.Data
Imports System.Data.OleDb
Imports vb = Microsoft.VisualBasic


Partial Public Class frmNavigate
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Created in Load; its generated DeleteCommand is what cmdDELETEp_Click relies on when it
    ''' calls Update.
    ''' </summary>
    Public daPartnerships As OleDbDataAdapter
    ''' <summary>
    ''' Created with the form so that Load can fill a "Partnerships" table into it, which is then
    ''' bound to lstPartnerships.
    ''' </summary>
    Public dsPartnership As New DataSet("Partnerships")
    ''' <summary>
    ''' Both investor fields stay Nothing until the first partnership selection, then are replaced
    ''' on every later one.
    ''' </summary>
    Public daInvestors As OleDbDataAdapter
    Public dsInvestor As DataSet

    Private Sub cMenu_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles cMenu.Popup
        Dim men As Menu = CType(sender, Menu)
        Dim i As Integer
        i = Me.lstPartnerships.SelectedIndex
    End Sub

    Private Sub ciMenu_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ciMenu.Popup
        Dim men As Menu = CType(sender, Menu)
        Dim i As Integer
        i = Me.lstInvestors.SelectedIndex
    End Sub
    ''' <summary>
    ''' Last known list positions, written on mouse down and click and restored on activation and
    ''' after the edit and delete dialogs.
    ''' </summary>
    Public curPartner As Integer
    Public curInvestor As Integer
    ''' <summary>
    ''' Setting SelectedIndex outside the list's range throws, for example on an empty list or after
    ''' rows were deleted, so each restore is wrapped in its own Try and failures are ignored.
    ''' </summary>
    Private Sub frmNavigate_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Try
            ' Partnerships come first because a changed index here raises SelectedIndexChanged,
            ' which rebuilds the investor list before its index is restored.
            Me.lstPartnerships.SelectedIndex = Me.curPartner
        Catch exp As Exception
        End Try
        Try
            Me.lstInvestors.SelectedIndex = Me.curInvestor
        Catch
        End Try

    End Sub
    Private Sub lstPartnerships_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstPartnerships.MouseDown
        Dim lb As ListBox = CType(sender, ListBox)
        ' A right click selects the item under the cursor so that the context menu acts on that
        ' row rather than on the previous selection.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            lb.SelectedIndex = GetLBIndex(lb)
        End If
        Me.curPartner = Me.lstPartnerships.SelectedIndex

    End Sub

    Private Sub lstInvestors_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstInvestors.MouseDown
        Dim lb As ListBox = CType(sender, ListBox)
        If e.Button = Windows.Forms.MouseButtons.Right Then
            lb.SelectedIndex = GetLBIndex(lb)
        End If
        Me.curInvestor = Me.lstInvestors.SelectedIndex
    End Sub

    ''' <summary>
    ''' Bound to both Click and SelectedIndexChanged, so one click that changes the selection runs
    ''' the rebuild twice. OleDb binds the ? placeholder by position, so the parameter name given
    ''' below is not used for matching.
    ''' </summary>
    Private Sub lstPartnerships_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPartnerships.Click, lstPartnerships.SelectedIndexChanged
        Dim sv As String
        Dim daCMDB As OleDbCommandBuilder

        sv = "SELECT * FROM Investors"
        sv &= " WHERE PartnershipID = ?"
        sv &= " ORDER BY LastName, FirstName"

        ' On the first run both objects are Nothing, and the resulting exception is swallowed
        ' here.
        Try
            Me.dsInvestor.Dispose()
            Me.daInvestors.Dispose()
        Catch exp As Exception

        End Try
        Me.daInvestors = New OleDbDataAdapter(sv, Main.CN.ConnectionString)
        Me.daInvestors.SelectCommand.Parameters.AddWithValue("PartnershipID", vb.Trim(CStr(Me.lstPartnerships.SelectedValue)))
        ' The builder derives the delete statement from the SELECT, which needs a key column in
        ' Investors. The brackets quote table and column names in the generated SQL.
        daCMDB = New OleDbCommandBuilder(Me.daInvestors)
        daCMDB.QuotePrefix = "["
        daCMDB.QuoteSuffix = "]"
        Me.daInvestors.DeleteCommand = daCMDB.GetDeleteCommand()
        Me.dsInvestor = New DataSet("Investors")
        daInvestors.Fill(Me.dsInvestor, "Investors")
        ' Display and value members are set before DataSource so the list binds to them right
        ' away.
        Me.lstInvestors.DisplayMember = "DisplayName"
        Me.lstInvestors.ValueMember = "Key"
        Me.lstInvestors.DataSource = Me.dsInvestor.Tables("Investors")
        Me.curPartner = Me.lstPartnerships.SelectedIndex
    End Sub

    Private Sub frmNavigate_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        ' Splits the width 43 to 57 between the two panels. For a 1000-pixel form, partnerships
        ' get 430 and investors 570, starting 431 pixels to the right of the partnership panel's
        ' left edge.
        Me.pnlPartnerships.Height = Me.Height
        Me.pnlPartnerships.Width = CInt(Me.Width * 0.43)
        Me.lstPartnerships.Height = Me.pnlPartnerships.Height - 54
        Me.lstPartnerships.Width = Me.pnlPartnerships.Width - 5

        Me.pnlInvestors.Left = Me.pnlPartnerships.Left + Me.pnlPartnerships.Width + 1
        Me.pnlInvestors.Height = Me.Height
        Me.pnlInvestors.Width = CInt(Me.Width * 0.57)
        Me.lstInvestors.Height = Me.pnlInvestors.Height - 54
        Me.lstInvestors.Width = Me.pnlInvestors.Width - 10
        ' All buttons sit 32 pixels above the form's bottom edge, inside the 54 pixels the lists
        ' leave free.
        Me.cmdEDITp.Top = Me.Height - 32
        Me.cmdADDp.Top = Me.Height - 32
        Me.cmdDELETEp.Top = Me.Height - 32
        Me.cmdEditi.Top = Me.Height - 32
        Me.cmdADDi.Top = Me.Height - 32
        Me.cmdDELETEi.Top = Me.Height - 32
        Me.cmdTransferi.Top = Me.Height - 32
    End Sub

    ''' <summary>
    ''' Shared by double click, the Edit button and the Edit menu item. The detail form gets the
    ''' partnership ID as text and a reference to this form through frmnav.
    ''' </summary>
    Private Sub lstPartnerships_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPartnerships.DoubleClick, cmdEDITp.Click, MenuEdit.Click

        If Me.lstPartnerships.SelectedIndex < 0 Then
            MsgBox("You must select a partnership to edit.")
        Else
            Me.curPartner = Me.lstPartnerships.SelectedIndex
            Dim frmpart As New frmPartnership
            frmpart.ID = CStr(Me.lstPartnerships.SelectedValue)
            frmpart.MdiParent = Me.ParentForm
            frmpart.frmnav = Me
            frmpart.Show()
        End If
        Me.lstPartnerships.SelectedIndex = Me.curPartner
    End Sub

    ''' <summary>
    ''' Opens the same partnership form as Edit with the same parent wiring, but needs no selection.
    ''' </summary>
    Private Sub cmdADDp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdADDp.Click, MenuAdd.Click
        Dim frmpart As New frmPartnership
        frmpart.ID = ""
        frmpart.MdiParent = Me.ParentForm
        frmpart.frmnav = Me
        frmpart.Show()
    End Sub

    Private Sub cmdDELETEp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDELETEp.Click, MenuDelete.Click
        Dim r As System.Data.DataRow()

        If Me.lstPartnerships.SelectedIndex < 0 Then
            MsgBox("You must select a partnership to delete.")
        Else
            If MsgBox("DELETE this partnership?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The ID is quoted as a string literal in the filter, and r(0) expects at least
                ' one match. Delete only marks the row. Update then runs the DeleteCommand and
                ' removes the row from the bound list. The table-name lookup ignores case, so
                ' "partnerships" finds the same table.
                r = Me.dsPartnership.Tables("Partnerships").Select("ID = '" & CStr(Me.lstPartnerships.SelectedValue) & "'")
                r(0).Delete()
                Me.daPartnerships.Update(Me.dsPartnership.Tables("partnerships"))

            End If
        End If
        Try
            Me.lstInvestors.SelectedIndex = Me.curInvestor
        Catch exp As Exception
        End Try

    End Sub

    ''' <summary>
    ''' After opening the investor form, both saved positions are restored, each guarded against an
    ''' index that is out of range.
    ''' </summary>
    Private Sub lstInvestors_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstInvestors.DoubleClick, cmdEditi.Click, MenuItem1.Click
        If Me.lstInvestors.SelectedIndex < 0 Then
            MsgBox("You must select an investor to edit.")
        Else
            Dim frminv As New frmInvestor
            ' The Key column, set as ValueMember on each rebuild, is passed as an Integer.
            frminv.key = CInt(Me.lstInvestors.SelectedValue)
            frminv.MdiParent = Me.ParentForm
            frminv.frmnav = Me
            frminv.Show()
        End If
        Try
            Me.lstPartnerships.SelectedIndex = Me.curPartner
        Catch
        End Try
        Try
            Me.lstInvestors.SelectedIndex = Me.curInvestor
        Catch
        End Try

    End Sub

    Private Sub cmdADDi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdADDi.Click, MenuItem2.Click
        Dim frminv As New frmInvestor
        frminv.key = 0
        ' The new investor's form receives the ID of whichever partnership is currently selected,
        ' with no check that one is.
        frminv.ID = CStr(Me.lstPartnerships.SelectedValue)
        frminv.MdiParent = Me.ParentForm
        frminv.frmnav = Me
        frminv.Show()
    End Sub

    Private Sub cmdDELETEi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDELETEi.Click, MenuItem3.Click
        Dim r As System.Data.DataRow()

        If Me.lstInvestors.SelectedIndex < 0 Then
            MsgBox("You must select an investor to delete.")
        Else
            If MsgBox("DELETE this Investor?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The key is inserted unquoted because the filter compares it as a number, unlike
                ' the quoted ID used for partnerships.
                r = Me.dsInvestor.Tables("Investors").Select("key = " & CStr(Me.lstInvestors.SelectedValue))
                r(0).Delete()
                Me.daInvestors.Update(Me.dsInvestor.Tables("Investors"))
            End If
        End If

    End Sub

    Private Sub cmdTransferi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTransferi.Click, MenuTransfer.Click
        Dim frmTran As New frmTransfer
        Dim r As Data.DataRow()
        If Me.lstInvestors.SelectedIndex < 0 Then
            MsgBox("You must select an investor to transfer.")
            Exit Sub
        End If
        r = Me.dsInvestor.Tables("Investors").Select("key = " & CStr(Me.lstInvestors.SelectedValue))
        ' Only the investor key is passed to the transfer form; it gets no frmnav reference.
        frmTran.key = CInt(Me.lstInvestors.SelectedValue)
        frmTran.MdiParent = Me.ParentForm
        frmTran.Show()
    End Sub

    Private Sub lstInvestors_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstInvestors.Click
        Me.curInvestor = Me.lstInvestors.SelectedIndex
    End Sub

    ''' <summary>
    ''' Fills the partnership list and its delete command, then attaches help topics. Here
    ''' DataSource is set before the members, the reverse of the order used for investors.
    ''' </summary>
    Private Sub frmNavigate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim daCMDB As OleDbCommandBuilder

        Main.ProgramHelp.SetShowHelp(Me, True)
        Me.daPartnerships = New OleDbDataAdapter("SELECT * FROM Partnerships", Main.CN.ConnectionString)
        Me.daPartnerships.Fill(Me.dsPartnership, "Partnerships")
        daCMDB = New OleDbCommandBuilder(Me.daPartnerships)
        daCMDB.QuotePrefix = "["
        daCMDB.QuoteSuffix = "]"
        Me.daPartnerships.DeleteCommand = daCMDB.GetDeleteCommand()
        Me.lstPartnerships.DataSource = Me.dsPartnership.Tables("Partnerships")
        Me.lstPartnerships.DisplayMember = "Name"
        Me.lstPartnerships.ValueMember = "ID"
        Main.ProgramHelp.SetShowHelp(Me.lstPartnerships, True)
        ' With HelpNavigator.Topic, pressing help on each list opens the named page in the help
        ' file configured on Main.ProgramHelp.
        Main.ProgramHelp.SetHelpKeyword(Me.lstPartnerships, "PartnershipList.htm")
        Main.ProgramHelp.SetHelpNavigator(Me.lstPartnerships, HelpNavigator.Topic)
        Main.ProgramHelp.SetShowHelp(Me.lstInvestors, True)
        Main.ProgramHelp.SetHelpKeyword(Me.lstInvestors, "InvestorList.htm")
        Main.ProgramHelp.SetHelpNavigator(Me.lstInvestors, HelpNavigator.Topic)

    End Sub

    Private Sub lstPartnerships_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles lstPartnerships.HelpRequested

    End Sub
End Class
