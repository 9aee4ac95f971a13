''' <summary>
''' A form for laying out where the check fields print: each field is a label on pnlCheckLayout that
''' the user drags with the mouse or nudges with the arrow keys, while lblLocation shows panel
''' coordinates. Load reads the positions from the first row of the Control table, and cmdSave_Click
''' writes the current label locations back to that same row. The dirty flag is set by every drop
''' and arrow move and cleared only by a successful save or a declined prompt, and the exit, print
''' and closing handlers read it to ask about saving. Defaults come from the dForX-style values, and
''' printing hands the page to Main.SampleCheck.
''' </summary>
Public Class CheckLayout

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

	''' <summary>
	''' Last label pressed with any mouse button; the drop handler moves it and mnuDefault_Click
	''' resets it.
	''' </summary>
	Dim lblCurrent As Label
	''' <summary>
	''' True while moved positions are unsaved.
	''' </summary>
	Dim dirty As Boolean = False
    ''' <summary>
    ''' Stays False until the first LocationChanged has centered the form, so later moves by the
    ''' user are not undone.
    ''' </summary>
    Dim loaded As Boolean = False

    Private Sub CheckLayout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.Width = 792
		Me.Height = 400
		' Centers on the primary screen's working area, e.g. 1024x768 gives Top (768-400)/2 = 184
		' and Left (1024-792)/2 = 116.
		Me.Top = (System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Size.Height - Me.Height) / 2
		Me.Left = (System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Size.Width - Me.Width) / 2
		Dim daCheckLayout As New OleDb.OleDbDataAdapter("SELECT * FROM Control", CN.ConnectionString)
		Dim dsCheckLayout As New DataSet("Control")
		Dim drCheckLayout As DataRow

		' An empty Control table leaves nothing to position, so the form closes.
		If daCheckLayout.Fill(dsCheckLayout, "Control") = 0 Then
			MsgBox("Error loading check postions.")
			Me.Close()
			Exit Sub
		End If

		' Only the first row is read; any further rows are ignored.
		drCheckLayout = dsCheckLayout.Tables("Control").Rows(0)
		lblFor.Left = CInt(drCheckLayout("posForX"))
		lblFor.Top = CInt(drCheckLayout("posForY"))

		lblDate.Left = CInt(drCheckLayout("posDateX"))
		lblDate.Top = CInt(drCheckLayout("posDateY"))

		lblPayee.Left = CInt(drCheckLayout("posPayeeX"))
		lblPayee.Top = CInt(drCheckLayout("posPayeeY"))

		lblAmount.Left = CInt(drCheckLayout("posAmountX"))
		lblAmount.Top = CInt(drCheckLayout("posAmountY"))

		lblAlpha.Left = CInt(drCheckLayout("posAlphaX"))
		lblAlpha.Top = CInt(drCheckLayout("posAlphaY"))

		lblAddress.Left = CInt(drCheckLayout("posAddressX"))
		lblAddress.Top = CInt(drCheckLayout("posAddressY"))

		lblMemo.Left = CInt(drCheckLayout("posMemoX"))
		lblMemo.Top = CInt(drCheckLayout("posMemoY"))

		dsCheckLayout.Dispose()
		daCheckLayout.Dispose()

		'*** Set up the help file
		ProgramHelp.SetShowHelp(Me, True)
		ProgramHelp.SetHelpKeyword(Me, "CheckLayout.htm")
		ProgramHelp.SetHelpNavigator(Me, Windows.Forms.HelpNavigator.Topic)

		lblFor.Focus()
	End Sub

	Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
		Dim dcbCheckLayout As OleDb.OleDbCommandBuilder
		Dim daCheckLayout As New OleDb.OleDbDataAdapter("SELECT * FROM Control", CN.ConnectionString)
		Dim drCheckLayout As DataRow
		Dim dsCheckLayout As New DataSet("Control")

		If daCheckLayout.Fill(dsCheckLayout, "Control") = 0 Then
			MsgBox("Error savinging check postions.")
			Exit Sub
		End If

		' The builder derives the UPDATE from the SELECT and needs key column information from
		' Control to do so; the brackets quote table and column names in the generated SQL.
		dcbCheckLayout = New System.Data.OleDb.OleDbCommandBuilder(daCheckLayout)
		dcbCheckLayout.QuotePrefix = "["
		dcbCheckLayout.QuoteSuffix = "]"
		daCheckLayout.UpdateCommand = dcbCheckLayout.GetUpdateCommand

		drCheckLayout = dsCheckLayout.Tables("Control").Rows(0)

		' Location is relative to the panel, the same frame Load read the values into.
		drCheckLayout("posForX") = lblFor.Location.X
		drCheckLayout("posForY") = lblFor.Location.Y

		drCheckLayout("posDateX") = lblDate.Location.X
		drCheckLayout("posDateY") = lblDate.Location.Y

		drCheckLayout("posPayeeX") = lblPayee.Location.X
		drCheckLayout("posPayeeY") = lblPayee.Location.Y

		drCheckLayout("posAmountX") = lblAmount.Location.X
		drCheckLayout("posAmountY") = lblAmount.Location.Y

		drCheckLayout("posAlphaX") = lblAlpha.Location.X
		drCheckLayout("posAlphaY") = lblAlpha.Location.Y

		drCheckLayout("posAddressX") = lblAddress.Location.X
		drCheckLayout("posAddressY") = lblAddress.Location.Y

		drCheckLayout("posMemoX") = lblMemo.Location.X
		drCheckLayout("posMemoY") = lblMemo.Location.Y

		Try
			daCheckLayout.Update(dsCheckLayout, "Control")
			' Cleared only after the database write succeeds, so the Closing handler can tell a
			' failed save from a good one.
			dirty = False
		Catch ex As Exception
			MsgBox("Error updating check positions: " & ex.Message)
		End Try

		daCheckLayout.Dispose()
		dsCheckLayout.Dispose()

	End Sub

	Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.Click
		' If the save chosen here fails, dirty stays set and the Closing handler raised by
		' Me.Close asks again; changes declined here are not asked about again.
		If dirty Then
			Select Case MsgBox("Do you want to save your changes?", MsgBoxStyle.YesNoCancel)
				Case MsgBoxResult.Yes
					'Save
					cmdSave_Click(sender, e)
				Case MsgBoxResult.No
					dirty = False
				Case MsgBoxResult.Cancel
					Exit Sub
			End Select
		End If
		Me.Close()
	End Sub

	Private Sub cmdDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDefault.Click
		' Moves every label to its default, with CInt converting each value to whole pixels; the
		' database is untouched until Save.
		lblFor.Left = CInt(dForX)
		lblFor.Top = CInt(dForY)
		lblDate.Left = CInt(dDateX)
		lblDate.Top = CInt(dDateY)
		lblPayee.Left = CInt(dPayeeX)
		lblPayee.Top = CInt(dPayeeY)
		lblAmount.Left = CInt(dAmountX)
		lblAmount.Top = CInt(dAmountY)
		lblAlpha.Left = CInt(dAlphaX)
		lblAlpha.Top = CInt(dAlphaY)
		lblAddress.Left = CInt(dAddressX)
		lblAddress.Top = CInt(dAddressY)
		lblMemo.Left = CInt(dMemoX)
		lblMemo.Top = CInt(dMemoY)
	End Sub

    Private Sub lbl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblFor.MouseDown, lblMemo.MouseDown, lblAmount.MouseDown, lblAddress.MouseDown, lblAlpha.MouseDown, lblPayee.MouseDown, lblDate.MouseDown
        lblCurrent = DirectCast(sender, Label)
        ' A right press still records the label in lblCurrent for mnuDefault_Click but starts no
        ' drag.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If
        ' The Label object itself is the drag data, which is what the drop handler checks for;
        ' this call returns once the drag ends.
        lblCurrent.DoDragDrop(lblCurrent, DragDropEffects.Move)
    End Sub

    Private Sub CheckLayout_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles pnlCheckLayout.DragEnter
        ' Without a Move effect the panel would refuse the drop and DragDrop would not be raised.
        e.Effect = DragDropEffects.Move
    End Sub

    Private Sub CheckLayout_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles pnlCheckLayout.DragDrop
        Dim pnlBox As Panel = DirectCast(sender, Panel)
        ' Only a label dragged from this panel is placed; anything dropped from outside is ignored.
        If Not e.Data.GetDataPresent(GetType(Label)) Then Exit Sub
        ' e.X and e.Y are screen coordinates; with the panel at screen (100, 200), a drop at (150,
        ' 260) puts the label's top-left corner at (50, 60).
        lblCurrent.Location = pnlBox.PointToClient(New Point(e.X, e.Y))
        lblCurrent.Refresh()
        dirty = True
    End Sub

    Private Sub pnlCheckLayout_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles pnlCheckLayout.DragOver
        Dim thePoint As Point = New Point(e.X, e.Y)
        thePoint = pnlCheckLayout.PointToClient(thePoint)
        ' Shows the cursor's panel coordinates live during the drag, in the same frame the label
        ' will land in.
        lblLocation.Text = CStr(thePoint.X) & ", " & CStr(thePoint.Y)
        lblLocation.Refresh()
        e.Effect = DragDropEffects.Move
    End Sub
    Private Sub lblFor_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFor.MouseEnter, lblMemo.MouseEnter, lblAmount.MouseEnter, lblAddress.MouseEnter, lblAlpha.MouseEnter, lblPayee.MouseEnter, lblDate.MouseEnter
        Dim lblBox As Label = DirectCast(sender, Label)
        lblLocation.Text = CStr(lblBox.Left) & ", " & CStr(lblBox.Top) & " (" & lblBox.Text & ")"
        lblLocation.Refresh()
        ' Brought to the front so an overlapped label can be seen and picked up.
        lblBox.BringToFront()
        lblBox.Focus()
    End Sub

    ''' <summary>
    ''' A label takes no focus, so the arrow keys reach the label under the mouse from here.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Dim lblBox As Label = TryCast(pnlCheckLayout.GetChildAtPoint(pnlCheckLayout.PointToClient(MousePosition)), Label)
        ' Only the four arrow keys with a label under the mouse are taken; any other key goes on
        ' to normal handling.
        If Not IsNothing(lblBox) And Array.IndexOf(New Keys() {Keys.Down, Keys.Left, Keys.Right, Keys.Up}, keyData) >= 0 Then
            lbl_KeyDown(lblBox, New KeyEventArgs(keyData))
            ' True marks the key as handled, so it does not also move focus between the form's
            ' controls.
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub mnuDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDefault.Click
        Dim mnuCurrent As MenuItem = DirectCast(sender, MenuItem)
        ' Matches on the label's text in lower case; the double ampersand is how a literal
        ' ampersand is stored in Text, and a label matching no case stays where it is.
        Select Case LCase(lblCurrent.Text)
            Case "for-"
                lblCurrent.Location = New Point(CInt(dForX), CInt(dForY))
            Case "date"
                lblCurrent.Location = New Point(CInt(dDateX), CInt(dDateY))
            Case "payee"
                lblCurrent.Location = New Point(CInt(dPayeeX), CInt(dPayeeY))
            Case "amount"
                lblCurrent.Location = New Point(CInt(dAmountX), CInt(dAmountY))
            Case "alpha amount"
                lblCurrent.Location = New Point(CInt(dAlphaX), CInt(dAlphaY))
            Case "name && address"
                lblCurrent.Location = New Point(CInt(dAddressX), CInt(dAddressY))
            Case "memo"
                lblCurrent.Location = New Point(CInt(dMemoX), CInt(dMemoY))
        End Select
    End Sub


    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        If dirty Then
            ' Answering No prints with the positions as they stand, unsaved.
            Select Case MsgBox("Save changes first?", MsgBoxStyle.YesNoCancel)
                Case MsgBoxResult.Yes
                    'Save
                    cmdSave_Click(sender, e)
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        Dim pd As New Printing.PrintDocument
        Dim printDialog1 As New PrintDialog
        ' Main.SampleCheck draws each page; closing the dialog with Cancel returns before anything
        ' prints.
        AddHandler pd.PrintPage, AddressOf Main.SampleCheck
        printDialog1.Document = pd
        If printDialog1.ShowDialog = DialogResult.Cancel Then Exit Sub
        pd.Print()
    End Sub

	Private Sub lbl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lblFor.KeyDown, lblMemo.KeyDown, lblAmount.KeyDown, lblAddress.KeyDown, lblAlpha.KeyDown, lblPayee.KeyDown, lblDate.KeyDown
		Dim lblBox As Label = DirectCast(sender, Label)
		' Each arrow moves one pixel, e.g. Right takes (40, 25) to (41, 25); other keys change
		' nothing, though the readout below is still refreshed.
		Select Case e.KeyData
			Case Keys.Down
                lblBox.Top += 1
                dirty = True
			Case Keys.Left
                lblBox.Left -= 1
                dirty = True
			Case Keys.Right
				lblBox.Left += 1
                dirty = True
			Case Keys.Up
				lblBox.Top -= 1
                dirty = True
		End Select
        lblLocation.Text = CStr(lblBox.Left) & ", " & CStr(lblBox.Top) & " (" & lblBox.Text & ")"
        lblLocation.Refresh()
    End Sub

    Private Sub CheckLayout_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If dirty Then
            ' Answering No lets the form close and drops the unsaved positions.
            Select Case MsgBox("Save changes first?", MsgBoxStyle.YesNoCancel, Nothing)
                Case MsgBoxResult.Yes
                    'Save
                    cmdSave_Click(sender, New System.EventArgs)
                    ' A failed save keeps the form open with its changes.
                    e.Cancel = dirty
                ' Keeps the form open with its changes.
                Case MsgBoxResult.Cancel
                    e.Cancel = True
                    Exit Sub
            End Select
        End If
    End Sub

    Private Sub CheckLayout_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LocationChanged
        If loaded Then
            Exit Sub
        End If
        ' Repeats Load's centering on the first location change, then stops for good.
        Me.Top = (System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Size.Height - Me.Height) / 2
        Me.Left = (System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Size.Width - Me.Width) / 2
        loaded = True
    End Sub

End Class
