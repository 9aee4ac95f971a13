Imports System.Data.OleDb

''' <summary>
''' Sets the year-to-date distribution and withholding totals of a partnership's investors by
''' hand.
''' </summary>
Public Class frmDistYTD

    Private daInv As OleDbDataAdapter
    Private dsInv As DataSet

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmDistYTD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = 0
        Me.Left = 0
        ListPartnerships(lstPartnerships, False)

        ProgramHelp.SetShowHelp(Me, True)
        ProgramHelp.SetHelpKeyword(Me, "UpdateYTD.htm")
        ProgramHelp.SetHelpNavigator(Me, HelpNavigator.Topic)
    End Sub

    Private Sub lstPartnerships_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPartnerships.SelectedIndexChanged
        GetInvestors()
    End Sub

    Public Sub GetInvestors()
        ' Key is selected for the command builder; only the two totals can be edited.
        daInv = New OleDbDataAdapter("SELECT Key, DisplayName, DistYTD, WithYTD FROM Investors WHERE PartnershipID = ? ORDER BY LastName, FirstName", CN.ConnectionString)
        daInv.SelectCommand.Parameters.AddWithValue("PartnershipID", CStr(lstPartnerships.SelectedValue))
        Dim cb As New OleDbCommandBuilder(daInv)
        cb.QuotePrefix = "["
        cb.QuoteSuffix = "]"
        daInv.UpdateCommand = cb.GetUpdateCommand
        dsInv = New DataSet("Investors")
        daInv.Fill(dsInv, "Investors")

        grdInvestors.DataSource = dsInv.Tables("Investors")
        grdInvestors.Columns("Key").Visible = False
        grdInvestors.Columns("DisplayName").ReadOnly = True
        grdInvestors.Columns("DisplayName").Width = 250
    End Sub

    ''' <summary>A total that is not a number is refused and the cell gets its old value back.</summary>
    Private Sub grdInvestors_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles grdInvestors.DataError
        grdInvestors.CancelEdit()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            grdInvestors.EndEdit()
            BindingContext(dsInv.Tables("Investors")).EndCurrentEdit()
            daInv.Update(dsInv, "Investors")
            Me.Close()
        Catch exG As Exception
            MsgBox("Error while saving the totals: " & exG.Message)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

End Class
