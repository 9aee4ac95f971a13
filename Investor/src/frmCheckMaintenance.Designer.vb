Partial Class frmCheckMaintenance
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

    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents lblCheckDate As System.Windows.Forms.Label
    Friend WithEvents lblCheckMemo As System.Windows.Forms.Label
    Friend WithEvents lblCheckNumber As System.Windows.Forms.Label
    Friend WithEvents editAmount As System.Windows.Forms.TextBox
    Friend WithEvents editCheckMemo As System.Windows.Forms.TextBox
    Friend WithEvents editCheckNumber As System.Windows.Forms.TextBox
    Friend WithEvents editCleared As System.Windows.Forms.CheckBox
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblPeriod As System.Windows.Forms.Label
    Friend WithEvents lblVoidDate As System.Windows.Forms.Label
    Friend WithEvents editMessage As System.Windows.Forms.TextBox
    Friend WithEvents editName As System.Windows.Forms.TextBox
    Friend WithEvents editPeriod As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtCheck As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtVoid As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents lstPartnerships As System.Windows.Forms.ComboBox
    Friend WithEvents lstInvestors As System.Windows.Forms.ComboBox
    Friend WithEvents lblReplacing As System.Windows.Forms.Label
    Friend WithEvents editReplacing As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNet As System.Windows.Forms.TextBox
    Friend WithEvents editWith As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblAmount = New System.Windows.Forms.Label
        Me.lblCheckDate = New System.Windows.Forms.Label
        Me.lblCheckMemo = New System.Windows.Forms.Label
        Me.lblCheckNumber = New System.Windows.Forms.Label
        Me.editAmount = New System.Windows.Forms.TextBox
        Me.editCheckMemo = New System.Windows.Forms.TextBox
        Me.editCheckNumber = New System.Windows.Forms.TextBox
        Me.editCleared = New System.Windows.Forms.CheckBox
        Me.lblMessage = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.lblPeriod = New System.Windows.Forms.Label
        Me.lblVoidDate = New System.Windows.Forms.Label
        Me.editMessage = New System.Windows.Forms.TextBox
        Me.editName = New System.Windows.Forms.TextBox
        Me.editPeriod = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstPartnerships = New System.Windows.Forms.ComboBox
        Me.dtCheck = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.lstInvestors = New System.Windows.Forms.ComboBox
        Me.dtVoid = New System.Windows.Forms.DateTimePicker
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.lblReplacing = New System.Windows.Forms.Label
        Me.editReplacing = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.editWith = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtNet = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'lblAmount
        '
        Me.lblAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmount.Location = New System.Drawing.Point(392, 74)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(64, 16)
        Me.lblAmount.TabIndex = 2
        Me.lblAmount.Text = "Amount"
        '
        'lblCheckDate
        '
        Me.lblCheckDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheckDate.Location = New System.Drawing.Point(392, 41)
        Me.lblCheckDate.Name = "lblCheckDate"
        Me.lblCheckDate.Size = New System.Drawing.Size(72, 16)
        Me.lblCheckDate.TabIndex = 3
        Me.lblCheckDate.Text = "Check Date"
        '
        'lblCheckMemo
        '
        Me.lblCheckMemo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheckMemo.Location = New System.Drawing.Point(8, 218)
        Me.lblCheckMemo.Name = "lblCheckMemo"
        Me.lblCheckMemo.Size = New System.Drawing.Size(80, 16)
        Me.lblCheckMemo.TabIndex = 4
        Me.lblCheckMemo.Text = "Check Memo"
        '
        'lblCheckNumber
        '
        Me.lblCheckNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheckNumber.Location = New System.Drawing.Point(392, 11)
        Me.lblCheckNumber.Name = "lblCheckNumber"
        Me.lblCheckNumber.Size = New System.Drawing.Size(80, 23)
        Me.lblCheckNumber.TabIndex = 5
        Me.lblCheckNumber.Text = "CheckNumber"
        '
        'editAmount
        '
        Me.editAmount.Location = New System.Drawing.Point(480, 73)
        Me.editAmount.MaxLength = 13
        Me.editAmount.Name = "editAmount"
        Me.editAmount.TabIndex = 8
        Me.editAmount.Tag = "amount"
        Me.editAmount.Text = ""
        '
        'editCheckMemo
        '
        Me.editCheckMemo.Location = New System.Drawing.Point(104, 216)
        Me.editCheckMemo.Name = "editCheckMemo"
        Me.editCheckMemo.Size = New System.Drawing.Size(264, 20)
        Me.editCheckMemo.TabIndex = 5
        Me.editCheckMemo.Tag = "checkmemo"
        Me.editCheckMemo.Text = ""
        '
        'editCheckNumber
        '
        Me.editCheckNumber.Location = New System.Drawing.Point(480, 8)
        Me.editCheckNumber.Name = "editCheckNumber"
        Me.editCheckNumber.TabIndex = 6
        Me.editCheckNumber.Tag = "checknumber"
        Me.editCheckNumber.Text = ""
        '
        'editCleared
        '
        Me.editCleared.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.editCleared.Location = New System.Drawing.Point(392, 200)
        Me.editCleared.Name = "editCleared"
        Me.editCleared.Size = New System.Drawing.Size(112, 24)
        Me.editCleared.TabIndex = 12
        Me.editCleared.Tag = "cleared"
        Me.editCleared.Text = "Check Cleared"
        '
        'lblMessage
        '
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(8, 176)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(64, 23)
        Me.lblMessage.TabIndex = 12
        Me.lblMessage.Text = "Message"
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(8, 89)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(40, 16)
        Me.lblName.TabIndex = 13
        Me.lblName.Text = "Payee"
        '
        'lblPeriod
        '
        Me.lblPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriod.Location = New System.Drawing.Point(8, 136)
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.Size = New System.Drawing.Size(56, 23)
        Me.lblPeriod.TabIndex = 14
        Me.lblPeriod.Text = "Period"
        '
        'lblVoidDate
        '
        Me.lblVoidDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVoidDate.Location = New System.Drawing.Point(392, 144)
        Me.lblVoidDate.Name = "lblVoidDate"
        Me.lblVoidDate.Size = New System.Drawing.Size(64, 16)
        Me.lblVoidDate.TabIndex = 15
        Me.lblVoidDate.Text = "Void Date"
        '
        'editMessage
        '
        Me.editMessage.Location = New System.Drawing.Point(104, 176)
        Me.editMessage.Name = "editMessage"
        Me.editMessage.Size = New System.Drawing.Size(264, 20)
        Me.editMessage.TabIndex = 4
        Me.editMessage.Tag = "message"
        Me.editMessage.Text = ""
        '
        'editName
        '
        Me.editName.Location = New System.Drawing.Point(104, 88)
        Me.editName.Name = "editName"
        Me.editName.Size = New System.Drawing.Size(264, 20)
        Me.editName.TabIndex = 2
        Me.editName.Tag = "name"
        Me.editName.Text = ""
        '
        'editPeriod
        '
        Me.editPeriod.Location = New System.Drawing.Point(104, 136)
        Me.editPeriod.Name = "editPeriod"
        Me.editPeriod.Size = New System.Drawing.Size(264, 20)
        Me.editPeriod.TabIndex = 3
        Me.editPeriod.Tag = "period"
        Me.editPeriod.Text = ""
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Partnership"
        '
        'lstPartnerships
        '
        Me.lstPartnerships.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstPartnerships.Location = New System.Drawing.Point(104, 8)
        Me.lstPartnerships.Name = "lstPartnerships"
        Me.lstPartnerships.Size = New System.Drawing.Size(272, 21)
        Me.lstPartnerships.TabIndex = 0
        '
        'dtCheck
        '
        Me.dtCheck.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtCheck.Location = New System.Drawing.Point(480, 40)
        Me.dtCheck.Name = "dtCheck"
        Me.dtCheck.ShowCheckBox = True
        Me.dtCheck.Size = New System.Drawing.Size(104, 20)
        Me.dtCheck.TabIndex = 7
        Me.dtCheck.Tag = "checkdate"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Investor"
        '
        'lstInvestors
        '
        Me.lstInvestors.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstInvestors.Location = New System.Drawing.Point(104, 40)
        Me.lstInvestors.Name = "lstInvestors"
        Me.lstInvestors.Size = New System.Drawing.Size(272, 21)
        Me.lstInvestors.TabIndex = 1
        '
        'dtVoid
        '
        Me.dtVoid.Checked = False
        Me.dtVoid.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtVoid.Location = New System.Drawing.Point(480, 144)
        Me.dtVoid.Name = "dtVoid"
        Me.dtVoid.ShowCheckBox = True
        Me.dtVoid.Size = New System.Drawing.Size(104, 20)
        Me.dtVoid.TabIndex = 10
        Me.dtVoid.Tag = "voiddate"
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Menu
        Me.cmdSave.Location = New System.Drawing.Point(392, 232)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.TabIndex = 13
        Me.cmdSave.Text = "SAVE"
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Menu
        Me.cmdExit.Location = New System.Drawing.Point(472, 232)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.TabIndex = 14
        Me.cmdExit.Text = "CANCEL"
        '
        'lblReplacing
        '
        Me.lblReplacing.Location = New System.Drawing.Point(392, 176)
        Me.lblReplacing.Name = "lblReplacing"
        Me.lblReplacing.Size = New System.Drawing.Size(88, 16)
        Me.lblReplacing.TabIndex = 24
        Me.lblReplacing.Text = "Replacing Chk"
        Me.lblReplacing.Visible = False
        '
        'editReplacing
        '
        Me.editReplacing.Location = New System.Drawing.Point(480, 176)
        Me.editReplacing.Name = "editReplacing"
        Me.editReplacing.TabIndex = 11
        Me.editReplacing.Tag = "replacing"
        Me.editReplacing.Text = ""
        Me.editReplacing.Visible = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(392, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Withholding"
        '
        'editWith
        '
        Me.editWith.Location = New System.Drawing.Point(480, 93)
        Me.editWith.MaxLength = 13
        Me.editWith.Name = "editWith"
        Me.editWith.TabIndex = 9
        Me.editWith.Tag = "WithHolding"
        Me.editWith.Text = ""
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(392, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 16)
        Me.Label4.TabIndex = 27
        Me.Label4.Tag = ""
        Me.Label4.Text = "Net"
        '
        'txtNet
        '
        Me.txtNet.Location = New System.Drawing.Point(480, 113)
        Me.txtNet.MaxLength = 13
        Me.txtNet.Name = "txtNet"
        Me.txtNet.ReadOnly = True
        Me.txtNet.TabIndex = 28
        Me.txtNet.Tag = ""
        Me.txtNet.Text = ""
        '
        'frmCheckMaintenance
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 13)
        Me.BackColor = System.Drawing.Color.AntiqueWhite
        Me.ClientSize = New System.Drawing.Size(584, 261)
        Me.Controls.Add(Me.txtNet)
        Me.Controls.Add(Me.editWith)
        Me.Controls.Add(Me.editReplacing)
        Me.Controls.Add(Me.dtVoid)
        Me.Controls.Add(Me.editAmount)
        Me.Controls.Add(Me.editCheckMemo)
        Me.Controls.Add(Me.editCheckNumber)
        Me.Controls.Add(Me.editMessage)
        Me.Controls.Add(Me.editName)
        Me.Controls.Add(Me.editPeriod)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblReplacing)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.lstInvestors)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtCheck)
        Me.Controls.Add(Me.lstPartnerships)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.lblCheckDate)
        Me.Controls.Add(Me.lblCheckMemo)
        Me.Controls.Add(Me.lblCheckNumber)
        Me.Controls.Add(Me.editCleared)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblPeriod)
        Me.Controls.Add(Me.lblVoidDate)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmCheckMaintenance"
        Me.ResumeLayout(False)

    End Sub

End Class
