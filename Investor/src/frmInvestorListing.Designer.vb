Partial Class frmInvestorListing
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
    Friend WithEvents lstPartnerships As System.Windows.Forms.ComboBox
    Friend WithEvents cmdDisplay As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstPartnerships = New System.Windows.Forms.ComboBox
        Me.cmdDisplay = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Partnership"
        '
        'lstPartnerships
        '
        Me.lstPartnerships.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstPartnerships.Location = New System.Drawing.Point(104, 16)
        Me.lstPartnerships.Name = "lstPartnerships"
        Me.lstPartnerships.Size = New System.Drawing.Size(240, 21)
        Me.lstPartnerships.TabIndex = 1
        '
        'cmdDisplay
        '
        Me.cmdDisplay.Location = New System.Drawing.Point(104, 56)
        Me.cmdDisplay.Name = "cmdDisplay"
        Me.cmdDisplay.Size = New System.Drawing.Size(75, 23)
        Me.cmdDisplay.TabIndex = 2
        Me.cmdDisplay.Text = "&Display"
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(184, 56)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(75, 23)
        Me.cmdPrint.TabIndex = 3
        Me.cmdPrint.Text = "&Print"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(264, 56)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "&Cancel"
        '
        'frmInvestorListing
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(360, 88)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdDisplay)
        Me.Controls.Add(Me.lstPartnerships)
        Me.Controls.Add(Me.Label1)
        Me.CancelButton = Me.cmdCancel
        Me.Name = "frmInvestorListing"
        Me.Text = "Investor Listing"
        Me.ResumeLayout(False)

    End Sub

End Class
