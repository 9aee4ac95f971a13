''' <summary>
''' Lets the user choose a partnership, one of its investors and a date range, then hands those
''' choices to PostChecks along with the lstPosted list. Load fills the partnership list with an
''' "&lt;ALL&gt;" entry (ID 0) at the top. Each partnership selection change refills the investor
''' list through GetInvestors, again with an "&lt;ALL&gt;" entry (Key 0) first. The Post button
''' reads the current selections and dates and passes them on.
''' </summary>
Public Class frmPostChecks
    Private daP As New OleDb.OleDbDataAdapter("SELECT * FROM Partnerships ORDER " & _
                                                "BY Name", _
                                                Main.CN.ConnectionString)

    Private daI As New OleDb.OleDbDataAdapter("SELECT * FROM Investors ORDER BY " & _
                                                "PartnershipID, " & _
                                                "LastName, " & _
                                                "FirstName", _
                                                Main.CN.ConnectionString)

    Private daC As OleDb.OleDbDataAdapter
    Private dsC As DataSet


    Private Sub frmPostChecks_Load(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles MyBase.Load


        Dim dsP As New DataSet("Partnerships")

        ' FillSchema supplies the columns so NewRow can be built before any data is read; adding
        ' the "<ALL>" row before Fill puts it at index 0, ahead of the rows sorted by name.
        daP.FillSchema(dsP, SchemaType.Source, "Partnerships")
        Dim drP As DataRow = dsP.Tables("Partnerships").NewRow
        drP("ID") = 0
        drP("Name") = "<ALL>"
        dsP.Tables("Partnerships").Rows.Add(drP)
        daP.Fill(dsP, "Partnerships")

        lstPartnerships.BeginUpdate()
        ' The members come first, so the selection change that binding raises already has the ID.
        lstPartnerships.DisplayMember = "Name"
        lstPartnerships.ValueMember = "ID"
        lstPartnerships.DataSource = dsP.Tables("Partnerships")
        ' Selects the "<ALL>" row, which also raises a selection change and so loads the investor
        ' list.
        lstPartnerships.SelectedIndex = 0
        lstPartnerships.EndUpdate()

        ProgramHelp.SetShowHelp(Me, True)
        ProgramHelp.SetHelpKeyword(Me, "PostChecks.htm")
        ProgramHelp.SetHelpNavigator(Me, HelpNavigator.Topic)

    End Sub

    Public Sub GetInvestors()
        ' Any failure leaves the investor list as it was, and is shown.
        Try
            Dim strSQL As String = "SELECT Key, DisplayName FROM Investors " & _
                                    "WHERE PartnershipID = ? " & _
                                    "ORDER BY LastName, FirstName"

            Dim da As New OleDb.OleDbDataAdapter(strSQL, CN.ConnectionString)
            ' If SelectedValue is Nothing, appending "" still yields a string; the ID is sent as
            ' text, so "<ALL>" is sent as "0".
            da.SelectCommand.Parameters.AddWithValue("PartnershipID", CStr(lstPartnerships.SelectedValue) & "")
            Dim ds As New DataSet("Investors")

            ' Same pattern as Load: schema first, then the "<ALL>" row with Key 0, then the
            ' matching investors after it.
            da.FillSchema(ds, SchemaType.Source, "Investors")
            Dim dr As DataRow
            dr = ds.Tables("Investors").NewRow
            dr("Key") = 0
            dr("DisplayName") = "<ALL>"
            ds.Tables("Investors").Rows.Add(dr)
            da.Fill(ds, "Investors")


            lstInvestors.DataSource = ds.Tables("Investors")
            lstInvestors.DisplayMember = "DisplayName"
            lstInvestors.ValueMember = "Key"
            ' Resets the choice to "<ALL>" each time the partnership changes.
            lstInvestors.SelectedIndex = 0

        Catch ex As Exception
            MsgBox("Error reading the investors: " & ex.Message)
        End Try
    End Sub


    Private Sub lstPartnerships_SelectedIndexChanged(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
                                Handles lstPartnerships.SelectedIndexChanged
        GetInvestors()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.Close()

    End Sub

    Private Sub cmdPost_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles cmdPost.Click


        Dim strPartnershipID As String = lstPartnerships.SelectedValue
        Dim intInvestor As Integer = lstInvestors.SelectedValue
        ' .Date drops the time of day, so both ends of the range are whole dates.
        Dim datFrom As Date = dtFrom.Value.Date
        Dim datTo As Date = dtTo.Value.Date

        PostChecks(strPartnershipID, intInvestor, datFrom, datTo, lstPosted)

    End Sub
End Class
