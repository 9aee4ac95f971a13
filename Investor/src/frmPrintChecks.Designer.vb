Partial Class frmPrintChecks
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
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents txtCheck As System.Windows.Forms.TextBox
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdPost As System.Windows.Forms.Button
    Friend WithEvents numChecks As System.Windows.Forms.NumericUpDown
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.cmdPost = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.numChecks = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtCheck = New System.Windows.Forms.TextBox
        CType(Me.numChecks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(24, 24)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.TabIndex = 0
        Me.cmdPrint.Text = "PRINT"
        '
        'cmdPost
        '
        Me.cmdPost.Location = New System.Drawing.Point(112, 24)
        Me.cmdPost.Name = "cmdPost"
        Me.cmdPost.TabIndex = 1
        Me.cmdPost.Text = "POST"
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(200, 24)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.TabIndex = 2
        Me.cmdExit.Text = "EXIT"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 136)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(280, 23)
        Me.ProgressBar1.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(176, 23)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Number of Checks on first page:"
        '
        'numChecks
        '
        Me.numChecks.Location = New System.Drawing.Point(192, 72)
        Me.numChecks.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.numChecks.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numChecks.Name = "numChecks"
        Me.numChecks.Size = New System.Drawing.Size(40, 20)
        Me.numChecks.TabIndex = 6
        Me.numChecks.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 106)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 16)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Starting Check #"
        '
        'txtCheck
        '
        Me.txtCheck.Enabled = False
        Me.txtCheck.Location = New System.Drawing.Point(112, 104)
        Me.txtCheck.Name = "txtCheck"
        Me.txtCheck.Size = New System.Drawing.Size(72, 20)
        Me.txtCheck.TabIndex = 8
        Me.txtCheck.Text = ""
        '
        'frmPrintChecks
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(296, 165)
        Me.Controls.Add(Me.txtCheck)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.numChecks)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdPost)
        Me.Controls.Add(Me.cmdPrint)
        Me.Name = "frmPrintChecks"
        Me.Text = "PRINT CHECKS"
        CType(Me.numChecks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
