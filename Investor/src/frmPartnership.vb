' Lets the user add or edit one Partnerships row through controls bound to a private data set.
' OnLoad picks edit mode when ID is non-blank: it fills that row by ID and builds an update
' command. Otherwise it loads only the table schema, adds one initialized blank row and builds an
' insert command. Save commits the bound edit, writes through the adapter, then refills the
' navigator form's list and reselects its entry before closing. ID must be set before the form
' loads, and frmnav before Save.
Imports System.Data.OleDb

Partial Public Class frmPartnership

    Friend ID As String
    Private daPartnership As New OleDbDataAdapter
    Private dsPartnership As New DataSet
    Public frmnav As frmNavigate

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)

        Top = 0
        Left = 0

        dsPartnership = New DataSet("Partnerships")

        ' Trim of an unset ID gives an empty string, so a missing ID means add mode.
        If Trim(ID) <> "" Then 'then this is an edit
            Text &= " <EDIT>"

            Dim strSelect As String = "SELECT * FROM Partnerships WHERE ID = ?"
            daPartnership = New OleDbDataAdapter(strSelect, CN.ConnectionString.ToString)
            daPartnership.SelectCommand.Parameters.AddWithValue("ID", ID)
            AddHandler daPartnership.FillError, New FillErrorEventHandler(AddressOf Me.daFillError)
            daPartnership.Fill(dsPartnership, "Partnerships")

            ' The builder derives the UPDATE statement from this adapter's SELECT; the brackets
            ' quote column names.
            Dim Cb As New OleDbCommandBuilder(daPartnership)
            Cb.QuotePrefix = "["
            Cb.QuoteSuffix = "]"
            daPartnership.UpdateCommand = Cb.GetUpdateCommand()

            BindFields(Me, dsPartnership, "Partnerships")

        Else 'this is new
            Text &= " <ADD>"
            Dim strSelect As String = "SELECT * FROM Partnerships"
            daPartnership = New OleDbDataAdapter(strSelect, CN.ConnectionString.ToString)

            AddHandler daPartnership.FillError, New FillErrorEventHandler(AddressOf Me.daFillError)
            ' FillSchema reads columns and constraints but no rows, so the table holds only the
            ' new row.
            daPartnership.FillSchema(dsPartnership, SchemaType.Source, "Partnerships")

            Dim rowNew As DataRow
            rowNew = dsPartnership.Tables("Partnerships").NewRow
            Initialize_newrow(rowNew, dsPartnership.Tables("Partnerships"))
            dsPartnership.Tables("Partnerships").Rows.Add(rowNew)

            Dim Cb As New OleDbCommandBuilder(daPartnership)
            Cb.QuotePrefix = "["
            Cb.QuoteSuffix = "]"
            daPartnership.InsertCommand = Cb.GetInsertCommand()


            BindFields(Me, dsPartnership, "Partnerships")
        End If

        ProgramHelp.SetShowHelp(Me, True)
        ProgramHelp.SetHelpKeyword(Me, "PartnershipEdit.htm")
        ProgramHelp.SetHelpNavigator(Me, HelpNavigator.Topic)

    End Sub

    Public Sub daFillError(ByVal sender As Object, ByVal args As System.Data.FillErrorEventArgs)

        MsgBox("There was an error while reading the database.")
        ' Setting Continue to False makes Fill throw the error after the message.
        args.Continue = False

    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            ' Pushes values still pending in the bound controls into the row before Update reads
            ' it.
            BindingContext(dsPartnership, "Partnerships").EndCurrentEdit()
            Dim rows As Integer = daPartnership.Update(dsPartnership, "Partnerships")

            ' Refresh the listbox, set the selection, and close
            Dim savedPartner As Integer = frmnav.curPartner
            ' Fill appends rows, so the table is cleared first.
            frmnav.dsPartnership.Tables("Partnerships").Clear()  'avoid duplication
            frmnav.daPartnerships.Fill(frmnav.dsPartnership, "Partnerships")
            frmnav.lstPartnerships.SetSelected(savedPartner, True)
            frmnav.lstPartnerships.Focus()
            Me.Close()

        Catch exp As OleDbException

            ' Every OleDbException from the save or refill reaches this message.
            MsgBox("You are trying to add a Partnership with the same Partnership ID as an existing Partnership.")

        Catch exp As Exception

            MsgBox(exp.Message)

        End Try

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

End Class
