Imports System.Data.OleDb

''' <summary>
''' Makes two investors of one partnership one: the second investor's amounts, checks and
''' pre-checks go to the investor that is kept, and the second investor is deleted.
''' </summary>
Public Class frmCombine

    Private daInv As OleDbDataAdapter
    Private dsInv As DataSet

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmCombine_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListPartnerships(lstPartnerships, False)

        ProgramHelp.SetShowHelp(Me, True)
        ProgramHelp.SetHelpKeyword(Me, "CombineInvestors.htm")
        ProgramHelp.SetHelpNavigator(Me, HelpNavigator.Topic)
    End Sub

    Private Sub lstPartnerships_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPartnerships.SelectedIndexChanged
        GetInvestors()
    End Sub

    ''' <summary>
    ''' Both lists show the partnership's investors; each gets its own view of the one table so
    ''' that they select apart.
    ''' </summary>
    Public Sub GetInvestors()
        daInv = New OleDbDataAdapter("SELECT * FROM Investors WHERE PartnershipID = ? ORDER BY LastName, FirstName", CN.ConnectionString)
        daInv.SelectCommand.Parameters.AddWithValue("PartnershipID", CStr(lstPartnerships.SelectedValue))
        Dim cb As New OleDbCommandBuilder(daInv)
        cb.QuotePrefix = "["
        cb.QuoteSuffix = "]"
        daInv.UpdateCommand = cb.GetUpdateCommand
        daInv.DeleteCommand = cb.GetDeleteCommand
        dsInv = New DataSet("Investors")
        daInv.Fill(dsInv, "Investors")

        lstKeep.DataSource = New DataView(dsInv.Tables("Investors"))
        lstKeep.DisplayMember = "DisplayName"
        lstKeep.ValueMember = "Key"
        lstCombine.DataSource = New DataView(dsInv.Tables("Investors"))
        lstCombine.DisplayMember = "DisplayName"
        lstCombine.ValueMember = "Key"
        lstKeep.SelectedIndex = -1
        lstCombine.SelectedIndex = -1
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdCombine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCombine.Click
        If lstKeep.SelectedIndex < 0 Or lstCombine.SelectedIndex < 0 Or CStr(lstKeep.SelectedValue) = CStr(lstCombine.SelectedValue) Then
            MsgBox("You must select two different investors to combine.")
            Exit Sub
        End If
        Dim drKeep As DataRow = dsInv.Tables("Investors").Select("Key = " & CStr(lstKeep.SelectedValue))(0)
        Dim drOld As DataRow = dsInv.Tables("Investors").Select("Key = " & CStr(lstCombine.SelectedValue))(0)
        For Each col As String In New String() {"PartnerPercent", "RegularDist", "Withholding", "DistYTD", "WithYTD", "DistPriorYear", "WithPriorYear"}
            drKeep(col) = CDec(drKeep(col)) + CDec(drOld(col))
        Next

        Try
            ' The checks and pre-checks move before the investor they belong to is deleted.
            Dim cmd As New OleDbCommand
            cmd.Connection = CN
            For Each tbl As String In New String() {"Checks", "PreChecks"}
                cmd.CommandText = "UPDATE " & tbl & " SET [Key] = ? WHERE [Key] = ?"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("NewKey", drKeep("Key"))
                cmd.Parameters.AddWithValue("OldKey", drOld("Key"))
                cmd.ExecuteNonQuery()
            Next
            drOld.Delete()
            daInv.Update(dsInv, "Investors")
        Catch exG As Exception
            MsgBox("Error while combining investors: " & exG.Message)
        End Try
        GetInvestors()
    End Sub

End Class
