' Shows the partnerships table in a list box and opens edit, add and member forms for the chosen
' entry. The list is reloaded from the database every time the form is activated, and its
' ValueMember supplies the ID passed to each child form. Child forms get this form's MDI parent,
' so they open beside it rather than inside it.
Option Strict Off
Option Explicit On 

Public Class frmPartnerships

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddHandler Me.Closing, AddressOf Form_Closing
        Me.Top = 0
        Me.Left = 0
    End Sub
    Public Sub Form_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)

    End Sub


    Private Sub cmdEXIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEXIT.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' One handler serves the list double-click, the Edit menu item and the Edit button.
    ''' SelectedValue is the row's ID only because Activated set ValueMember to "ID".
    ''' </summary>
    Private Sub lstPartnerships_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPartnerships.DoubleClick, MenuEdit.Click, cmdEDIT.Click
        If Me.lstPartnerships.SelectedIndex < 0 Then
            MsgBox("You must select a partnership to edit.")
            Exit Sub
        End If
        Dim f As New frmPartnership
        f.ID = Me.lstPartnerships.SelectedValue
        ' Using ParentForm makes the editor a sibling child of the same MDI container.
        f.MdiParent = Me.ParentForm
        f.Show()
    End Sub

    Private Sub cmdADD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdADD.Click, MenuAdd.Click
        Dim f As New frmPartnership
        f.ID = ""
        f.MdiParent = Me.ParentForm
        f.Show()
    End Sub

    Private Sub cmdInvestors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInvestors.Click, MenuInvestors.Click
        If Me.lstPartnerships.SelectedIndex < 0 Then
            MsgBox("You must select a partnership for the members you want to display.")
            Exit Sub
        End If
        Dim f As New frmInvestors
        f.ID = Me.lstPartnerships.SelectedValue
        f.MdiParent = Me.ParentForm
        f.Show()
    End Sub

    Private Sub cMenu_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles cMenu.Popup
        Dim m As Menu = sender
        Dim x As Integer
        x = Me.lstPartnerships.SelectedIndex
    End Sub


    Private Sub frmPartnerships_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' The table is queried again on each activation, so the list picks up changes made in
        ' other forms once focus returns. Only CN's connection string is used; the adapter opens
        ' and closes its own connection.
        Dim da As New OleDb.OleDbDataAdapter("SELECT * FROM Partnerships", CN.ConnectionString)
        Dim ds As New DataSet("Partnerships")
        da.Fill(ds, "Partnerships")
        Me.lstPartnerships.DataSource = ds.Tables("Partnerships")
        Me.lstPartnerships.DisplayMember = "Name"
        Me.lstPartnerships.ValueMember = "ID"
    End Sub


    Private Sub lstPartnerships_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstPartnerships.MouseDown
        Dim lb As ListBox = sender
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right-click also changes the selection, so commands that read SelectedIndex act on
            ' the entry that was clicked.
            lb.SelectedIndex = GetLBIndex(lb)
        End If
    End Sub

End Class
