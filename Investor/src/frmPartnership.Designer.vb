Partial Public Class frmPartnership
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
    Friend WithEvents lblActive As System.Windows.Forms.Label
    Friend WithEvents lblAddress1 As System.Windows.Forms.Label
    Friend WithEvents lblCapitalization As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents lblContact As System.Windows.Forms.Label
    Friend WithEvents editActive As System.Windows.Forms.CheckBox
    Friend WithEvents editAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents editAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents editAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents editCapitalization As System.Windows.Forms.TextBox
    Friend WithEvents editCity As System.Windows.Forms.TextBox
    Friend WithEvents editContact As System.Windows.Forms.TextBox
    Friend WithEvents lblDateFormed As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents lblTax_ID As System.Windows.Forms.Label
    Friend WithEvents lblTelephone As System.Windows.Forms.Label
    Friend WithEvents editName As System.Windows.Forms.TextBox
    Friend WithEvents editState As System.Windows.Forms.TextBox
    Friend WithEvents editTax_ID As System.Windows.Forms.TextBox
    Friend WithEvents editTelephone As System.Windows.Forms.TextBox
    Friend WithEvents editZip As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents editID As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents dtFormed As System.Windows.Forms.DateTimePicker

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.lblActive = New System.Windows.Forms.Label()
        Me.lblAddress1 = New System.Windows.Forms.Label()
        Me.lblCapitalization = New System.Windows.Forms.Label()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.lblContact = New System.Windows.Forms.Label()
        Me.editActive = New System.Windows.Forms.CheckBox()
        Me.editAddress1 = New System.Windows.Forms.TextBox()
        Me.editAddress2 = New System.Windows.Forms.TextBox()
        Me.editAddress3 = New System.Windows.Forms.TextBox()
        Me.editCapitalization = New System.Windows.Forms.TextBox()
        Me.editCity = New System.Windows.Forms.TextBox()
        Me.editContact = New System.Windows.Forms.TextBox()
        Me.lblDateFormed = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblState = New System.Windows.Forms.Label()
        Me.lblTax_ID = New System.Windows.Forms.Label()
        Me.lblTelephone = New System.Windows.Forms.Label()
        Me.editName = New System.Windows.Forms.TextBox()
        Me.editState = New System.Windows.Forms.TextBox()
        Me.editTax_ID = New System.Windows.Forms.TextBox()
        Me.editTelephone = New System.Windows.Forms.TextBox()
        Me.editZip = New System.Windows.Forms.TextBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.editID = New System.Windows.Forms.TextBox()
        Me.dtFormed = New System.Windows.Forms.DateTimePicker()
        Me.SuspendLayout()
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(8, 288)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.TabIndex = 14
        Me.cmdSave.Text = "&Save"
        '
        'lblActive
        '
        Me.lblActive.Location = New System.Drawing.Point(8, 259)
        Me.lblActive.Name = "lblActive"
        Me.lblActive.Size = New System.Drawing.Size(72, 23)
        Me.lblActive.TabIndex = 13
        Me.lblActive.Text = "Active"
        '
        'lblAddress1
        '
        Me.lblAddress1.Location = New System.Drawing.Point(8, 78)
        Me.lblAddress1.Name = "lblAddress1"
        Me.lblAddress1.Size = New System.Drawing.Size(72, 23)
        Me.lblAddress1.TabIndex = 2
        Me.lblAddress1.Text = "Address"
        '
        'lblCapitalization
        '
        Me.lblCapitalization.Location = New System.Drawing.Point(219, 235)
        Me.lblCapitalization.Name = "lblCapitalization"
        Me.lblCapitalization.Size = New System.Drawing.Size(72, 23)
        Me.lblCapitalization.TabIndex = 5
        Me.lblCapitalization.Text = "Capitalization"
        '
        'lblCity
        '
        Me.lblCity.Location = New System.Drawing.Point(8, 139)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(72, 23)
        Me.lblCity.TabIndex = 6
        Me.lblCity.Text = "City"
        '
        'lblContact
        '
        Me.lblContact.Location = New System.Drawing.Point(8, 186)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(72, 23)
        Me.lblContact.TabIndex = 7
        Me.lblContact.Text = "Contact"
        '
        'editActive
        '
        Me.editActive.Location = New System.Drawing.Point(80, 256)
        Me.editActive.Name = "editActive"
        Me.editActive.Size = New System.Drawing.Size(24, 24)
        Me.editActive.TabIndex = 13
        Me.editActive.Tag = "Active"
        '
        'editAddress1
        '
        Me.editAddress1.Location = New System.Drawing.Point(80, 72)
        Me.editAddress1.MaxLength = 50
        Me.editAddress1.Name = "editAddress1"
        Me.editAddress1.Size = New System.Drawing.Size(352, 20)
        Me.editAddress1.TabIndex = 2
        Me.editAddress1.Tag = "Address1"
        Me.editAddress1.Text = ""
        '
        'editAddress2
        '
        Me.editAddress2.Location = New System.Drawing.Point(80, 92)
        Me.editAddress2.MaxLength = 50
        Me.editAddress2.Name = "editAddress2"
        Me.editAddress2.Size = New System.Drawing.Size(352, 20)
        Me.editAddress2.TabIndex = 3
        Me.editAddress2.Tag = "address2"
        Me.editAddress2.Text = ""
        '
        'editAddress3
        '
        Me.editAddress3.Location = New System.Drawing.Point(80, 112)
        Me.editAddress3.MaxLength = 50
        Me.editAddress3.Name = "editAddress3"
        Me.editAddress3.Size = New System.Drawing.Size(352, 20)
        Me.editAddress3.TabIndex = 4
        Me.editAddress3.Tag = "address3"
        Me.editAddress3.Text = ""
        '
        'editCapitalization
        '
        Me.editCapitalization.Location = New System.Drawing.Point(296, 232)
        Me.editCapitalization.MaxLength = 13
        Me.editCapitalization.Name = "editCapitalization"
        Me.editCapitalization.Size = New System.Drawing.Size(96, 20)
        Me.editCapitalization.TabIndex = 12
        Me.editCapitalization.Tag = "capitalization"
        Me.editCapitalization.Text = ""
        '
        'editCity
        '
        Me.editCity.Location = New System.Drawing.Point(80, 136)
        Me.editCity.MaxLength = 30
        Me.editCity.Name = "editCity"
        Me.editCity.Size = New System.Drawing.Size(352, 20)
        Me.editCity.TabIndex = 5
        Me.editCity.Tag = "city"
        Me.editCity.Text = ""
        '
        'editContact
        '
        Me.editContact.Location = New System.Drawing.Point(80, 184)
        Me.editContact.MaxLength = 50
        Me.editContact.Name = "editContact"
        Me.editContact.Size = New System.Drawing.Size(352, 20)
        Me.editContact.TabIndex = 8
        Me.editContact.Tag = "contact"
        Me.editContact.Text = ""
        '
        'lblDateFormed
        '
        Me.lblDateFormed.Location = New System.Drawing.Point(8, 234)
        Me.lblDateFormed.Name = "lblDateFormed"
        Me.lblDateFormed.Size = New System.Drawing.Size(72, 23)
        Me.lblDateFormed.TabIndex = 15
        Me.lblDateFormed.Text = "DateFormed"
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(8, 44)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(72, 23)
        Me.lblName.TabIndex = 16
        Me.lblName.Text = "Name"
        '
        'lblState
        '
        Me.lblState.Location = New System.Drawing.Point(8, 162)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(72, 23)
        Me.lblState.TabIndex = 17
        Me.lblState.Text = "State/Zip"
        '
        'lblTax_ID
        '
        Me.lblTax_ID.Location = New System.Drawing.Point(248, 211)
        Me.lblTax_ID.Name = "lblTax_ID"
        Me.lblTax_ID.Size = New System.Drawing.Size(48, 23)
        Me.lblTax_ID.TabIndex = 18
        Me.lblTax_ID.Text = "Tax ID"
        '
        'lblTelephone
        '
        Me.lblTelephone.Location = New System.Drawing.Point(8, 210)
        Me.lblTelephone.Name = "lblTelephone"
        Me.lblTelephone.Size = New System.Drawing.Size(72, 23)
        Me.lblTelephone.TabIndex = 19
        Me.lblTelephone.Text = "Telephone"
        '
        'editName
        '
        Me.editName.Location = New System.Drawing.Point(80, 40)
        Me.editName.MaxLength = 32
        Me.editName.Name = "editName"
        Me.editName.Size = New System.Drawing.Size(352, 20)
        Me.editName.TabIndex = 1
        Me.editName.Tag = "Name"
        Me.editName.Text = ""
        '
        'editState
        '
        Me.editState.Location = New System.Drawing.Point(80, 160)
        Me.editState.MaxLength = 30
        Me.editState.Name = "editState"
        Me.editState.TabIndex = 6
        Me.editState.Tag = "state"
        Me.editState.Text = ""
        '
        'editTax_ID
        '
        Me.editTax_ID.Location = New System.Drawing.Point(296, 208)
        Me.editTax_ID.MaxLength = 11
        Me.editTax_ID.Name = "editTax_ID"
        Me.editTax_ID.Size = New System.Drawing.Size(136, 20)
        Me.editTax_ID.TabIndex = 10
        Me.editTax_ID.Tag = "tax id"
        Me.editTax_ID.Text = ""
        '
        'editTelephone
        '
        Me.editTelephone.Location = New System.Drawing.Point(80, 208)
        Me.editTelephone.MaxLength = 16
        Me.editTelephone.Name = "editTelephone"
        Me.editTelephone.Size = New System.Drawing.Size(152, 20)
        Me.editTelephone.TabIndex = 9
        Me.editTelephone.Tag = "telephone"
        Me.editTelephone.Text = ""
        '
        'editZip
        '
        Me.editZip.Location = New System.Drawing.Point(192, 160)
        Me.editZip.MaxLength = 10
        Me.editZip.Name = "editZip"
        Me.editZip.TabIndex = 7
        Me.editZip.Tag = "zip"
        Me.editZip.Text = ""
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(96, 288)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.TabIndex = 15
        Me.cmdCancel.Text = "&Cancel"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "ID"
        '
        'editID
        '
        Me.editID.Location = New System.Drawing.Point(80, 8)
        Me.editID.MaxLength = 3
        Me.editID.Name = "editID"
        Me.editID.Size = New System.Drawing.Size(40, 20)
        Me.editID.TabIndex = 0
        Me.editID.Tag = "ID"
        Me.editID.Text = ""
        '
        'dtFormed
        '
        Me.dtFormed.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFormed.Location = New System.Drawing.Point(80, 232)
        Me.dtFormed.Name = "dtFormed"
        Me.dtFormed.Size = New System.Drawing.Size(96, 20)
        Me.dtFormed.TabIndex = 11
        Me.dtFormed.Tag = "dateformed"
        '
        'frmPartnership
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Bisque
        Me.ClientSize = New System.Drawing.Size(448, 325)
        Me.Controls.Add(Me.dtFormed)
        Me.Controls.Add(Me.editID)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.lblActive)
        Me.Controls.Add(Me.lblAddress1)
        Me.Controls.Add(Me.lblCapitalization)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.lblContact)
        Me.Controls.Add(Me.editActive)
        Me.Controls.Add(Me.editAddress1)
        Me.Controls.Add(Me.editAddress2)
        Me.Controls.Add(Me.editAddress3)
        Me.Controls.Add(Me.editCapitalization)
        Me.Controls.Add(Me.editCity)
        Me.Controls.Add(Me.editContact)
        Me.Controls.Add(Me.lblDateFormed)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.lblTax_ID)
        Me.Controls.Add(Me.lblTelephone)
        Me.Controls.Add(Me.editName)
        Me.Controls.Add(Me.editState)
        Me.Controls.Add(Me.editTax_ID)
        Me.Controls.Add(Me.editTelephone)
        Me.Controls.Add(Me.editZip)
        Me.Controls.Add(Me.cmdCancel)
        Me.Name = "frmPartnership"
        Me.Text = "Partnership"
        Me.ResumeLayout(False)

    End Sub

End Class
