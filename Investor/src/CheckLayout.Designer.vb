Partial Class CheckLayout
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
	Friend WithEvents lblAddress As System.Windows.Forms.Label
	Friend WithEvents lblAlpha As System.Windows.Forms.Label
	Friend WithEvents lblAmount As System.Windows.Forms.Label
	Friend WithEvents lblPayee As System.Windows.Forms.Label
	Friend WithEvents lblDate As System.Windows.Forms.Label
	Friend WithEvents lblFor As System.Windows.Forms.Label
	Friend WithEvents cmdSave As System.Windows.Forms.Button
	Friend WithEvents cmdDefault As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents pnlCheckLayout As System.Windows.Forms.Panel
    Friend WithEvents lblMemo As System.Windows.Forms.Label
	Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuDefault As System.Windows.Forms.MenuItem
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CheckLayout))
        Me.pnlCheckLayout = New System.Windows.Forms.Panel
        Me.lblMemo = New System.Windows.Forms.Label
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.mnuDefault = New System.Windows.Forms.MenuItem
        Me.lblAddress = New System.Windows.Forms.Label
        Me.lblAlpha = New System.Windows.Forms.Label
        Me.lblAmount = New System.Windows.Forms.Label
        Me.lblPayee = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.lblFor = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdDefault = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.lblLocation = New System.Windows.Forms.Label
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.pnlCheckLayout.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlCheckLayout
        '
        Me.pnlCheckLayout.AllowDrop = True
        Me.pnlCheckLayout.BackColor = System.Drawing.SystemColors.Window
        Me.pnlCheckLayout.BackgroundImage = CType(resources.GetObject("pnlCheckLayout.BackgroundImage"), System.Drawing.Image)
        Me.pnlCheckLayout.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCheckLayout.Controls.Add(Me.lblMemo)
        Me.pnlCheckLayout.Controls.Add(Me.lblAddress)
        Me.pnlCheckLayout.Controls.Add(Me.lblAlpha)
        Me.pnlCheckLayout.Controls.Add(Me.lblAmount)
        Me.pnlCheckLayout.Controls.Add(Me.lblPayee)
        Me.pnlCheckLayout.Controls.Add(Me.lblDate)
        Me.pnlCheckLayout.Controls.Add(Me.lblFor)
        Me.pnlCheckLayout.Location = New System.Drawing.Point(0, 0)
        Me.pnlCheckLayout.Name = "pnlCheckLayout"
        Me.pnlCheckLayout.Size = New System.Drawing.Size(784, 328)
        Me.pnlCheckLayout.TabIndex = 7
        '
        'lblMemo
        '
        Me.lblMemo.BackColor = System.Drawing.Color.Salmon
        Me.lblMemo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMemo.ContextMenu = Me.ContextMenu1
        Me.lblMemo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMemo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMemo.Location = New System.Drawing.Point(40, 264)
        Me.lblMemo.Name = "lblMemo"
        Me.lblMemo.Size = New System.Drawing.Size(472, 18)
        Me.lblMemo.TabIndex = 6
        Me.lblMemo.Text = "MEMO"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuDefault})
        '
        'mnuDefault
        '
        Me.mnuDefault.Index = 0
        Me.mnuDefault.Text = "Default"
        '
        'lblAddress
        '
        Me.lblAddress.BackColor = System.Drawing.Color.Salmon
        Me.lblAddress.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAddress.ContextMenu = Me.ContextMenu1
        Me.lblAddress.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.Location = New System.Drawing.Point(40, 179)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(280, 72)
        Me.lblAddress.TabIndex = 5
        Me.lblAddress.Text = "NAME && ADDRESS"
        '
        'lblAlpha
        '
        Me.lblAlpha.BackColor = System.Drawing.Color.Salmon
        Me.lblAlpha.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAlpha.ContextMenu = Me.ContextMenu1
        Me.lblAlpha.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAlpha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlpha.Location = New System.Drawing.Point(40, 147)
        Me.lblAlpha.Name = "lblAlpha"
        Me.lblAlpha.Size = New System.Drawing.Size(568, 18)
        Me.lblAlpha.TabIndex = 4
        Me.lblAlpha.Text = "ALPHA AMOUNT"
        '
        'lblAmount
        '
        Me.lblAmount.BackColor = System.Drawing.Color.Salmon
        Me.lblAmount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAmount.ContextMenu = Me.ContextMenu1
        Me.lblAmount.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmount.Location = New System.Drawing.Point(624, 107)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(136, 18)
        Me.lblAmount.TabIndex = 3
        Me.lblAmount.Text = "AMOUNT"
        '
        'lblPayee
        '
        Me.lblPayee.BackColor = System.Drawing.Color.Salmon
        Me.lblPayee.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPayee.ContextMenu = Me.ContextMenu1
        Me.lblPayee.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPayee.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayee.Location = New System.Drawing.Point(40, 107)
        Me.lblPayee.Name = "lblPayee"
        Me.lblPayee.Size = New System.Drawing.Size(472, 18)
        Me.lblPayee.TabIndex = 2
        Me.lblPayee.Text = "PAYEE"
        '
        'lblDate
        '
        Me.lblDate.BackColor = System.Drawing.Color.Salmon
        Me.lblDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDate.ContextMenu = Me.ContextMenu1
        Me.lblDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.Location = New System.Drawing.Point(656, 51)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(72, 16)
        Me.lblDate.TabIndex = 1
        Me.lblDate.Text = "DATE"
        '
        'lblFor
        '
        Me.lblFor.BackColor = System.Drawing.Color.Salmon
        Me.lblFor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFor.ContextMenu = Me.ContextMenu1
        Me.lblFor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFor.Location = New System.Drawing.Point(24, 11)
        Me.lblFor.Name = "lblFor"
        Me.lblFor.Size = New System.Drawing.Size(192, 32)
        Me.lblFor.TabIndex = 0
        Me.lblFor.Text = "FOR-"
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Location = New System.Drawing.Point(16, 336)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.TabIndex = 7
        Me.cmdSave.Text = "SAVE"
        '
        'cmdDefault
        '
        Me.cmdDefault.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDefault.Location = New System.Drawing.Point(116, 336)
        Me.cmdDefault.Name = "cmdDefault"
        Me.cmdDefault.TabIndex = 8
        Me.cmdDefault.Text = "DEFAULT"
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Location = New System.Drawing.Point(216, 336)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.TabIndex = 9
        Me.cmdExit.Text = "EXIT"
        '
        'lblLocation
        '
        Me.lblLocation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocation.Location = New System.Drawing.Point(320, 336)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(264, 23)
        Me.lblLocation.TabIndex = 7
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrint.Location = New System.Drawing.Point(608, 336)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(152, 23)
        Me.cmdPrint.TabIndex = 10
        Me.cmdPrint.Text = "PRINT SAMPLE CHECK"
        '
        'CheckLayout
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 13)
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(782, 371)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdDefault)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.pnlCheckLayout)
        Me.Controls.Add(Me.lblLocation)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(792, 400)
        Me.MinimumSize = New System.Drawing.Size(792, 400)
        Me.Name = "CheckLayout"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Check Layout Editor"
        Me.pnlCheckLayout.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
