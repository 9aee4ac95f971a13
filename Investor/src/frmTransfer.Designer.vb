Partial Class frmTransfer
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
    Friend WithEvents txtOriginal As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPercent As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtRegDist As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdADD As System.Windows.Forms.Button
    Friend WithEvents cmdSAVE As System.Windows.Forms.Button
    Friend WithEvents cmdCANCEL As System.Windows.Forms.Button
    Friend WithEvents grpInvestors As System.Windows.Forms.GroupBox
    Friend WithEvents txtDist_10 As System.Windows.Forms.TextBox
    Friend WithEvents txtDist_9 As System.Windows.Forms.TextBox
    Friend WithEvents txtDist_8 As System.Windows.Forms.TextBox
    Friend WithEvents txtDist_7 As System.Windows.Forms.TextBox
    Friend WithEvents txtDist_6 As System.Windows.Forms.TextBox
    Friend WithEvents txtDist_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtDist_4 As System.Windows.Forms.TextBox
    Friend WithEvents txtDist_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtDist_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPct_10 As System.Windows.Forms.TextBox
    Friend WithEvents txtPct_9 As System.Windows.Forms.TextBox
    Friend WithEvents txtPct_8 As System.Windows.Forms.TextBox
    Friend WithEvents txtPct_7 As System.Windows.Forms.TextBox
    Friend WithEvents txtPct_6 As System.Windows.Forms.TextBox
    Friend WithEvents txtPct_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtPct_4 As System.Windows.Forms.TextBox
    Friend WithEvents txtPct_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtPct_2 As System.Windows.Forms.TextBox
    Friend WithEvents lstNew_10 As System.Windows.Forms.ComboBox
    Friend WithEvents lstNew_9 As System.Windows.Forms.ComboBox
    Friend WithEvents lstNew_8 As System.Windows.Forms.ComboBox
    Friend WithEvents lstNew_7 As System.Windows.Forms.ComboBox
    Friend WithEvents lstNew_6 As System.Windows.Forms.ComboBox
    Friend WithEvents lstNew_5 As System.Windows.Forms.ComboBox
    Friend WithEvents lstNew_4 As System.Windows.Forms.ComboBox
    Friend WithEvents lstNew_3 As System.Windows.Forms.ComboBox
    Friend WithEvents lstNew_2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtDist_1 As System.Windows.Forms.TextBox
    Friend WithEvents lstNew_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Validator1 As ValidatorControl.Validator
    Friend WithEvents cmdCalc As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTotalDist As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalPct As System.Windows.Forms.TextBox
    Friend WithEvents txtPct_1 As System.Windows.Forms.TextBox
    Friend WithEvents dtOut As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtIn_1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtIn_2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtIn_3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtIn_4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtIn_5 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtIn_6 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtIn_7 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtIn_8 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtIn_9 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtIn_10 As System.Windows.Forms.DateTimePicker
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.txtOriginal = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPercent = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtRegDist = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmdADD = New System.Windows.Forms.Button
        Me.cmdSAVE = New System.Windows.Forms.Button
        Me.cmdCANCEL = New System.Windows.Forms.Button
        Me.grpInvestors = New System.Windows.Forms.GroupBox
        Me.dtIn_10 = New System.Windows.Forms.DateTimePicker
        Me.dtIn_9 = New System.Windows.Forms.DateTimePicker
        Me.dtIn_8 = New System.Windows.Forms.DateTimePicker
        Me.dtIn_7 = New System.Windows.Forms.DateTimePicker
        Me.dtIn_6 = New System.Windows.Forms.DateTimePicker
        Me.dtIn_5 = New System.Windows.Forms.DateTimePicker
        Me.dtIn_4 = New System.Windows.Forms.DateTimePicker
        Me.dtIn_3 = New System.Windows.Forms.DateTimePicker
        Me.dtIn_2 = New System.Windows.Forms.DateTimePicker
        Me.txtPct_1 = New System.Windows.Forms.TextBox
        Me.txtTotalDist = New System.Windows.Forms.TextBox
        Me.txtTotalPct = New System.Windows.Forms.TextBox
        Me.txtDist_10 = New System.Windows.Forms.TextBox
        Me.txtDist_9 = New System.Windows.Forms.TextBox
        Me.txtDist_8 = New System.Windows.Forms.TextBox
        Me.txtDist_7 = New System.Windows.Forms.TextBox
        Me.txtDist_6 = New System.Windows.Forms.TextBox
        Me.txtDist_5 = New System.Windows.Forms.TextBox
        Me.txtDist_4 = New System.Windows.Forms.TextBox
        Me.txtDist_3 = New System.Windows.Forms.TextBox
        Me.txtDist_2 = New System.Windows.Forms.TextBox
        Me.txtPct_10 = New System.Windows.Forms.TextBox
        Me.txtPct_9 = New System.Windows.Forms.TextBox
        Me.txtPct_8 = New System.Windows.Forms.TextBox
        Me.txtPct_7 = New System.Windows.Forms.TextBox
        Me.txtPct_6 = New System.Windows.Forms.TextBox
        Me.txtPct_5 = New System.Windows.Forms.TextBox
        Me.txtPct_4 = New System.Windows.Forms.TextBox
        Me.txtPct_3 = New System.Windows.Forms.TextBox
        Me.txtPct_2 = New System.Windows.Forms.TextBox
        Me.lstNew_10 = New System.Windows.Forms.ComboBox
        Me.lstNew_9 = New System.Windows.Forms.ComboBox
        Me.lstNew_8 = New System.Windows.Forms.ComboBox
        Me.lstNew_7 = New System.Windows.Forms.ComboBox
        Me.lstNew_6 = New System.Windows.Forms.ComboBox
        Me.lstNew_5 = New System.Windows.Forms.ComboBox
        Me.lstNew_4 = New System.Windows.Forms.ComboBox
        Me.lstNew_3 = New System.Windows.Forms.ComboBox
        Me.lstNew_2 = New System.Windows.Forms.ComboBox
        Me.txtDist_1 = New System.Windows.Forms.TextBox
        Me.lstNew_1 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtIn_1 = New System.Windows.Forms.DateTimePicker
        Me.Validator1 = New ValidatorControl.Validator(Me.components)
        Me.cmdCalc = New System.Windows.Forms.Button
        Me.dtOut = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.grpInvestors.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtOriginal
        '
        Me.txtOriginal.BackColor = System.Drawing.SystemColors.Info
        Me.txtOriginal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Validator1.SetDataType(Me.txtOriginal, ValidatorControl.DataTypeConstants.vcString)
        Me.txtOriginal.Location = New System.Drawing.Point(31, 32)
        Me.Validator1.SetMaxValue(Me.txtOriginal, "")
        Me.Validator1.SetMinValue(Me.txtOriginal, "")
        Me.txtOriginal.Name = "txtOriginal"
        Me.Validator1.SetRegularExpression(Me.txtOriginal, "")
        Me.Validator1.SetRequired(Me.txtOriginal, False)
        Me.txtOriginal.Size = New System.Drawing.Size(248, 20)
        Me.txtOriginal.TabIndex = 0
        Me.txtOriginal.TabStop = False
        Me.txtOriginal.Text = ""
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(288, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Percent"
        '
        'txtPercent
        '
        Me.txtPercent.BackColor = System.Drawing.SystemColors.Info
        Me.txtPercent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Validator1.SetDataType(Me.txtPercent, ValidatorControl.DataTypeConstants.vcString)
        Me.txtPercent.Location = New System.Drawing.Point(279, 32)
        Me.Validator1.SetMaxValue(Me.txtPercent, "")
        Me.Validator1.SetMinValue(Me.txtPercent, "")
        Me.txtPercent.Name = "txtPercent"
        Me.Validator1.SetRegularExpression(Me.txtPercent, "")
        Me.Validator1.SetRequired(Me.txtPercent, False)
        Me.txtPercent.Size = New System.Drawing.Size(64, 20)
        Me.txtPercent.TabIndex = 1
        Me.txtPercent.TabStop = False
        Me.txtPercent.Text = ""
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(360, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Distribution"
        '
        'txtRegDist
        '
        Me.txtRegDist.BackColor = System.Drawing.SystemColors.Info
        Me.txtRegDist.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Validator1.SetDataType(Me.txtRegDist, ValidatorControl.DataTypeConstants.vcString)
        Me.txtRegDist.Location = New System.Drawing.Point(343, 32)
        Me.Validator1.SetMaxValue(Me.txtRegDist, "")
        Me.Validator1.SetMinValue(Me.txtRegDist, "")
        Me.txtRegDist.Name = "txtRegDist"
        Me.Validator1.SetRegularExpression(Me.txtRegDist, "")
        Me.Validator1.SetRequired(Me.txtRegDist, False)
        Me.txtRegDist.TabIndex = 2
        Me.txtRegDist.TabStop = False
        Me.txtRegDist.Text = ""
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(104, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Original Investor"
        '
        'cmdADD
        '
        Me.cmdADD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdADD.Location = New System.Drawing.Point(8, 336)
        Me.cmdADD.Name = "cmdADD"
        Me.cmdADD.Size = New System.Drawing.Size(64, 32)
        Me.cmdADD.TabIndex = 4
        Me.cmdADD.Text = "Add Investor"
        '
        'cmdSAVE
        '
        Me.cmdSAVE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSAVE.Location = New System.Drawing.Point(72, 336)
        Me.cmdSAVE.Name = "cmdSAVE"
        Me.cmdSAVE.Size = New System.Drawing.Size(48, 23)
        Me.cmdSAVE.TabIndex = 5
        Me.cmdSAVE.Text = "SAVE"
        '
        'cmdCANCEL
        '
        Me.cmdCANCEL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCANCEL.Location = New System.Drawing.Point(189, 336)
        Me.cmdCANCEL.Name = "cmdCANCEL"
        Me.cmdCANCEL.Size = New System.Drawing.Size(66, 23)
        Me.cmdCANCEL.TabIndex = 7
        Me.cmdCANCEL.Text = "CANCEL"
        '
        'grpInvestors
        '
        Me.grpInvestors.Controls.Add(Me.dtIn_10)
        Me.grpInvestors.Controls.Add(Me.dtIn_9)
        Me.grpInvestors.Controls.Add(Me.dtIn_8)
        Me.grpInvestors.Controls.Add(Me.dtIn_7)
        Me.grpInvestors.Controls.Add(Me.dtIn_6)
        Me.grpInvestors.Controls.Add(Me.dtIn_5)
        Me.grpInvestors.Controls.Add(Me.dtIn_4)
        Me.grpInvestors.Controls.Add(Me.dtIn_3)
        Me.grpInvestors.Controls.Add(Me.dtIn_2)
        Me.grpInvestors.Controls.Add(Me.txtPct_1)
        Me.grpInvestors.Controls.Add(Me.txtTotalDist)
        Me.grpInvestors.Controls.Add(Me.txtTotalPct)
        Me.grpInvestors.Controls.Add(Me.txtDist_10)
        Me.grpInvestors.Controls.Add(Me.txtDist_9)
        Me.grpInvestors.Controls.Add(Me.txtDist_8)
        Me.grpInvestors.Controls.Add(Me.txtDist_7)
        Me.grpInvestors.Controls.Add(Me.txtDist_6)
        Me.grpInvestors.Controls.Add(Me.txtDist_5)
        Me.grpInvestors.Controls.Add(Me.txtDist_4)
        Me.grpInvestors.Controls.Add(Me.txtDist_3)
        Me.grpInvestors.Controls.Add(Me.txtDist_2)
        Me.grpInvestors.Controls.Add(Me.txtPct_10)
        Me.grpInvestors.Controls.Add(Me.txtPct_9)
        Me.grpInvestors.Controls.Add(Me.txtPct_8)
        Me.grpInvestors.Controls.Add(Me.txtPct_7)
        Me.grpInvestors.Controls.Add(Me.txtPct_6)
        Me.grpInvestors.Controls.Add(Me.txtPct_5)
        Me.grpInvestors.Controls.Add(Me.txtPct_4)
        Me.grpInvestors.Controls.Add(Me.txtPct_3)
        Me.grpInvestors.Controls.Add(Me.txtPct_2)
        Me.grpInvestors.Controls.Add(Me.lstNew_10)
        Me.grpInvestors.Controls.Add(Me.lstNew_9)
        Me.grpInvestors.Controls.Add(Me.lstNew_8)
        Me.grpInvestors.Controls.Add(Me.lstNew_7)
        Me.grpInvestors.Controls.Add(Me.lstNew_6)
        Me.grpInvestors.Controls.Add(Me.lstNew_5)
        Me.grpInvestors.Controls.Add(Me.lstNew_4)
        Me.grpInvestors.Controls.Add(Me.lstNew_3)
        Me.grpInvestors.Controls.Add(Me.lstNew_2)
        Me.grpInvestors.Controls.Add(Me.txtDist_1)
        Me.grpInvestors.Controls.Add(Me.lstNew_1)
        Me.grpInvestors.Controls.Add(Me.Label1)
        Me.grpInvestors.Controls.Add(Me.dtIn_1)
        Me.grpInvestors.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpInvestors.Location = New System.Drawing.Point(8, 56)
        Me.grpInvestors.Name = "grpInvestors"
        Me.grpInvestors.Size = New System.Drawing.Size(552, 272)
        Me.grpInvestors.TabIndex = 3
        Me.grpInvestors.TabStop = False
        Me.grpInvestors.Text = "New Investors"
        '
        'dtIn_10
        '
        Me.dtIn_10.Checked = False
        Me.dtIn_10.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtIn_10.Location = New System.Drawing.Point(434, 211)
        Me.dtIn_10.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtIn_10.Name = "dtIn_10"
        Me.dtIn_10.ShowCheckBox = True
        Me.dtIn_10.Size = New System.Drawing.Size(112, 20)
        Me.dtIn_10.TabIndex = 39
        Me.dtIn_10.Value = New Date(2003, 5, 19, 0, 0, 0, 0)
        '
        'dtIn_9
        '
        Me.dtIn_9.Checked = False
        Me.dtIn_9.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtIn_9.Location = New System.Drawing.Point(434, 190)
        Me.dtIn_9.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtIn_9.Name = "dtIn_9"
        Me.dtIn_9.ShowCheckBox = True
        Me.dtIn_9.Size = New System.Drawing.Size(112, 20)
        Me.dtIn_9.TabIndex = 35
        Me.dtIn_9.Value = New Date(2003, 5, 19, 0, 0, 0, 0)
        '
        'dtIn_8
        '
        Me.dtIn_8.Checked = False
        Me.dtIn_8.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtIn_8.Location = New System.Drawing.Point(434, 169)
        Me.dtIn_8.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtIn_8.Name = "dtIn_8"
        Me.dtIn_8.ShowCheckBox = True
        Me.dtIn_8.Size = New System.Drawing.Size(112, 20)
        Me.dtIn_8.TabIndex = 31
        Me.dtIn_8.Value = New Date(2003, 5, 19, 0, 0, 0, 0)
        '
        'dtIn_7
        '
        Me.dtIn_7.Checked = False
        Me.dtIn_7.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtIn_7.Location = New System.Drawing.Point(434, 149)
        Me.dtIn_7.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtIn_7.Name = "dtIn_7"
        Me.dtIn_7.ShowCheckBox = True
        Me.dtIn_7.Size = New System.Drawing.Size(112, 20)
        Me.dtIn_7.TabIndex = 27
        Me.dtIn_7.Value = New Date(2003, 5, 19, 0, 0, 0, 0)
        '
        'dtIn_6
        '
        Me.dtIn_6.Checked = False
        Me.dtIn_6.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtIn_6.Location = New System.Drawing.Point(434, 127)
        Me.dtIn_6.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtIn_6.Name = "dtIn_6"
        Me.dtIn_6.ShowCheckBox = True
        Me.dtIn_6.Size = New System.Drawing.Size(112, 20)
        Me.dtIn_6.TabIndex = 23
        Me.dtIn_6.Value = New Date(2003, 5, 19, 0, 0, 0, 0)
        '
        'dtIn_5
        '
        Me.dtIn_5.Checked = False
        Me.dtIn_5.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtIn_5.Location = New System.Drawing.Point(434, 106)
        Me.dtIn_5.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtIn_5.Name = "dtIn_5"
        Me.dtIn_5.ShowCheckBox = True
        Me.dtIn_5.Size = New System.Drawing.Size(112, 20)
        Me.dtIn_5.TabIndex = 19
        Me.dtIn_5.Value = New Date(2003, 5, 19, 0, 0, 0, 0)
        '
        'dtIn_4
        '
        Me.dtIn_4.Checked = False
        Me.dtIn_4.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtIn_4.Location = New System.Drawing.Point(434, 85)
        Me.dtIn_4.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtIn_4.Name = "dtIn_4"
        Me.dtIn_4.ShowCheckBox = True
        Me.dtIn_4.Size = New System.Drawing.Size(112, 20)
        Me.dtIn_4.TabIndex = 15
        Me.dtIn_4.Value = New Date(2003, 5, 19, 0, 0, 0, 0)
        '
        'dtIn_3
        '
        Me.dtIn_3.Checked = False
        Me.dtIn_3.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtIn_3.Location = New System.Drawing.Point(434, 64)
        Me.dtIn_3.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtIn_3.Name = "dtIn_3"
        Me.dtIn_3.ShowCheckBox = True
        Me.dtIn_3.Size = New System.Drawing.Size(112, 20)
        Me.dtIn_3.TabIndex = 11
        Me.dtIn_3.Value = New Date(2003, 5, 19, 0, 0, 0, 0)
        '
        'dtIn_2
        '
        Me.dtIn_2.Checked = False
        Me.dtIn_2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtIn_2.Location = New System.Drawing.Point(434, 43)
        Me.dtIn_2.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtIn_2.Name = "dtIn_2"
        Me.dtIn_2.ShowCheckBox = True
        Me.dtIn_2.Size = New System.Drawing.Size(112, 20)
        Me.dtIn_2.TabIndex = 7
        Me.dtIn_2.Value = New Date(2003, 5, 19, 0, 0, 0, 0)
        '
        'txtPct_1
        '
        Me.Validator1.SetDataType(Me.txtPct_1, ValidatorControl.DataTypeConstants.vcCurrency)
        Me.txtPct_1.Location = New System.Drawing.Point(270, 23)
        Me.txtPct_1.MaxLength = 8
        Me.Validator1.SetMaxValue(Me.txtPct_1, "100")
        Me.Validator1.SetMinValue(Me.txtPct_1, "0")
        Me.txtPct_1.Name = "txtPct_1"
        Me.Validator1.SetRegularExpression(Me.txtPct_1, "")
        Me.Validator1.SetRequired(Me.txtPct_1, False)
        Me.txtPct_1.Size = New System.Drawing.Size(64, 20)
        Me.txtPct_1.TabIndex = 1
        Me.txtPct_1.Text = ""
        Me.txtPct_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalDist
        '
        Me.txtTotalDist.BackColor = System.Drawing.SystemColors.Info
        Me.txtTotalDist.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Validator1.SetDataType(Me.txtTotalDist, ValidatorControl.DataTypeConstants.vcString)
        Me.txtTotalDist.Location = New System.Drawing.Point(335, 232)
        Me.Validator1.SetMaxValue(Me.txtTotalDist, "")
        Me.Validator1.SetMinValue(Me.txtTotalDist, "")
        Me.txtTotalDist.Name = "txtTotalDist"
        Me.Validator1.SetRegularExpression(Me.txtTotalDist, "")
        Me.Validator1.SetRequired(Me.txtTotalDist, False)
        Me.txtTotalDist.TabIndex = 42
        Me.txtTotalDist.TabStop = False
        Me.txtTotalDist.Text = ""
        '
        'txtTotalPct
        '
        Me.txtTotalPct.BackColor = System.Drawing.SystemColors.Info
        Me.txtTotalPct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Validator1.SetDataType(Me.txtTotalPct, ValidatorControl.DataTypeConstants.vcString)
        Me.txtTotalPct.Location = New System.Drawing.Point(270, 232)
        Me.Validator1.SetMaxValue(Me.txtTotalPct, "")
        Me.Validator1.SetMinValue(Me.txtTotalPct, "")
        Me.txtTotalPct.Name = "txtTotalPct"
        Me.Validator1.SetRegularExpression(Me.txtTotalPct, "")
        Me.Validator1.SetRequired(Me.txtTotalPct, False)
        Me.txtTotalPct.Size = New System.Drawing.Size(64, 20)
        Me.txtTotalPct.TabIndex = 41
        Me.txtTotalPct.TabStop = False
        Me.txtTotalPct.Text = ""
        '
        'txtDist_10
        '
        Me.Validator1.SetDataType(Me.txtDist_10, ValidatorControl.DataTypeConstants.vcCurrency)
        Me.txtDist_10.Location = New System.Drawing.Point(334, 211)
        Me.txtDist_10.MaxLength = 9
        Me.Validator1.SetMaxValue(Me.txtDist_10, "999999.99")
        Me.Validator1.SetMinValue(Me.txtDist_10, "0")
        Me.txtDist_10.Name = "txtDist_10"
        Me.Validator1.SetRegularExpression(Me.txtDist_10, "")
        Me.Validator1.SetRequired(Me.txtDist_10, False)
        Me.txtDist_10.TabIndex = 38
        Me.txtDist_10.Text = ""
        Me.txtDist_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDist_9
        '
        Me.Validator1.SetDataType(Me.txtDist_9, ValidatorControl.DataTypeConstants.vcCurrency)
        Me.txtDist_9.Location = New System.Drawing.Point(334, 190)
        Me.txtDist_9.MaxLength = 9
        Me.Validator1.SetMaxValue(Me.txtDist_9, "999999.99")
        Me.Validator1.SetMinValue(Me.txtDist_9, "0")
        Me.txtDist_9.Name = "txtDist_9"
        Me.Validator1.SetRegularExpression(Me.txtDist_9, "")
        Me.Validator1.SetRequired(Me.txtDist_9, False)
        Me.txtDist_9.TabIndex = 34
        Me.txtDist_9.Text = ""
        Me.txtDist_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDist_8
        '
        Me.Validator1.SetDataType(Me.txtDist_8, ValidatorControl.DataTypeConstants.vcCurrency)
        Me.txtDist_8.Location = New System.Drawing.Point(334, 170)
        Me.txtDist_8.MaxLength = 9
        Me.Validator1.SetMaxValue(Me.txtDist_8, "999999.99")
        Me.Validator1.SetMinValue(Me.txtDist_8, "0")
        Me.txtDist_8.Name = "txtDist_8"
        Me.Validator1.SetRegularExpression(Me.txtDist_8, "")
        Me.Validator1.SetRequired(Me.txtDist_8, False)
        Me.txtDist_8.TabIndex = 30
        Me.txtDist_8.Text = ""
        Me.txtDist_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDist_7
        '
        Me.Validator1.SetDataType(Me.txtDist_7, ValidatorControl.DataTypeConstants.vcCurrency)
        Me.txtDist_7.Location = New System.Drawing.Point(334, 149)
        Me.txtDist_7.MaxLength = 9
        Me.Validator1.SetMaxValue(Me.txtDist_7, "999999.99")
        Me.Validator1.SetMinValue(Me.txtDist_7, "0")
        Me.txtDist_7.Name = "txtDist_7"
        Me.Validator1.SetRegularExpression(Me.txtDist_7, "")
        Me.Validator1.SetRequired(Me.txtDist_7, False)
        Me.txtDist_7.TabIndex = 26
        Me.txtDist_7.Text = ""
        Me.txtDist_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDist_6
        '
        Me.Validator1.SetDataType(Me.txtDist_6, ValidatorControl.DataTypeConstants.vcCurrency)
        Me.txtDist_6.Location = New System.Drawing.Point(334, 127)
        Me.txtDist_6.MaxLength = 9
        Me.Validator1.SetMaxValue(Me.txtDist_6, "999999.99")
        Me.Validator1.SetMinValue(Me.txtDist_6, "0")
        Me.txtDist_6.Name = "txtDist_6"
        Me.Validator1.SetRegularExpression(Me.txtDist_6, "")
        Me.Validator1.SetRequired(Me.txtDist_6, False)
        Me.txtDist_6.TabIndex = 22
        Me.txtDist_6.Text = ""
        Me.txtDist_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDist_5
        '
        Me.Validator1.SetDataType(Me.txtDist_5, ValidatorControl.DataTypeConstants.vcCurrency)
        Me.txtDist_5.Location = New System.Drawing.Point(334, 106)
        Me.txtDist_5.MaxLength = 9
        Me.Validator1.SetMaxValue(Me.txtDist_5, "999999.99")
        Me.Validator1.SetMinValue(Me.txtDist_5, "0")
        Me.txtDist_5.Name = "txtDist_5"
        Me.Validator1.SetRegularExpression(Me.txtDist_5, "")
        Me.Validator1.SetRequired(Me.txtDist_5, False)
        Me.txtDist_5.TabIndex = 18
        Me.txtDist_5.Text = ""
        Me.txtDist_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDist_4
        '
        Me.Validator1.SetDataType(Me.txtDist_4, ValidatorControl.DataTypeConstants.vcCurrency)
        Me.txtDist_4.Location = New System.Drawing.Point(334, 85)
        Me.txtDist_4.MaxLength = 9
        Me.Validator1.SetMaxValue(Me.txtDist_4, "999999.99")
        Me.Validator1.SetMinValue(Me.txtDist_4, "0")
        Me.txtDist_4.Name = "txtDist_4"
        Me.Validator1.SetRegularExpression(Me.txtDist_4, "")
        Me.Validator1.SetRequired(Me.txtDist_4, False)
        Me.txtDist_4.TabIndex = 14
        Me.txtDist_4.Text = ""
        Me.txtDist_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDist_3
        '
        Me.Validator1.SetDataType(Me.txtDist_3, ValidatorControl.DataTypeConstants.vcCurrency)
        Me.txtDist_3.Location = New System.Drawing.Point(334, 64)
        Me.txtDist_3.MaxLength = 9
        Me.Validator1.SetMaxValue(Me.txtDist_3, "999999.99")
        Me.Validator1.SetMinValue(Me.txtDist_3, "0")
        Me.txtDist_3.Name = "txtDist_3"
        Me.Validator1.SetRegularExpression(Me.txtDist_3, "")
        Me.Validator1.SetRequired(Me.txtDist_3, False)
        Me.txtDist_3.TabIndex = 10
        Me.txtDist_3.Text = ""
        Me.txtDist_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDist_2
        '
        Me.Validator1.SetDataType(Me.txtDist_2, ValidatorControl.DataTypeConstants.vcCurrency)
        Me.txtDist_2.Location = New System.Drawing.Point(334, 44)
        Me.txtDist_2.MaxLength = 9
        Me.Validator1.SetMaxValue(Me.txtDist_2, "999999.99")
        Me.Validator1.SetMinValue(Me.txtDist_2, "0")
        Me.txtDist_2.Name = "txtDist_2"
        Me.Validator1.SetRegularExpression(Me.txtDist_2, "")
        Me.Validator1.SetRequired(Me.txtDist_2, False)
        Me.txtDist_2.TabIndex = 6
        Me.txtDist_2.Text = ""
        Me.txtDist_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPct_10
        '
        Me.Validator1.SetDataType(Me.txtPct_10, ValidatorControl.DataTypeConstants.vcCurrency)
        Me.txtPct_10.Location = New System.Drawing.Point(270, 211)
        Me.txtPct_10.MaxLength = 8
        Me.Validator1.SetMaxValue(Me.txtPct_10, "100")
        Me.Validator1.SetMinValue(Me.txtPct_10, "0")
        Me.txtPct_10.Name = "txtPct_10"
        Me.Validator1.SetRegularExpression(Me.txtPct_10, "")
        Me.Validator1.SetRequired(Me.txtPct_10, False)
        Me.txtPct_10.Size = New System.Drawing.Size(64, 20)
        Me.txtPct_10.TabIndex = 37
        Me.txtPct_10.Text = ""
        Me.txtPct_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPct_9
        '
        Me.Validator1.SetDataType(Me.txtPct_9, ValidatorControl.DataTypeConstants.vcCurrency)
        Me.txtPct_9.Location = New System.Drawing.Point(270, 190)
        Me.txtPct_9.MaxLength = 8
        Me.Validator1.SetMaxValue(Me.txtPct_9, "100")
        Me.Validator1.SetMinValue(Me.txtPct_9, "0")
        Me.txtPct_9.Name = "txtPct_9"
        Me.Validator1.SetRegularExpression(Me.txtPct_9, "")
        Me.Validator1.SetRequired(Me.txtPct_9, False)
        Me.txtPct_9.Size = New System.Drawing.Size(64, 20)
        Me.txtPct_9.TabIndex = 33
        Me.txtPct_9.Text = ""
        Me.txtPct_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPct_8
        '
        Me.Validator1.SetDataType(Me.txtPct_8, ValidatorControl.DataTypeConstants.vcCurrency)
        Me.txtPct_8.Location = New System.Drawing.Point(270, 170)
        Me.txtPct_8.MaxLength = 8
        Me.Validator1.SetMaxValue(Me.txtPct_8, "100")
        Me.Validator1.SetMinValue(Me.txtPct_8, "0")
        Me.txtPct_8.Name = "txtPct_8"
        Me.Validator1.SetRegularExpression(Me.txtPct_8, "")
        Me.Validator1.SetRequired(Me.txtPct_8, False)
        Me.txtPct_8.Size = New System.Drawing.Size(64, 20)
        Me.txtPct_8.TabIndex = 29
        Me.txtPct_8.Text = ""
        Me.txtPct_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPct_7
        '
        Me.Validator1.SetDataType(Me.txtPct_7, ValidatorControl.DataTypeConstants.vcCurrency)
        Me.txtPct_7.Location = New System.Drawing.Point(270, 149)
        Me.txtPct_7.MaxLength = 8
        Me.Validator1.SetMaxValue(Me.txtPct_7, "100")
        Me.Validator1.SetMinValue(Me.txtPct_7, "0")
        Me.txtPct_7.Name = "txtPct_7"
        Me.Validator1.SetRegularExpression(Me.txtPct_7, "")
        Me.Validator1.SetRequired(Me.txtPct_7, False)
        Me.txtPct_7.Size = New System.Drawing.Size(64, 20)
        Me.txtPct_7.TabIndex = 25
        Me.txtPct_7.Text = ""
        Me.txtPct_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPct_6
        '
        Me.Validator1.SetDataType(Me.txtPct_6, ValidatorControl.DataTypeConstants.vcCurrency)
        Me.txtPct_6.Location = New System.Drawing.Point(270, 127)
        Me.txtPct_6.MaxLength = 8
        Me.Validator1.SetMaxValue(Me.txtPct_6, "100")
        Me.Validator1.SetMinValue(Me.txtPct_6, "0")
        Me.txtPct_6.Name = "txtPct_6"
        Me.Validator1.SetRegularExpression(Me.txtPct_6, "")
        Me.Validator1.SetRequired(Me.txtPct_6, False)
        Me.txtPct_6.Size = New System.Drawing.Size(64, 20)
        Me.txtPct_6.TabIndex = 21
        Me.txtPct_6.Text = ""
        Me.txtPct_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPct_5
        '
        Me.Validator1.SetDataType(Me.txtPct_5, ValidatorControl.DataTypeConstants.vcCurrency)
        Me.txtPct_5.Location = New System.Drawing.Point(270, 106)
        Me.txtPct_5.MaxLength = 8
        Me.Validator1.SetMaxValue(Me.txtPct_5, "100")
        Me.Validator1.SetMinValue(Me.txtPct_5, "0")
        Me.txtPct_5.Name = "txtPct_5"
        Me.Validator1.SetRegularExpression(Me.txtPct_5, "")
        Me.Validator1.SetRequired(Me.txtPct_5, False)
        Me.txtPct_5.Size = New System.Drawing.Size(64, 20)
        Me.txtPct_5.TabIndex = 17
        Me.txtPct_5.Text = ""
        Me.txtPct_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPct_4
        '
        Me.Validator1.SetDataType(Me.txtPct_4, ValidatorControl.DataTypeConstants.vcCurrency)
        Me.txtPct_4.Location = New System.Drawing.Point(270, 85)
        Me.txtPct_4.MaxLength = 8
        Me.Validator1.SetMaxValue(Me.txtPct_4, "100")
        Me.Validator1.SetMinValue(Me.txtPct_4, "0")
        Me.txtPct_4.Name = "txtPct_4"
        Me.Validator1.SetRegularExpression(Me.txtPct_4, "")
        Me.Validator1.SetRequired(Me.txtPct_4, False)
        Me.txtPct_4.Size = New System.Drawing.Size(64, 20)
        Me.txtPct_4.TabIndex = 13
        Me.txtPct_4.Text = ""
        Me.txtPct_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPct_3
        '
        Me.Validator1.SetDataType(Me.txtPct_3, ValidatorControl.DataTypeConstants.vcCurrency)
        Me.txtPct_3.Location = New System.Drawing.Point(270, 64)
        Me.txtPct_3.MaxLength = 8
        Me.Validator1.SetMaxValue(Me.txtPct_3, "100")
        Me.Validator1.SetMinValue(Me.txtPct_3, "0")
        Me.txtPct_3.Name = "txtPct_3"
        Me.Validator1.SetRegularExpression(Me.txtPct_3, "")
        Me.Validator1.SetRequired(Me.txtPct_3, False)
        Me.txtPct_3.Size = New System.Drawing.Size(64, 20)
        Me.txtPct_3.TabIndex = 9
        Me.txtPct_3.Text = ""
        Me.txtPct_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPct_2
        '
        Me.Validator1.SetDataType(Me.txtPct_2, ValidatorControl.DataTypeConstants.vcCurrency)
        Me.txtPct_2.Location = New System.Drawing.Point(270, 44)
        Me.txtPct_2.MaxLength = 8
        Me.Validator1.SetMaxValue(Me.txtPct_2, "100")
        Me.Validator1.SetMinValue(Me.txtPct_2, "0")
        Me.txtPct_2.Name = "txtPct_2"
        Me.Validator1.SetRegularExpression(Me.txtPct_2, "")
        Me.Validator1.SetRequired(Me.txtPct_2, False)
        Me.txtPct_2.Size = New System.Drawing.Size(64, 20)
        Me.txtPct_2.TabIndex = 5
        Me.txtPct_2.Text = ""
        Me.txtPct_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lstNew_10
        '
        Me.Validator1.SetDataType(Me.lstNew_10, ValidatorControl.DataTypeConstants.vcString)
        Me.lstNew_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstNew_10.Location = New System.Drawing.Point(22, 211)
        Me.lstNew_10.MaxDropDownItems = 15
        Me.Validator1.SetMaxValue(Me.lstNew_10, "")
        Me.Validator1.SetMinValue(Me.lstNew_10, "")
        Me.lstNew_10.Name = "lstNew_10"
        Me.Validator1.SetRegularExpression(Me.lstNew_10, "")
        Me.Validator1.SetRequired(Me.lstNew_10, False)
        Me.lstNew_10.Size = New System.Drawing.Size(248, 21)
        Me.lstNew_10.TabIndex = 36
        '
        'lstNew_9
        '
        Me.Validator1.SetDataType(Me.lstNew_9, ValidatorControl.DataTypeConstants.vcString)
        Me.lstNew_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstNew_9.Location = New System.Drawing.Point(22, 190)
        Me.lstNew_9.MaxDropDownItems = 15
        Me.Validator1.SetMaxValue(Me.lstNew_9, "")
        Me.Validator1.SetMinValue(Me.lstNew_9, "")
        Me.lstNew_9.Name = "lstNew_9"
        Me.Validator1.SetRegularExpression(Me.lstNew_9, "")
        Me.Validator1.SetRequired(Me.lstNew_9, False)
        Me.lstNew_9.Size = New System.Drawing.Size(248, 21)
        Me.lstNew_9.TabIndex = 32
        '
        'lstNew_8
        '
        Me.Validator1.SetDataType(Me.lstNew_8, ValidatorControl.DataTypeConstants.vcString)
        Me.lstNew_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstNew_8.Location = New System.Drawing.Point(22, 169)
        Me.lstNew_8.MaxDropDownItems = 15
        Me.Validator1.SetMaxValue(Me.lstNew_8, "")
        Me.Validator1.SetMinValue(Me.lstNew_8, "")
        Me.lstNew_8.Name = "lstNew_8"
        Me.Validator1.SetRegularExpression(Me.lstNew_8, "")
        Me.Validator1.SetRequired(Me.lstNew_8, False)
        Me.lstNew_8.Size = New System.Drawing.Size(248, 21)
        Me.lstNew_8.TabIndex = 28
        '
        'lstNew_7
        '
        Me.Validator1.SetDataType(Me.lstNew_7, ValidatorControl.DataTypeConstants.vcString)
        Me.lstNew_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstNew_7.Location = New System.Drawing.Point(22, 148)
        Me.lstNew_7.MaxDropDownItems = 15
        Me.Validator1.SetMaxValue(Me.lstNew_7, "")
        Me.Validator1.SetMinValue(Me.lstNew_7, "")
        Me.lstNew_7.Name = "lstNew_7"
        Me.Validator1.SetRegularExpression(Me.lstNew_7, "")
        Me.Validator1.SetRequired(Me.lstNew_7, False)
        Me.lstNew_7.Size = New System.Drawing.Size(248, 21)
        Me.lstNew_7.TabIndex = 24
        '
        'lstNew_6
        '
        Me.Validator1.SetDataType(Me.lstNew_6, ValidatorControl.DataTypeConstants.vcString)
        Me.lstNew_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstNew_6.Location = New System.Drawing.Point(22, 127)
        Me.lstNew_6.MaxDropDownItems = 15
        Me.Validator1.SetMaxValue(Me.lstNew_6, "")
        Me.Validator1.SetMinValue(Me.lstNew_6, "")
        Me.lstNew_6.Name = "lstNew_6"
        Me.Validator1.SetRegularExpression(Me.lstNew_6, "")
        Me.Validator1.SetRequired(Me.lstNew_6, False)
        Me.lstNew_6.Size = New System.Drawing.Size(248, 21)
        Me.lstNew_6.TabIndex = 20
        '
        'lstNew_5
        '
        Me.Validator1.SetDataType(Me.lstNew_5, ValidatorControl.DataTypeConstants.vcString)
        Me.lstNew_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstNew_5.Location = New System.Drawing.Point(22, 106)
        Me.lstNew_5.MaxDropDownItems = 15
        Me.Validator1.SetMaxValue(Me.lstNew_5, "")
        Me.Validator1.SetMinValue(Me.lstNew_5, "")
        Me.lstNew_5.Name = "lstNew_5"
        Me.Validator1.SetRegularExpression(Me.lstNew_5, "")
        Me.Validator1.SetRequired(Me.lstNew_5, False)
        Me.lstNew_5.Size = New System.Drawing.Size(248, 21)
        Me.lstNew_5.TabIndex = 16
        '
        'lstNew_4
        '
        Me.Validator1.SetDataType(Me.lstNew_4, ValidatorControl.DataTypeConstants.vcString)
        Me.lstNew_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstNew_4.Location = New System.Drawing.Point(22, 85)
        Me.lstNew_4.MaxDropDownItems = 15
        Me.Validator1.SetMaxValue(Me.lstNew_4, "")
        Me.Validator1.SetMinValue(Me.lstNew_4, "")
        Me.lstNew_4.Name = "lstNew_4"
        Me.Validator1.SetRegularExpression(Me.lstNew_4, "")
        Me.Validator1.SetRequired(Me.lstNew_4, False)
        Me.lstNew_4.Size = New System.Drawing.Size(248, 21)
        Me.lstNew_4.TabIndex = 12
        '
        'lstNew_3
        '
        Me.Validator1.SetDataType(Me.lstNew_3, ValidatorControl.DataTypeConstants.vcString)
        Me.lstNew_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstNew_3.Location = New System.Drawing.Point(22, 64)
        Me.lstNew_3.MaxDropDownItems = 15
        Me.Validator1.SetMaxValue(Me.lstNew_3, "")
        Me.Validator1.SetMinValue(Me.lstNew_3, "")
        Me.lstNew_3.Name = "lstNew_3"
        Me.Validator1.SetRegularExpression(Me.lstNew_3, "")
        Me.Validator1.SetRequired(Me.lstNew_3, False)
        Me.lstNew_3.Size = New System.Drawing.Size(248, 21)
        Me.lstNew_3.TabIndex = 8
        '
        'lstNew_2
        '
        Me.Validator1.SetDataType(Me.lstNew_2, ValidatorControl.DataTypeConstants.vcString)
        Me.lstNew_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstNew_2.Location = New System.Drawing.Point(22, 43)
        Me.lstNew_2.MaxDropDownItems = 15
        Me.Validator1.SetMaxValue(Me.lstNew_2, "")
        Me.Validator1.SetMinValue(Me.lstNew_2, "")
        Me.lstNew_2.Name = "lstNew_2"
        Me.Validator1.SetRegularExpression(Me.lstNew_2, "")
        Me.Validator1.SetRequired(Me.lstNew_2, False)
        Me.lstNew_2.Size = New System.Drawing.Size(248, 21)
        Me.lstNew_2.TabIndex = 4
        '
        'txtDist_1
        '
        Me.Validator1.SetDataType(Me.txtDist_1, ValidatorControl.DataTypeConstants.vcCurrency)
        Me.txtDist_1.Location = New System.Drawing.Point(334, 23)
        Me.txtDist_1.MaxLength = 9
        Me.Validator1.SetMaxValue(Me.txtDist_1, "999999.99")
        Me.Validator1.SetMinValue(Me.txtDist_1, "0")
        Me.txtDist_1.Name = "txtDist_1"
        Me.Validator1.SetRegularExpression(Me.txtDist_1, "")
        Me.Validator1.SetRequired(Me.txtDist_1, False)
        Me.txtDist_1.TabIndex = 2
        Me.txtDist_1.Text = ""
        Me.txtDist_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lstNew_1
        '
        Me.Validator1.SetDataType(Me.lstNew_1, ValidatorControl.DataTypeConstants.vcString)
        Me.lstNew_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstNew_1.Location = New System.Drawing.Point(22, 22)
        Me.lstNew_1.MaxDropDownItems = 15
        Me.Validator1.SetMaxValue(Me.lstNew_1, "")
        Me.Validator1.SetMinValue(Me.lstNew_1, "")
        Me.lstNew_1.Name = "lstNew_1"
        Me.Validator1.SetRegularExpression(Me.lstNew_1, "")
        Me.Validator1.SetRequired(Me.lstNew_1, False)
        Me.lstNew_1.Size = New System.Drawing.Size(248, 21)
        Me.lstNew_1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(208, 235)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 16)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "TOTALS=>"
        '
        'dtIn_1
        '
        Me.dtIn_1.Checked = False
        Me.dtIn_1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtIn_1.Location = New System.Drawing.Point(434, 22)
        Me.dtIn_1.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtIn_1.Name = "dtIn_1"
        Me.dtIn_1.ShowCheckBox = True
        Me.dtIn_1.Size = New System.Drawing.Size(112, 20)
        Me.dtIn_1.TabIndex = 3
        Me.dtIn_1.Value = New Date(2003, 5, 19, 0, 0, 0, 0)
        '
        'Validator1
        '
        Me.Validator1.DisplayControl = Nothing
        '
        'cmdCalc
        '
        Me.cmdCalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCalc.Location = New System.Drawing.Point(120, 336)
        Me.cmdCalc.Name = "cmdCalc"
        Me.cmdCalc.Size = New System.Drawing.Size(69, 23)
        Me.cmdCalc.TabIndex = 6
        Me.cmdCalc.Text = "RE-CALC"
        '
        'dtOut
        '
        Me.dtOut.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtOut.Location = New System.Drawing.Point(456, 32)
        Me.dtOut.Name = "dtOut"
        Me.dtOut.Size = New System.Drawing.Size(96, 20)
        Me.dtOut.TabIndex = 8
        Me.dtOut.Value = New Date(2003, 5, 19, 0, 0, 0, 0)
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(472, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 16)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Date Out/In"
        '
        'frmTransfer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(568, 373)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dtOut)
        Me.Controls.Add(Me.cmdCalc)
        Me.Controls.Add(Me.grpInvestors)
        Me.Controls.Add(Me.cmdCANCEL)
        Me.Controls.Add(Me.cmdSAVE)
        Me.Controls.Add(Me.cmdADD)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtRegDist)
        Me.Controls.Add(Me.txtPercent)
        Me.Controls.Add(Me.txtOriginal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Name = "frmTransfer"
        Me.Text = "Transfer Interest"
        Me.grpInvestors.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
