Imports System.Data.OleDb

''' <summary>
''' Adds or edits one investor. A key of 0 adds a new investor to the partnership given by ID.
''' </summary>
Partial Public Class frmInvestor

    ''' <summary>
    ''' 0 means add a new investor and any other value is the Key to edit. This and ID must be set
    ''' before the form loads, because that is where the choice is made.
    ''' </summary>
    Public key As Integer
    Public ID As String
    ''' <summary>
    ''' This is an optional navigator whose investor list is refilled after a save; if it is left
    ''' Nothing, the save just closes the form.
    ''' </summary>
    Public frmnav As frmNavigate
    Private daInvestor As New OleDbDataAdapter
    Private dsInvestor As New DataSet

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)

        Top = 0
        Left = 0

        dsInvestor = New DataSet("Investors")

        ' An edit gets only an UpdateCommand and an add gets only an InsertCommand, matching the
        ' Modified or Added state of the one row when Update runs.
        If key <> 0 Then 'then this is an edit
            Text &= " <EDIT>"
            daInvestor = New OleDbDataAdapter("SELECT * FROM Investors WHERE Key = ?", CN.ConnectionString)
            daInvestor.SelectCommand.Parameters.AddWithValue("Key", key)
            daInvestor.Fill(dsInvestor, "Investors")

            Dim Cb As New OleDbCommandBuilder(daInvestor)
            Cb.QuotePrefix = "["
            Cb.QuoteSuffix = "]"
            daInvestor.UpdateCommand = Cb.GetUpdateCommand()

        Else 'this is new
            Text &= " <ADD>"
            daInvestor = New OleDbDataAdapter("SELECT * FROM Investors", CN.ConnectionString)
            ' FillSchema reads the columns and keys without any rows, so the new row is the only
            ' row and Rows(0) in cmdSave_Click finds it.
            daInvestor.FillSchema(dsInvestor, SchemaType.Source, "Investors")

            Dim rowNew As DataRow
            rowNew = dsInvestor.Tables("Investors").NewRow
            Initialize_newrow(rowNew, dsInvestor.Tables("Investors"))
            rowNew("PartnershipID") = ID
            ' A new investor has not left the partnership: 1900-01-01 is the stored "no date".
            rowNew("DateOut") = DateSerial(1900, 1, 1).Date
            dsInvestor.Tables("Investors").Rows.Add(rowNew)

            Dim Cb As New OleDbCommandBuilder(daInvestor)
            Cb.QuotePrefix = "["
            Cb.QuoteSuffix = "]"
            daInvestor.InsertCommand = Cb.GetInsertCommand()
        End If

        BindFields(Me, dsInvestor, "Investors")

        ProgramHelp.SetShowHelp(Me, True)
        ProgramHelp.SetHelpKeyword(Me, "InvestorEdit.htm")
        ProgramHelp.SetHelpNavigator(Me, HelpNavigator.Topic)

    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            ' Pending edits in the bound controls are pushed into the row first, so DisplayName
            ' and Payee are built from what was typed.
            BindingContext(dsInvestor, "Investors").EndCurrentEdit()
            Dim dr As DataRow = dsInvestor.Tables("Investors").Rows(0)
            dr("DisplayName") = GetDisplayName(dr("PartnershipID"), dr("TIN"), dr("Sequence"), dr("FirstName"), dr("LastName"))
            ' A blank payee becomes the trimmed first and last name. For example, " Ann " and
            ' "Lee" give "Ann Lee", and two blank names give an empty payee.
            If Trim(dr("Payee")) = "" Then
                dr("Payee") = Trim(Trim(dr("FirstName")) & " " & Trim(dr("LastName")))
            End If
            daInvestor.Update(dsInvestor, "Investors")

            ' Refresh the navigator's investor list, keep its selection, and close
            If Not frmnav Is Nothing Then
                ' The selection is kept by its position in the list, since clearing and refilling
                ' the table resets it; it is restored only while that position still exists.
                Dim savedInvestor As Integer = frmnav.curInvestor
                frmnav.dsInvestor.Tables("Investors").Clear()
                frmnav.daInvestors.Fill(frmnav.dsInvestor, "Investors")
                If savedInvestor >= 0 And savedInvestor < frmnav.lstInvestors.Items.Count Then
                    frmnav.lstInvestors.SetSelected(savedInvestor, True)
                End If
                frmnav.lstInvestors.Focus()
            End If
            Me.Close()

        Catch exp As Exception

            ' Any failure, including one from the update, shows its message and leaves the form
            ' open for another try.
            MsgBox(exp.Message)

        End Try

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

End Class
