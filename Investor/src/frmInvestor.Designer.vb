Partial Public Class frmInvestor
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
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents editFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents editLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblTIN As System.Windows.Forms.Label
    Friend WithEvents editTIN As System.Windows.Forms.TextBox
    Friend WithEvents lblSequence As System.Windows.Forms.Label
    Friend WithEvents editSequence As System.Windows.Forms.TextBox
    Friend WithEvents lblPayee As System.Windows.Forms.Label
    Friend WithEvents editPayee As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress1 As System.Windows.Forms.Label
    Friend WithEvents editAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress2 As System.Windows.Forms.Label
    Friend WithEvents editAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress3 As System.Windows.Forms.Label
    Friend WithEvents editAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress4 As System.Windows.Forms.Label
    Friend WithEvents editAddress4 As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress5 As System.Windows.Forms.Label
    Friend WithEvents editAddress5 As System.Windows.Forms.TextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents editCity As System.Windows.Forms.TextBox
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents editState As System.Windows.Forms.TextBox
    Friend WithEvents lblZip As System.Windows.Forms.Label
    Friend WithEvents editZip As System.Windows.Forms.TextBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents editStatus As System.Windows.Forms.CheckBox
    Friend WithEvents lblDateIn As System.Windows.Forms.Label
    Friend WithEvents editDateIn As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDateOut As System.Windows.Forms.Label
    Friend WithEvents editDateOut As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblPartnerPercent As System.Windows.Forms.Label
    Friend WithEvents editPartnerPercent As System.Windows.Forms.TextBox
    Friend WithEvents lblRegularDist As System.Windows.Forms.Label
    Friend WithEvents editRegularDist As System.Windows.Forms.TextBox
    Friend WithEvents lblWithholding As System.Windows.Forms.Label
    Friend WithEvents editWithholding As System.Windows.Forms.TextBox
    Friend WithEvents lblDistYTD As System.Windows.Forms.Label
    Friend WithEvents editDistYTD As System.Windows.Forms.TextBox
    Friend WithEvents lblWithYTD As System.Windows.Forms.Label
    Friend WithEvents editWithYTD As System.Windows.Forms.TextBox
    Friend WithEvents lblDistPriorYear As System.Windows.Forms.Label
    Friend WithEvents editDistPriorYear As System.Windows.Forms.TextBox
    Friend WithEvents lblWithPriorYear As System.Windows.Forms.Label
    Friend WithEvents editWithPriorYear As System.Windows.Forms.TextBox
    Friend WithEvents lblMailToFlag As System.Windows.Forms.Label
    Friend WithEvents editMailToFlag As System.Windows.Forms.CheckBox
    Friend WithEvents lblmFirstName As System.Windows.Forms.Label
    Friend WithEvents editmFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblmLastName As System.Windows.Forms.Label
    Friend WithEvents editmLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblmAddress1 As System.Windows.Forms.Label
    Friend WithEvents editmAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents lblmAddress2 As System.Windows.Forms.Label
    Friend WithEvents editmAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents lblmAddress3 As System.Windows.Forms.Label
    Friend WithEvents editmAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents lblmAddress4 As System.Windows.Forms.Label
    Friend WithEvents editmAddress4 As System.Windows.Forms.TextBox
    Friend WithEvents lblmAddress5 As System.Windows.Forms.Label
    Friend WithEvents editmAddress5 As System.Windows.Forms.TextBox
    Friend WithEvents lblmCity As System.Windows.Forms.Label
    Friend WithEvents editmCity As System.Windows.Forms.TextBox
    Friend WithEvents lblmState As System.Windows.Forms.Label
    Friend WithEvents editmState As System.Windows.Forms.TextBox
    Friend WithEvents lblmZip As System.Windows.Forms.Label
    Friend WithEvents editmZip As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblFirstName = New System.Windows.Forms.Label
        Me.editFirstName = New System.Windows.Forms.TextBox
        Me.lblLastName = New System.Windows.Forms.Label
        Me.editLastName = New System.Windows.Forms.TextBox
        Me.lblTIN = New System.Windows.Forms.Label
        Me.editTIN = New System.Windows.Forms.TextBox
        Me.lblSequence = New System.Windows.Forms.Label
        Me.editSequence = New System.Windows.Forms.TextBox
        Me.lblPayee = New System.Windows.Forms.Label
        Me.editPayee = New System.Windows.Forms.TextBox
        Me.lblAddress1 = New System.Windows.Forms.Label
        Me.editAddress1 = New System.Windows.Forms.TextBox
        Me.lblAddress2 = New System.Windows.Forms.Label
        Me.editAddress2 = New System.Windows.Forms.TextBox
        Me.lblAddress3 = New System.Windows.Forms.Label
        Me.editAddress3 = New System.Windows.Forms.TextBox
        Me.lblAddress4 = New System.Windows.Forms.Label
        Me.editAddress4 = New System.Windows.Forms.TextBox
        Me.lblAddress5 = New System.Windows.Forms.Label
        Me.editAddress5 = New System.Windows.Forms.TextBox
        Me.lblCity = New System.Windows.Forms.Label
        Me.editCity = New System.Windows.Forms.TextBox
        Me.lblState = New System.Windows.Forms.Label
        Me.editState = New System.Windows.Forms.TextBox
        Me.lblZip = New System.Windows.Forms.Label
        Me.editZip = New System.Windows.Forms.TextBox
        Me.lblStatus = New System.Windows.Forms.Label
        Me.editStatus = New System.Windows.Forms.CheckBox
        Me.lblDateIn = New System.Windows.Forms.Label
        Me.editDateIn = New System.Windows.Forms.DateTimePicker
        Me.lblDateOut = New System.Windows.Forms.Label
        Me.editDateOut = New System.Windows.Forms.DateTimePicker
        Me.lblPartnerPercent = New System.Windows.Forms.Label
        Me.editPartnerPercent = New System.Windows.Forms.TextBox
        Me.lblRegularDist = New System.Windows.Forms.Label
        Me.editRegularDist = New System.Windows.Forms.TextBox
        Me.lblWithholding = New System.Windows.Forms.Label
        Me.editWithholding = New System.Windows.Forms.TextBox
        Me.lblDistYTD = New System.Windows.Forms.Label
        Me.editDistYTD = New System.Windows.Forms.TextBox
        Me.lblWithYTD = New System.Windows.Forms.Label
        Me.editWithYTD = New System.Windows.Forms.TextBox
        Me.lblDistPriorYear = New System.Windows.Forms.Label
        Me.editDistPriorYear = New System.Windows.Forms.TextBox
        Me.lblWithPriorYear = New System.Windows.Forms.Label
        Me.editWithPriorYear = New System.Windows.Forms.TextBox
        Me.lblMailToFlag = New System.Windows.Forms.Label
        Me.editMailToFlag = New System.Windows.Forms.CheckBox
        Me.lblmFirstName = New System.Windows.Forms.Label
        Me.editmFirstName = New System.Windows.Forms.TextBox
        Me.lblmLastName = New System.Windows.Forms.Label
        Me.editmLastName = New System.Windows.Forms.TextBox
        Me.lblmAddress1 = New System.Windows.Forms.Label
        Me.editmAddress1 = New System.Windows.Forms.TextBox
        Me.lblmAddress2 = New System.Windows.Forms.Label
        Me.editmAddress2 = New System.Windows.Forms.TextBox
        Me.lblmAddress3 = New System.Windows.Forms.Label
        Me.editmAddress3 = New System.Windows.Forms.TextBox
        Me.lblmAddress4 = New System.Windows.Forms.Label
        Me.editmAddress4 = New System.Windows.Forms.TextBox
        Me.lblmAddress5 = New System.Windows.Forms.Label
        Me.editmAddress5 = New System.Windows.Forms.TextBox
        Me.lblmCity = New System.Windows.Forms.Label
        Me.editmCity = New System.Windows.Forms.TextBox
        Me.lblmState = New System.Windows.Forms.Label
        Me.editmState = New System.Windows.Forms.TextBox
        Me.lblmZip = New System.Windows.Forms.Label
        Me.editmZip = New System.Windows.Forms.TextBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblFirstName
        '
        Me.lblFirstName.Location = New System.Drawing.Point(8, 11)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(80, 16)
        Me.lblFirstName.TabIndex = 0
        Me.lblFirstName.Text = "First Name"
        '
        'editFirstName
        '
        Me.editFirstName.Location = New System.Drawing.Point(88, 8)
        Me.editFirstName.Name = "editFirstName"
        Me.editFirstName.Size = New System.Drawing.Size(140, 20)
        Me.editFirstName.TabIndex = 1
        Me.editFirstName.Tag = "FirstName"
        Me.editFirstName.Text = ""
        '
        'lblLastName
        '
        Me.lblLastName.Location = New System.Drawing.Point(240, 11)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(80, 16)
        Me.lblLastName.TabIndex = 2
        Me.lblLastName.Text = "Last Name"
        '
        'editLastName
        '
        Me.editLastName.Location = New System.Drawing.Point(320, 8)
        Me.editLastName.Name = "editLastName"
        Me.editLastName.Size = New System.Drawing.Size(150, 20)
        Me.editLastName.TabIndex = 3
        Me.editLastName.Tag = "LastName"
        Me.editLastName.Text = ""
        '
        'lblTIN
        '
        Me.lblTIN.Location = New System.Drawing.Point(8, 35)
        Me.lblTIN.Name = "lblTIN"
        Me.lblTIN.Size = New System.Drawing.Size(80, 16)
        Me.lblTIN.TabIndex = 4
        Me.lblTIN.Text = "TIN"
        '
        'editTIN
        '
        Me.editTIN.Location = New System.Drawing.Point(88, 32)
        Me.editTIN.Name = "editTIN"
        Me.editTIN.Size = New System.Drawing.Size(100, 20)
        Me.editTIN.TabIndex = 5
        Me.editTIN.Tag = "TIN"
        Me.editTIN.Text = ""
        '
        'lblSequence
        '
        Me.lblSequence.Location = New System.Drawing.Point(240, 35)
        Me.lblSequence.Name = "lblSequence"
        Me.lblSequence.Size = New System.Drawing.Size(80, 16)
        Me.lblSequence.TabIndex = 6
        Me.lblSequence.Text = "Sequence"
        '
        'editSequence
        '
        Me.editSequence.Location = New System.Drawing.Point(320, 32)
        Me.editSequence.Name = "editSequence"
        Me.editSequence.Size = New System.Drawing.Size(40, 20)
        Me.editSequence.TabIndex = 7
        Me.editSequence.Tag = "Sequence"
        Me.editSequence.Text = ""
        '
        'lblPayee
        '
        Me.lblPayee.Location = New System.Drawing.Point(8, 59)
        Me.lblPayee.Name = "lblPayee"
        Me.lblPayee.Size = New System.Drawing.Size(80, 16)
        Me.lblPayee.TabIndex = 8
        Me.lblPayee.Text = "Payee"
        '
        'editPayee
        '
        Me.editPayee.Location = New System.Drawing.Point(88, 56)
        Me.editPayee.Name = "editPayee"
        Me.editPayee.Size = New System.Drawing.Size(382, 20)
        Me.editPayee.TabIndex = 9
        Me.editPayee.Tag = "Payee"
        Me.editPayee.Text = ""
        '
        'lblAddress1
        '
        Me.lblAddress1.Location = New System.Drawing.Point(8, 83)
        Me.lblAddress1.Name = "lblAddress1"
        Me.lblAddress1.Size = New System.Drawing.Size(80, 16)
        Me.lblAddress1.TabIndex = 10
        Me.lblAddress1.Text = "Address"
        '
        'editAddress1
        '
        Me.editAddress1.Location = New System.Drawing.Point(88, 80)
        Me.editAddress1.Name = "editAddress1"
        Me.editAddress1.Size = New System.Drawing.Size(382, 20)
        Me.editAddress1.TabIndex = 11
        Me.editAddress1.Tag = "Address1"
        Me.editAddress1.Text = ""
        '
        'lblAddress2
        '
        Me.lblAddress2.Location = New System.Drawing.Point(8, 107)
        Me.lblAddress2.Name = "lblAddress2"
        Me.lblAddress2.Size = New System.Drawing.Size(80, 16)
        Me.lblAddress2.TabIndex = 12
        Me.lblAddress2.Text = ""
        '
        'editAddress2
        '
        Me.editAddress2.Location = New System.Drawing.Point(88, 104)
        Me.editAddress2.Name = "editAddress2"
        Me.editAddress2.Size = New System.Drawing.Size(382, 20)
        Me.editAddress2.TabIndex = 13
        Me.editAddress2.Tag = "Address2"
        Me.editAddress2.Text = ""
        '
        'lblAddress3
        '
        Me.lblAddress3.Location = New System.Drawing.Point(8, 131)
        Me.lblAddress3.Name = "lblAddress3"
        Me.lblAddress3.Size = New System.Drawing.Size(80, 16)
        Me.lblAddress3.TabIndex = 14
        Me.lblAddress3.Text = ""
        '
        'editAddress3
        '
        Me.editAddress3.Location = New System.Drawing.Point(88, 128)
        Me.editAddress3.Name = "editAddress3"
        Me.editAddress3.Size = New System.Drawing.Size(382, 20)
        Me.editAddress3.TabIndex = 15
        Me.editAddress3.Tag = "Address3"
        Me.editAddress3.Text = ""
        '
        'lblAddress4
        '
        Me.lblAddress4.Location = New System.Drawing.Point(8, 155)
        Me.lblAddress4.Name = "lblAddress4"
        Me.lblAddress4.Size = New System.Drawing.Size(80, 16)
        Me.lblAddress4.TabIndex = 16
        Me.lblAddress4.Text = ""
        '
        'editAddress4
        '
        Me.editAddress4.Location = New System.Drawing.Point(88, 152)
        Me.editAddress4.Name = "editAddress4"
        Me.editAddress4.Size = New System.Drawing.Size(382, 20)
        Me.editAddress4.TabIndex = 17
        Me.editAddress4.Tag = "Address4"
        Me.editAddress4.Text = ""
        '
        'lblAddress5
        '
        Me.lblAddress5.Location = New System.Drawing.Point(8, 179)
        Me.lblAddress5.Name = "lblAddress5"
        Me.lblAddress5.Size = New System.Drawing.Size(80, 16)
        Me.lblAddress5.TabIndex = 18
        Me.lblAddress5.Text = ""
        '
        'editAddress5
        '
        Me.editAddress5.Location = New System.Drawing.Point(88, 176)
        Me.editAddress5.Name = "editAddress5"
        Me.editAddress5.Size = New System.Drawing.Size(382, 20)
        Me.editAddress5.TabIndex = 19
        Me.editAddress5.Tag = "Address5"
        Me.editAddress5.Text = ""
        '
        'lblCity
        '
        Me.lblCity.Location = New System.Drawing.Point(8, 203)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(80, 16)
        Me.lblCity.TabIndex = 20
        Me.lblCity.Text = "City"
        '
        'editCity
        '
        Me.editCity.Location = New System.Drawing.Point(88, 200)
        Me.editCity.Name = "editCity"
        Me.editCity.Size = New System.Drawing.Size(140, 20)
        Me.editCity.TabIndex = 21
        Me.editCity.Tag = "City"
        Me.editCity.Text = ""
        '
        'lblState
        '
        Me.lblState.Location = New System.Drawing.Point(240, 203)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(40, 16)
        Me.lblState.TabIndex = 22
        Me.lblState.Text = "State"
        '
        'editState
        '
        Me.editState.Location = New System.Drawing.Point(280, 200)
        Me.editState.Name = "editState"
        Me.editState.Size = New System.Drawing.Size(40, 20)
        Me.editState.TabIndex = 23
        Me.editState.Tag = "State"
        Me.editState.Text = ""
        '
        'lblZip
        '
        Me.lblZip.Location = New System.Drawing.Point(330, 203)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Size = New System.Drawing.Size(30, 16)
        Me.lblZip.TabIndex = 24
        Me.lblZip.Text = "Zip"
        '
        'editZip
        '
        Me.editZip.Location = New System.Drawing.Point(360, 200)
        Me.editZip.Name = "editZip"
        Me.editZip.Size = New System.Drawing.Size(60, 20)
        Me.editZip.TabIndex = 25
        Me.editZip.Tag = "Zip"
        Me.editZip.Text = ""
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(8, 227)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(80, 16)
        Me.lblStatus.TabIndex = 26
        Me.lblStatus.Text = "Active"
        '
        'editStatus
        '
        Me.editStatus.Location = New System.Drawing.Point(88, 224)
        Me.editStatus.Name = "editStatus"
        Me.editStatus.Size = New System.Drawing.Size(24, 20)
        Me.editStatus.TabIndex = 27
        Me.editStatus.Tag = "Status"
        '
        'lblDateIn
        '
        Me.lblDateIn.Location = New System.Drawing.Point(120, 227)
        Me.lblDateIn.Name = "lblDateIn"
        Me.lblDateIn.Size = New System.Drawing.Size(50, 16)
        Me.lblDateIn.TabIndex = 28
        Me.lblDateIn.Text = "Date In"
        '
        'editDateIn
        '
        Me.editDateIn.Location = New System.Drawing.Point(170, 224)
        Me.editDateIn.Name = "editDateIn"
        Me.editDateIn.Size = New System.Drawing.Size(100, 20)
        Me.editDateIn.TabIndex = 29
        Me.editDateIn.Tag = "DateIn"
        '
        'lblDateOut
        '
        Me.lblDateOut.Location = New System.Drawing.Point(290, 227)
        Me.lblDateOut.Name = "lblDateOut"
        Me.lblDateOut.Size = New System.Drawing.Size(60, 16)
        Me.lblDateOut.TabIndex = 30
        Me.lblDateOut.Text = "Date Out"
        '
        'editDateOut
        '
        Me.editDateOut.Location = New System.Drawing.Point(350, 224)
        Me.editDateOut.Name = "editDateOut"
        Me.editDateOut.Size = New System.Drawing.Size(100, 20)
        Me.editDateOut.TabIndex = 31
        Me.editDateOut.Tag = "DateOut"
        '
        'lblPartnerPercent
        '
        Me.lblPartnerPercent.Location = New System.Drawing.Point(8, 257)
        Me.lblPartnerPercent.Name = "lblPartnerPercent"
        Me.lblPartnerPercent.Size = New System.Drawing.Size(80, 16)
        Me.lblPartnerPercent.TabIndex = 32
        Me.lblPartnerPercent.Text = "Percent"
        '
        'editPartnerPercent
        '
        Me.editPartnerPercent.Location = New System.Drawing.Point(88, 254)
        Me.editPartnerPercent.Name = "editPartnerPercent"
        Me.editPartnerPercent.Size = New System.Drawing.Size(80, 20)
        Me.editPartnerPercent.TabIndex = 33
        Me.editPartnerPercent.Tag = "PartnerPercent"
        Me.editPartnerPercent.Text = ""
        '
        'lblRegularDist
        '
        Me.lblRegularDist.Location = New System.Drawing.Point(240, 257)
        Me.lblRegularDist.Name = "lblRegularDist"
        Me.lblRegularDist.Size = New System.Drawing.Size(80, 16)
        Me.lblRegularDist.TabIndex = 34
        Me.lblRegularDist.Text = "Regular Dist"
        '
        'editRegularDist
        '
        Me.editRegularDist.Location = New System.Drawing.Point(320, 254)
        Me.editRegularDist.Name = "editRegularDist"
        Me.editRegularDist.Size = New System.Drawing.Size(80, 20)
        Me.editRegularDist.TabIndex = 35
        Me.editRegularDist.Tag = "RegularDist"
        Me.editRegularDist.Text = ""
        '
        'lblWithholding
        '
        Me.lblWithholding.Location = New System.Drawing.Point(8, 281)
        Me.lblWithholding.Name = "lblWithholding"
        Me.lblWithholding.Size = New System.Drawing.Size(80, 16)
        Me.lblWithholding.TabIndex = 36
        Me.lblWithholding.Text = "Withholding"
        '
        'editWithholding
        '
        Me.editWithholding.Location = New System.Drawing.Point(88, 278)
        Me.editWithholding.Name = "editWithholding"
        Me.editWithholding.Size = New System.Drawing.Size(80, 20)
        Me.editWithholding.TabIndex = 37
        Me.editWithholding.Tag = "Withholding"
        Me.editWithholding.Text = ""
        '
        'lblDistYTD
        '
        Me.lblDistYTD.Location = New System.Drawing.Point(8, 305)
        Me.lblDistYTD.Name = "lblDistYTD"
        Me.lblDistYTD.Size = New System.Drawing.Size(80, 16)
        Me.lblDistYTD.TabIndex = 38
        Me.lblDistYTD.Text = "Dist YTD"
        '
        'editDistYTD
        '
        Me.editDistYTD.Location = New System.Drawing.Point(88, 302)
        Me.editDistYTD.Name = "editDistYTD"
        Me.editDistYTD.Size = New System.Drawing.Size(80, 20)
        Me.editDistYTD.TabIndex = 39
        Me.editDistYTD.Tag = "DistYTD"
        Me.editDistYTD.Text = ""
        '
        'lblWithYTD
        '
        Me.lblWithYTD.Location = New System.Drawing.Point(240, 305)
        Me.lblWithYTD.Name = "lblWithYTD"
        Me.lblWithYTD.Size = New System.Drawing.Size(80, 16)
        Me.lblWithYTD.TabIndex = 40
        Me.lblWithYTD.Text = "With YTD"
        '
        'editWithYTD
        '
        Me.editWithYTD.Location = New System.Drawing.Point(320, 302)
        Me.editWithYTD.Name = "editWithYTD"
        Me.editWithYTD.Size = New System.Drawing.Size(80, 20)
        Me.editWithYTD.TabIndex = 41
        Me.editWithYTD.Tag = "WithYTD"
        Me.editWithYTD.Text = ""
        '
        'lblDistPriorYear
        '
        Me.lblDistPriorYear.Location = New System.Drawing.Point(8, 329)
        Me.lblDistPriorYear.Name = "lblDistPriorYear"
        Me.lblDistPriorYear.Size = New System.Drawing.Size(80, 16)
        Me.lblDistPriorYear.TabIndex = 42
        Me.lblDistPriorYear.Text = "Dist Prior Yr"
        '
        'editDistPriorYear
        '
        Me.editDistPriorYear.Location = New System.Drawing.Point(88, 326)
        Me.editDistPriorYear.Name = "editDistPriorYear"
        Me.editDistPriorYear.Size = New System.Drawing.Size(80, 20)
        Me.editDistPriorYear.TabIndex = 43
        Me.editDistPriorYear.Tag = "DistPriorYear"
        Me.editDistPriorYear.Text = ""
        '
        'lblWithPriorYear
        '
        Me.lblWithPriorYear.Location = New System.Drawing.Point(240, 329)
        Me.lblWithPriorYear.Name = "lblWithPriorYear"
        Me.lblWithPriorYear.Size = New System.Drawing.Size(80, 16)
        Me.lblWithPriorYear.TabIndex = 44
        Me.lblWithPriorYear.Text = "With Prior Yr"
        '
        'editWithPriorYear
        '
        Me.editWithPriorYear.Location = New System.Drawing.Point(320, 326)
        Me.editWithPriorYear.Name = "editWithPriorYear"
        Me.editWithPriorYear.Size = New System.Drawing.Size(80, 20)
        Me.editWithPriorYear.TabIndex = 45
        Me.editWithPriorYear.Tag = "WithPriorYear"
        Me.editWithPriorYear.Text = ""
        '
        'lblMailToFlag
        '
        Me.lblMailToFlag.Location = New System.Drawing.Point(490, 11)
        Me.lblMailToFlag.Name = "lblMailToFlag"
        Me.lblMailToFlag.Size = New System.Drawing.Size(80, 16)
        Me.lblMailToFlag.TabIndex = 46
        Me.lblMailToFlag.Text = "Mail To"
        '
        'editMailToFlag
        '
        Me.editMailToFlag.Location = New System.Drawing.Point(570, 8)
        Me.editMailToFlag.Name = "editMailToFlag"
        Me.editMailToFlag.Size = New System.Drawing.Size(24, 20)
        Me.editMailToFlag.TabIndex = 47
        Me.editMailToFlag.Tag = "MailToFlag"
        '
        'lblmFirstName
        '
        Me.lblmFirstName.Location = New System.Drawing.Point(490, 35)
        Me.lblmFirstName.Name = "lblmFirstName"
        Me.lblmFirstName.Size = New System.Drawing.Size(80, 16)
        Me.lblmFirstName.TabIndex = 48
        Me.lblmFirstName.Text = "First Name"
        '
        'editmFirstName
        '
        Me.editmFirstName.Location = New System.Drawing.Point(570, 32)
        Me.editmFirstName.Name = "editmFirstName"
        Me.editmFirstName.Size = New System.Drawing.Size(200, 20)
        Me.editmFirstName.TabIndex = 49
        Me.editmFirstName.Tag = "mFirstName"
        Me.editmFirstName.Text = ""
        '
        'lblmLastName
        '
        Me.lblmLastName.Location = New System.Drawing.Point(490, 59)
        Me.lblmLastName.Name = "lblmLastName"
        Me.lblmLastName.Size = New System.Drawing.Size(80, 16)
        Me.lblmLastName.TabIndex = 50
        Me.lblmLastName.Text = "Last Name"
        '
        'editmLastName
        '
        Me.editmLastName.Location = New System.Drawing.Point(570, 56)
        Me.editmLastName.Name = "editmLastName"
        Me.editmLastName.Size = New System.Drawing.Size(200, 20)
        Me.editmLastName.TabIndex = 51
        Me.editmLastName.Tag = "mLastName"
        Me.editmLastName.Text = ""
        '
        'lblmAddress1
        '
        Me.lblmAddress1.Location = New System.Drawing.Point(490, 83)
        Me.lblmAddress1.Name = "lblmAddress1"
        Me.lblmAddress1.Size = New System.Drawing.Size(80, 16)
        Me.lblmAddress1.TabIndex = 52
        Me.lblmAddress1.Text = "Address"
        '
        'editmAddress1
        '
        Me.editmAddress1.Location = New System.Drawing.Point(570, 80)
        Me.editmAddress1.Name = "editmAddress1"
        Me.editmAddress1.Size = New System.Drawing.Size(200, 20)
        Me.editmAddress1.TabIndex = 53
        Me.editmAddress1.Tag = "mAddress1"
        Me.editmAddress1.Text = ""
        '
        'lblmAddress2
        '
        Me.lblmAddress2.Location = New System.Drawing.Point(490, 107)
        Me.lblmAddress2.Name = "lblmAddress2"
        Me.lblmAddress2.Size = New System.Drawing.Size(80, 16)
        Me.lblmAddress2.TabIndex = 54
        Me.lblmAddress2.Text = ""
        '
        'editmAddress2
        '
        Me.editmAddress2.Location = New System.Drawing.Point(570, 104)
        Me.editmAddress2.Name = "editmAddress2"
        Me.editmAddress2.Size = New System.Drawing.Size(200, 20)
        Me.editmAddress2.TabIndex = 55
        Me.editmAddress2.Tag = "mAddress2"
        Me.editmAddress2.Text = ""
        '
        'lblmAddress3
        '
        Me.lblmAddress3.Location = New System.Drawing.Point(490, 131)
        Me.lblmAddress3.Name = "lblmAddress3"
        Me.lblmAddress3.Size = New System.Drawing.Size(80, 16)
        Me.lblmAddress3.TabIndex = 56
        Me.lblmAddress3.Text = ""
        '
        'editmAddress3
        '
        Me.editmAddress3.Location = New System.Drawing.Point(570, 128)
        Me.editmAddress3.Name = "editmAddress3"
        Me.editmAddress3.Size = New System.Drawing.Size(200, 20)
        Me.editmAddress3.TabIndex = 57
        Me.editmAddress3.Tag = "mAddress3"
        Me.editmAddress3.Text = ""
        '
        'lblmAddress4
        '
        Me.lblmAddress4.Location = New System.Drawing.Point(490, 155)
        Me.lblmAddress4.Name = "lblmAddress4"
        Me.lblmAddress4.Size = New System.Drawing.Size(80, 16)
        Me.lblmAddress4.TabIndex = 58
        Me.lblmAddress4.Text = ""
        '
        'editmAddress4
        '
        Me.editmAddress4.Location = New System.Drawing.Point(570, 152)
        Me.editmAddress4.Name = "editmAddress4"
        Me.editmAddress4.Size = New System.Drawing.Size(200, 20)
        Me.editmAddress4.TabIndex = 59
        Me.editmAddress4.Tag = "mAddress4"
        Me.editmAddress4.Text = ""
        '
        'lblmAddress5
        '
        Me.lblmAddress5.Location = New System.Drawing.Point(490, 179)
        Me.lblmAddress5.Name = "lblmAddress5"
        Me.lblmAddress5.Size = New System.Drawing.Size(80, 16)
        Me.lblmAddress5.TabIndex = 60
        Me.lblmAddress5.Text = ""
        '
        'editmAddress5
        '
        Me.editmAddress5.Location = New System.Drawing.Point(570, 176)
        Me.editmAddress5.Name = "editmAddress5"
        Me.editmAddress5.Size = New System.Drawing.Size(200, 20)
        Me.editmAddress5.TabIndex = 61
        Me.editmAddress5.Tag = "mAddress5"
        Me.editmAddress5.Text = ""
        '
        'lblmCity
        '
        Me.lblmCity.Location = New System.Drawing.Point(490, 203)
        Me.lblmCity.Name = "lblmCity"
        Me.lblmCity.Size = New System.Drawing.Size(80, 16)
        Me.lblmCity.TabIndex = 62
        Me.lblmCity.Text = "City"
        '
        'editmCity
        '
        Me.editmCity.Location = New System.Drawing.Point(570, 200)
        Me.editmCity.Name = "editmCity"
        Me.editmCity.Size = New System.Drawing.Size(200, 20)
        Me.editmCity.TabIndex = 63
        Me.editmCity.Tag = "mCity"
        Me.editmCity.Text = ""
        '
        'lblmState
        '
        Me.lblmState.Location = New System.Drawing.Point(490, 227)
        Me.lblmState.Name = "lblmState"
        Me.lblmState.Size = New System.Drawing.Size(80, 16)
        Me.lblmState.TabIndex = 64
        Me.lblmState.Text = "State"
        '
        'editmState
        '
        Me.editmState.Location = New System.Drawing.Point(570, 224)
        Me.editmState.Name = "editmState"
        Me.editmState.Size = New System.Drawing.Size(40, 20)
        Me.editmState.TabIndex = 65
        Me.editmState.Tag = "mState"
        Me.editmState.Text = ""
        '
        'lblmZip
        '
        Me.lblmZip.Location = New System.Drawing.Point(620, 227)
        Me.lblmZip.Name = "lblmZip"
        Me.lblmZip.Size = New System.Drawing.Size(30, 16)
        Me.lblmZip.TabIndex = 66
        Me.lblmZip.Text = "Zip"
        '
        'editmZip
        '
        Me.editmZip.Location = New System.Drawing.Point(650, 224)
        Me.editmZip.Name = "editmZip"
        Me.editmZip.Size = New System.Drawing.Size(70, 20)
        Me.editmZip.TabIndex = 67
        Me.editmZip.Tag = "mZip"
        Me.editmZip.Text = ""
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(8, 400)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 68
        Me.cmdSave.Text = "&Save"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(96, 400)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 69
        Me.cmdCancel.Text = "&Cancel"
        '
        'frmInvestor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(784, 432)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.editmZip)
        Me.Controls.Add(Me.lblmZip)
        Me.Controls.Add(Me.editmState)
        Me.Controls.Add(Me.lblmState)
        Me.Controls.Add(Me.editmCity)
        Me.Controls.Add(Me.lblmCity)
        Me.Controls.Add(Me.editmAddress5)
        Me.Controls.Add(Me.lblmAddress5)
        Me.Controls.Add(Me.editmAddress4)
        Me.Controls.Add(Me.lblmAddress4)
        Me.Controls.Add(Me.editmAddress3)
        Me.Controls.Add(Me.lblmAddress3)
        Me.Controls.Add(Me.editmAddress2)
        Me.Controls.Add(Me.lblmAddress2)
        Me.Controls.Add(Me.editmAddress1)
        Me.Controls.Add(Me.lblmAddress1)
        Me.Controls.Add(Me.editmLastName)
        Me.Controls.Add(Me.lblmLastName)
        Me.Controls.Add(Me.editmFirstName)
        Me.Controls.Add(Me.lblmFirstName)
        Me.Controls.Add(Me.editMailToFlag)
        Me.Controls.Add(Me.lblMailToFlag)
        Me.Controls.Add(Me.editWithPriorYear)
        Me.Controls.Add(Me.lblWithPriorYear)
        Me.Controls.Add(Me.editDistPriorYear)
        Me.Controls.Add(Me.lblDistPriorYear)
        Me.Controls.Add(Me.editWithYTD)
        Me.Controls.Add(Me.lblWithYTD)
        Me.Controls.Add(Me.editDistYTD)
        Me.Controls.Add(Me.lblDistYTD)
        Me.Controls.Add(Me.editWithholding)
        Me.Controls.Add(Me.lblWithholding)
        Me.Controls.Add(Me.editRegularDist)
        Me.Controls.Add(Me.lblRegularDist)
        Me.Controls.Add(Me.editPartnerPercent)
        Me.Controls.Add(Me.lblPartnerPercent)
        Me.Controls.Add(Me.editDateOut)
        Me.Controls.Add(Me.lblDateOut)
        Me.Controls.Add(Me.editDateIn)
        Me.Controls.Add(Me.lblDateIn)
        Me.Controls.Add(Me.editStatus)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.editZip)
        Me.Controls.Add(Me.lblZip)
        Me.Controls.Add(Me.editState)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.editCity)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.editAddress5)
        Me.Controls.Add(Me.lblAddress5)
        Me.Controls.Add(Me.editAddress4)
        Me.Controls.Add(Me.lblAddress4)
        Me.Controls.Add(Me.editAddress3)
        Me.Controls.Add(Me.lblAddress3)
        Me.Controls.Add(Me.editAddress2)
        Me.Controls.Add(Me.lblAddress2)
        Me.Controls.Add(Me.editAddress1)
        Me.Controls.Add(Me.lblAddress1)
        Me.Controls.Add(Me.editPayee)
        Me.Controls.Add(Me.lblPayee)
        Me.Controls.Add(Me.editSequence)
        Me.Controls.Add(Me.lblSequence)
        Me.Controls.Add(Me.editTIN)
        Me.Controls.Add(Me.lblTIN)
        Me.Controls.Add(Me.editLastName)
        Me.Controls.Add(Me.lblLastName)
        Me.Controls.Add(Me.editFirstName)
        Me.Controls.Add(Me.lblFirstName)
        Me.AcceptButton = Me.cmdSave
        Me.CancelButton = Me.cmdCancel
        Me.Name = "frmInvestor"
        Me.Text = "Investor"
        Me.ResumeLayout(False)

    End Sub

End Class
