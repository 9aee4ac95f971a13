Partial Class frmCombine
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
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstKeep As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lstCombine As System.Windows.Forms.ComboBox
    Friend WithEvents cmdCombine As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstPartnerships = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lstKeep = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lstCombine = New System.Windows.Forms.ComboBox
        Me.cmdCombine = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Partnership"
        '
        'lstPartnerships
        '
        Me.lstPartnerships.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstPartnerships.Location = New System.Drawing.Point(112, 16)
        Me.lstPartnerships.Name = "lstPartnerships"
        Me.lstPartnerships.Size = New System.Drawing.Size(264, 21)
        Me.lstPartnerships.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Keep"
        '
        'lstKeep
        '
        Me.lstKeep.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstKeep.Location = New System.Drawing.Point(112, 48)
        Me.lstKeep.Name = "lstKeep"
        Me.lstKeep.Size = New System.Drawing.Size(264, 21)
        Me.lstKeep.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Combine Into It"
        '
        'lstCombine
        '
        Me.lstCombine.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstCombine.Location = New System.Drawing.Point(112, 80)
        Me.lstCombine.Name = "lstCombine"
        Me.lstCombine.Size = New System.Drawing.Size(264, 21)
        Me.lstCombine.TabIndex = 5
        '
        'cmdCombine
        '
        Me.cmdCombine.Location = New System.Drawing.Point(112, 112)
        Me.cmdCombine.Name = "cmdCombine"
        Me.cmdCombine.Size = New System.Drawing.Size(75, 23)
        Me.cmdCombine.TabIndex = 6
        Me.cmdCombine.Text = "C&ombine"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(200, 112)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "&Cancel"
        '
        'frmCombine
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(392, 144)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdCombine)
        Me.Controls.Add(Me.lstCombine)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lstKeep)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lstPartnerships)
        Me.Controls.Add(Me.Label1)
        Me.CancelButton = Me.cmdCancel
        Me.Name = "frmCombine"
        Me.Text = "Combine Investors"
        Me.ResumeLayout(False)

    End Sub

End Class
