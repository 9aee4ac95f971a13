Partial Class frmMain
    Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReport As System.Windows.Forms.MenuItem
    Friend WithEvents rptInvestor As System.Windows.Forms.MenuItem
    Friend WithEvents rptBank As System.Windows.Forms.MenuItem
    Friend WithEvents editDistributions As System.Windows.Forms.MenuItem
    Friend WithEvents rptLabels As System.Windows.Forms.MenuItem
    Friend WithEvents checkStart As System.Windows.Forms.MenuItem
    Friend WithEvents rptPreCheck As System.Windows.Forms.MenuItem
    Friend WithEvents checkPreCheck As System.Windows.Forms.MenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents mnuClose As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents rptSample As System.Windows.Forms.MenuItem
    Friend WithEvents editCombine As System.Windows.Forms.MenuItem
    Friend WithEvents checkMaintenance As System.Windows.Forms.MenuItem
    Friend WithEvents checkPrint As System.Windows.Forms.MenuItem
    Friend WithEvents checkPost As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLayout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.MenuItem
	Friend WithEvents mnuHelpHelp As System.Windows.Forms.MenuItem
	Friend WithEvents mnuBuy As System.Windows.Forms.MenuItem
	Friend WithEvents mnuCheckProcessing As System.Windows.Forms.MenuItem
	Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
	Friend WithEvents checkPreMaintenance As System.Windows.Forms.MenuItem
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.mnuEdit = New System.Windows.Forms.MenuItem
        Me.editCombine = New System.Windows.Forms.MenuItem
        Me.mnuClose = New System.Windows.Forms.MenuItem
        Me.editDistributions = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.rptSample = New System.Windows.Forms.MenuItem
        Me.mnuLayout = New System.Windows.Forms.MenuItem
        Me.mnuReport = New System.Windows.Forms.MenuItem
        Me.rptInvestor = New System.Windows.Forms.MenuItem
        Me.rptPreCheck = New System.Windows.Forms.MenuItem
        Me.rptBank = New System.Windows.Forms.MenuItem
        Me.rptLabels = New System.Windows.Forms.MenuItem
        Me.mnuCheckProcessing = New System.Windows.Forms.MenuItem
        Me.checkStart = New System.Windows.Forms.MenuItem
        Me.checkPreCheck = New System.Windows.Forms.MenuItem
        Me.checkPreMaintenance = New System.Windows.Forms.MenuItem
        Me.checkPrint = New System.Windows.Forms.MenuItem
        Me.checkPost = New System.Windows.Forms.MenuItem
        Me.checkMaintenance = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.mnuHelpHelp = New System.Windows.Forms.MenuItem
        Me.mnuHelpAbout = New System.Windows.Forms.MenuItem
        Me.mnuBuy = New System.Windows.Forms.MenuItem
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExit, Me.mnuEdit, Me.mnuReport, Me.mnuCheckProcessing, Me.mnuHelp, Me.mnuBuy})
        '
        'mnuExit
        '
        Me.mnuExit.Index = 0
        Me.mnuExit.Text = "Exit"
        '
        'mnuEdit
        '
        Me.mnuEdit.Index = 1
        Me.mnuEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.editCombine, Me.mnuClose, Me.editDistributions, Me.MenuItem2, Me.rptSample, Me.mnuLayout})
        Me.mnuEdit.Text = "Edit"
        '
        'editCombine
        '
        Me.editCombine.Index = 0
        Me.editCombine.Text = "Combine Investors"
        '
        'mnuClose
        '
        Me.mnuClose.Index = 1
        Me.mnuClose.Text = "Close Year"
        '
        'editDistributions
        '
        Me.editDistributions.Index = 2
        Me.editDistributions.Text = "Update YTD Distributions"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 3
        Me.MenuItem2.Text = "-"
        '
        'rptSample
        '
        Me.rptSample.Index = 4
        Me.rptSample.Text = "Sample Check"
        '
        'mnuLayout
        '
        Me.mnuLayout.Index = 5
        Me.mnuLayout.Text = "Check Layout Editor"
        '
        'mnuReport
        '
        Me.mnuReport.Index = 2
        Me.mnuReport.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.rptInvestor, Me.rptPreCheck, Me.rptBank, Me.rptLabels})
        Me.mnuReport.Text = "Reports"
        '
        'rptInvestor
        '
        Me.rptInvestor.Index = 0
        Me.rptInvestor.Text = "Investor Listing"
        '
        'rptPreCheck
        '
        Me.rptPreCheck.Index = 1
        Me.rptPreCheck.Text = "Pre-Check Register"
        '
        'rptBank
        '
        Me.rptBank.Index = 2
        Me.rptBank.Text = "Check Register"
        '
        'rptLabels
        '
        Me.rptLabels.Index = 3
        Me.rptLabels.Text = "Investor Labels"
        '
        'mnuCheckProcessing
        '
        Me.mnuCheckProcessing.Index = 3
        Me.mnuCheckProcessing.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.checkStart, Me.checkPreCheck, Me.checkPreMaintenance, Me.checkPrint, Me.checkPost, Me.checkMaintenance})
        Me.mnuCheckProcessing.Text = "Check Processing"
        '
        'checkStart
        '
        Me.checkStart.Index = 0
        Me.checkStart.Text = "Start Check Process"
        '
        'checkPreCheck
        '
        Me.checkPreCheck.Index = 1
        Me.checkPreCheck.Text = "Pre-Check Register"
        '
        'checkPreMaintenance
        '
        Me.checkPreMaintenance.Index = 2
        Me.checkPreMaintenance.Text = "Pre-Check Maintenance"
        '
        'checkPrint
        '
        Me.checkPrint.Index = 3
        Me.checkPrint.Text = "Print Checks"
        '
        'checkPost
        '
        Me.checkPost.Index = 4
        Me.checkPost.Text = "Post Checks"
        '
        'checkMaintenance
        '
        Me.checkMaintenance.Index = 5
        Me.checkMaintenance.Text = "Check File Maintenance"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 4
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelpHelp, Me.mnuHelpAbout})
        Me.mnuHelp.Text = "Help"
        '
        'mnuHelpHelp
        '
        Me.mnuHelpHelp.Index = 0
        Me.mnuHelpHelp.Text = "Help"
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Index = 1
        Me.mnuHelpAbout.Text = "About"
        '
        'mnuBuy
        '
        Me.mnuBuy.Index = 5
        Me.mnuBuy.Text = "Buy Now"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(672, 473)
        Me.HelpButton = True
        Me.IsMdiContainer = True
        Me.Menu = Me.MainMenu1
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Investor Manager"

    End Sub

End Class
