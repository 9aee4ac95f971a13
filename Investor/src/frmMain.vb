' Serves as the program's MDI parent window. Constructing it runs Main.Initialize_Program. Loading
' it either exits when Main.TrialCancel is set or shows one frmNavigate child, and closing it
' closes that child and then calls Main.Close_Program. Most menu handlers create a new child form,
' attach it here through MdiParent and show it, so repeated clicks open separate instances; the
' print and layout forms are shown modally instead. A purchase menu calls a COM purchase engine
' and, on success, stores the serial number and clears Main.DEMO.
Option Explicit On 
Public Class frmMain
    ''' <summary>
    ''' Created with the form and kept for its lifetime. Load shows it as an MDI child, Resize
    ''' stretches it over the client area, and Closing closes it.
    ''' </summary>
    Private frmNav As New frmNavigate

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

        Call Main.Initialize_Program()
	End Sub

    Private Sub editPartnerships_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Each click opens a new instance. MdiParent is set before Show so the form opens inside
        ' this window.
        Dim pFrm As New frmPartnerships()
        pFrm.MdiParent = Me
        pFrm.Show()
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()

    End Sub

    Private Sub editInvestors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim CltFrm As New frmInvestors()
        CltFrm.MdiParent = Me

        CltFrm.Show()
    End Sub

    Private Sub rptInvestor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rptInvestor.Click
        Dim InvFrm As New frmInvestorListing
        InvFrm.MdiParent = Me
        InvFrm.Show()
    End Sub

    Private Sub checkStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkStart.Click

        Dim chkFrm As New frmCheckStart()
        chkFrm.MdiParent = Me
        ' Only an exception from Show is caught. It is written to the console and the handler
        ' returns without telling the user.
        Try
            chkFrm.Show()
        Catch ex As Exception
            Console.WriteLine(ex.Message)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Two menu items share this handler, so both open the same pre-check register form.
    ''' </summary>
    Private Sub rptPreCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rptPreCheck.Click, checkPreCheck.Click
        Dim chkFrm As New frmPreCheckRegister()
        chkFrm.MdiParent = Me
        chkFrm.Show()

    End Sub

    Private Sub checkPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkPost.Click
        Dim chkFrm As New frmPostChecks()
        chkFrm.MdiParent = Me
        chkFrm.Show()
    End Sub

    Private Sub checkPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkPrint.Click
        Dim chkFrm As New frmPrintChecks()
        ' Shown modally and without an MDI parent, so this call blocks until the print form
        ' closes.
        chkFrm.ShowDialog()

    End Sub

    Private Sub checkPreMaintenance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkPreMaintenance.Click
        Dim chkFrm As New frmListChecks()
        ' chktbl is set before Show so the list form gets "PreChecks". checkMaintenance opens the
        ' same form without setting it, leaving frmListChecks' own default.
        chkFrm.chktbl = "PreChecks"
        chkFrm.MdiParent = Me
        chkFrm.Show()

    End Sub


    Private Sub rptLabels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rptLabels.Click
        Dim chkFrm As New frmLabels()
        chkFrm.MdiParent = Me
        chkFrm.Show()

    End Sub

    Private Sub checkMaintenance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkMaintenance.Click
        Dim chkFrm As New frmListChecks()
        chkFrm.MdiParent = Me
        chkFrm.Show()

    End Sub

    Private Sub rptBank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rptBank.Click
        Dim bankfrm As New frmCheckRegister()
        bankfrm.MdiParent = Me
        bankfrm.Show()
    End Sub

    Private Sub editCombine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editCombine.Click
        Dim comfrm As New frmCombine()
        comfrm.MdiParent = Me
        comfrm.Show()

    End Sub

    Private Sub editDistributions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editDistributions.Click
        Dim distfrm As New frmDistYTD()
        distfrm.MdiParent = Me
        distfrm.Show()
    End Sub


    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpHelp.Click
        ' Looks for the manual in the folder held in aPath, the same path Load gives the help
        ' provider.
        Help.ShowHelp(Me, aPath & "\users manual.chm")
    End Sub

    Public Sub rptSample_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rptSample.Click

        Dim rptDoc As New System.Drawing.Printing.PrintDocument
        Dim dlg As New PrintDialog
        ' Main.SampleCheck draws the page. Print raises PrintPage only when the dialog is not
        ' cancelled.
        AddHandler rptDoc.PrintPage, AddressOf Main.SampleCheck
        dlg.Document = rptDoc

        ' Any result other than Cancel prints. Because dlg.Document is rptDoc, the printer chosen
        ' in the dialog is the one used.
        If Not dlg.ShowDialog() = DialogResult.Cancel Then
            rptDoc.Print()
        End If
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        Dim abtfrm As New frmAbout()
        abtfrm.MdiParent = Me
        abtfrm.Show()

    End Sub

	Private Sub frmMain_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
		' Runs on every activation, so once DEMO is False the buy menu stays hidden. Nothing here
		' makes it visible again.
		If Main.DEMO = False Then
			mnuBuy.Visible = False
		End If
	End Sub
	Private Sub mnuBuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBuy.Click

		' Declared as Object so purchase, GetSerialNumberCount and GetSerialNumber are bound late,
		' at run time.
		Dim smeng As Object
		Dim RetVal As Integer
		'Create an ESELLERATECONTROLLib.EsellerateControl object
		smeng = CreateObject("eSellerateControl.350")

		'Ask for purchase
		RetVal = smeng.purchase(Main.PubID, Main.EsID, "", "http://www.solmezo.com/investor.htm", "Michael Solmezo Computer Services Real Estate Investor Manager", "", 0, "", Main.AffID, "", Main.ActID, "")

		'Process result
		Select Case RetVal
			' Only -2 and the listed -25000 range show a message. Cancellations and any unlisted
			' code fall through without feedback.
			Case -3
				'Dialog was cancelled, no message required
			Case -2
				MsgBox("The eSellerate Purchase engine was not found!!")
			Case -1
				'Transaction processing window closed, no message required
			Case -25000
				'Specified product name is not registered with SMS
				RetVal = MsgBox("Product activation for Real Estate Investor Manager failed. Please contact the makers of Real Estate Investor Manager for further information." & vbCrLf & vbCrLf & "(" & _
				   "Error = -25000)", MsgBoxStyle.Exclamation, "Error")
			Case -25001
				'Server response timed out, serial number not written to registry
				RetVal = MsgBox("Product activation for Real Estate Investor Manager failed. Our server may not have finished processing your order yet. Please re" & _
				   "check your serial number and try again in a few minutes." & (vbCrLf & vbCrLf & "(" & "Error = -25001)"), MsgBoxStyle.Exclamation, "Error")
			Case -25002
				'An error occured downloading, serial number not written to registry
				RetVal = MsgBox("Product activation for Real Estate Investor Manager failed. Please contact the makers of Real Estate Investor Manager for further information." & vbCrLf & vbCrLf & "(" & _
				   "Error = -25002)", MsgBoxStyle.Exclamation, "Error")
			Case -25003
				'An error occured writing to registry using regkey data
				RetVal = MsgBox("Product activation for Real Estate Investor Manager failed. Please contact the makers of Real Estate Investor Manager for further information." & vbCrLf & vbCrLf & "(" & _
				   "Error = -25003)", MsgBoxStyle.Exclamation, "Error")
			Case -25004
				'An error occured writing to registry using value name
				RetVal = MsgBox("Product activation for Real Estate Investor Manager failed. Please contact the makers of Real Estate Investor Manager for further information." & vbCrLf & vbCrLf & "(" & _
				   "Error = -25004)", MsgBoxStyle.Exclamation, "Error")
			Case -25005
				'Serial number no longer valid, another user registered
				RetVal = MsgBox("Product activation for Real Estate Investor Manager failed. Real Estate Investor Manager has already been registered on another" & _
				   " computer. Please contact the makers of Real Estate Investor Manager for further information." & (vbCrLf & vbCrLf & "(" & "Error = -25005)"), MsgBoxStyle.Exclamation, "Error")
			Case -25009
				'Network installation of admin file is not enabled
				RetVal = MsgBox("Product activation for Real Estate Investor Manager failed. Real Estate Investor Manager has already been registered on another" & _
				   " computer. Please contact the makers of Real Estate Investor Manager for further information." & (vbCrLf & vbCrLf & "(" & "Error = -25009)"), MsgBoxStyle.Exclamation, "Error")
			' Zero is the only code that changes state. The serial number at the index equal to
			' GetSerialNumberCount is saved through SaveSetting under the Options section, and the
			' program leaves demo mode.
			Case 0
				'Success
				Dim nSNCount As Integer
				Dim SNKey As String
				nSNCount = smeng.GetSerialNumberCount
				SNKey = smeng.GetSerialNumber(nSNCount)
				SaveSetting("MBCSREI", "Options", "SerialNumber", SNKey)
                mnuBuy.Visible = False
                ' Clearing DEMO keeps the menu hidden on later activations, because Activated
                ' checks it each time.
                DEMO = False

		End Select
		' Releases the COM reference whichever case was taken.
		smeng = Nothing
	End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' When the trial has been cancelled, the window closes and the application exits before
        ' any help or navigation setup runs.
        If Main.TrialCancel Then
            Me.Finalize()
            Me.Close()
            Application.Exit()
            Exit Sub
        End If
        ' Points the shared help provider at the manual and enables it for this form, so F1 opens
        ' the manual. HelpButton adds the caption help button, which Windows Forms shows only when
        ' the minimize and maximize boxes are off.
        Main.ProgramHelp.HelpNamespace = Main.aPath & "\users manual.chm"

        Main.ProgramHelp.SetShowHelp(Me, True)
        Me.HelpButton = True
        ' Made an MDI child and shown once here. The Resize handler then keeps it sized to the
        ' client area.
        frmNav.MdiParent = Me
        frmNav.Show()

    End Sub

    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        frmNav.Top = 0
        frmNav.Left = 0
        ' Kept 5 pixels smaller than the client area in each dimension and anchored top-left. For
        ' example, an 800 by 600 client area gives a 795 by 595 navigation window.
        frmNav.Height = Me.ClientSize.Height - 5
        frmNav.Width = Me.ClientSize.Width - 5
    End Sub

    Private Sub mnuLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLayout.Click


        Dim lofrm As New CheckLayout()
        lofrm.ShowDialog()

    End Sub

    Private Sub mnuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClose.Click
        ' The confirmation guards Main.CloseYear, which the prompt says sets all year-to-date
        ' amounts to zero. Only OK proceeds; Cancel or dismissing the box does nothing.
        Dim tMsg As String = "Are you sure that you want to close the year now? (All Year-to-Date amounts will be set to zero)"
        Dim rVal As MsgBoxResult = MsgBox(tMsg, MsgBoxStyle.OKCancel)
        If rVal = vbOK Then
            Call Main.CloseYear()
        End If
    End Sub

    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Any error while closing the navigation form is swallowed, so Main.Close_Program still
        ' runs.
        Try
            frmNav.Close()
        Catch ex As System.Exception

        End Try
        Main.Close_Program()
    End Sub
End Class
