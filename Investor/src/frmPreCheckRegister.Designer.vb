Partial Class frmPreCheckRegister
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtReport As System.Windows.Forms.DateTimePicker
    Friend WithEvents lstPartnerships As System.Windows.Forms.ComboBox
    Friend WithEvents lstInvestors As System.Windows.Forms.ComboBox
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents cmdDisplay As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtReport = New System.Windows.Forms.DateTimePicker
        Me.lstPartnerships = New System.Windows.Forms.ComboBox
        Me.lstInvestors = New System.Windows.Forms.ComboBox
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.cmdDisplay = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Report Date"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Partnership"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Investor"
        '
        'dtReport
        '
        Me.dtReport.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtReport.Location = New System.Drawing.Point(104, 14)
        Me.dtReport.Name = "dtReport"
        Me.dtReport.Size = New System.Drawing.Size(96, 20)
        Me.dtReport.TabIndex = 5
        '
        'lstPartnerships
        '
        Me.lstPartnerships.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstPartnerships.Location = New System.Drawing.Point(88, 50)
        Me.lstPartnerships.Name = "lstPartnerships"
        Me.lstPartnerships.Size = New System.Drawing.Size(320, 21)
        Me.lstPartnerships.TabIndex = 8
        '
        'lstInvestors
        '
        Me.lstInvestors.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstInvestors.Location = New System.Drawing.Point(88, 88)
        Me.lstInvestors.Name = "lstInvestors"
        Me.lstInvestors.Size = New System.Drawing.Size(320, 21)
        Me.lstInvestors.TabIndex = 9
        '
        'cmdPrint
        '
        Me.cmdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.Location = New System.Drawing.Point(16, 168)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.TabIndex = 10
        Me.cmdPrint.Text = "PRINT"
        '
        'cmdDisplay
        '
        Me.cmdDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDisplay.Location = New System.Drawing.Point(104, 168)
        Me.cmdDisplay.Name = "cmdDisplay"
        Me.cmdDisplay.TabIndex = 11
        Me.cmdDisplay.Text = "DISPLAY"
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(192, 168)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.TabIndex = 12
        Me.cmdCancel.Text = "EXIT"
        '
        'frmPreCheckRegister
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(416, 197)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdDisplay)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.lstInvestors)
        Me.Controls.Add(Me.lstPartnerships)
        Me.Controls.Add(Me.dtReport)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmPreCheckRegister"
        Me.Text = "Pre Check Register"
        Me.ResumeLayout(False)

    End Sub

End Class
