Partial Public Class frmNavigate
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
    Friend WithEvents lstPartnerships As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstInvestors As System.Windows.Forms.ListBox

    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cMenu As System.Windows.Forms.ContextMenu

    Friend WithEvents MenuEdit As System.Windows.Forms.MenuItem

    Friend WithEvents MenuDelete As System.Windows.Forms.MenuItem

    Friend WithEvents MenuAdd As System.Windows.Forms.MenuItem

    Friend WithEvents MenuTransfer As System.Windows.Forms.MenuItem

    Friend WithEvents ciMenu As System.Windows.Forms.ContextMenu

    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem

    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem

    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem

    Friend WithEvents pnlInvestors As System.Windows.Forms.Panel

    Friend WithEvents pnlPartnerships As System.Windows.Forms.Panel

    Friend WithEvents cmdTransferi As System.Windows.Forms.Button

    Friend WithEvents cmdDELETEi As System.Windows.Forms.Button

    Friend WithEvents cmdADDi As System.Windows.Forms.Button

    Friend WithEvents cmdEditi As System.Windows.Forms.Button

    Friend WithEvents cmdDELETEp As System.Windows.Forms.Button

    Friend WithEvents cmdADDp As System.Windows.Forms.Button

    Friend WithEvents cmdEDITp As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.pnlInvestors = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmdTransferi = New System.Windows.Forms.Button()
        Me.cmdDELETEi = New System.Windows.Forms.Button()
        Me.cmdADDi = New System.Windows.Forms.Button()
        Me.cmdEditi = New System.Windows.Forms.Button()
        Me.lstInvestors = New System.Windows.Forms.ListBox()
        Me.ciMenu = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuTransfer = New System.Windows.Forms.MenuItem()
        Me.pnlPartnerships = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdDELETEp = New System.Windows.Forms.Button()
        Me.cmdADDp = New System.Windows.Forms.Button()
        Me.cmdEDITp = New System.Windows.Forms.Button()
        Me.lstPartnerships = New System.Windows.Forms.ListBox()
        Me.cMenu = New System.Windows.Forms.ContextMenu()
        Me.MenuEdit = New System.Windows.Forms.MenuItem()
        Me.MenuDelete = New System.Windows.Forms.MenuItem()
        Me.MenuAdd = New System.Windows.Forms.MenuItem()
        Me.pnlInvestors.SuspendLayout()
        Me.pnlPartnerships.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlInvestors
        '
        Me.pnlInvestors.AutoScroll = True
        Me.pnlInvestors.BackColor = System.Drawing.Color.LightSkyBlue
        Me.pnlInvestors.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlInvestors.Controls.Add(Me.Label9)
        Me.pnlInvestors.Controls.Add(Me.cmdTransferi)
        Me.pnlInvestors.Controls.Add(Me.cmdDELETEi)
        Me.pnlInvestors.Controls.Add(Me.cmdADDi)
        Me.pnlInvestors.Controls.Add(Me.cmdEditi)
        Me.pnlInvestors.Controls.Add(Me.lstInvestors)
        Me.pnlInvestors.Location = New System.Drawing.Point(324, 0)
        Me.pnlInvestors.Name = "pnlInvestors"
        Me.pnlInvestors.Size = New System.Drawing.Size(432, 344)
        Me.pnlInvestors.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(176, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 16)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "INVESTORS"
        '
        'cmdTransferi
        '
        Me.cmdTransferi.Location = New System.Drawing.Point(248, 312)
        Me.cmdTransferi.Name = "cmdTransferi"
        Me.cmdTransferi.TabIndex = 15
        Me.cmdTransferi.Text = "TRANSFER"
        '
        'cmdDELETEi
        '
        Me.cmdDELETEi.Location = New System.Drawing.Point(168, 312)
        Me.cmdDELETEi.Name = "cmdDELETEi"
        Me.cmdDELETEi.TabIndex = 13
        Me.cmdDELETEi.Text = "DELETE"
        '
        'cmdADDi
        '
        Me.cmdADDi.Location = New System.Drawing.Point(88, 312)
        Me.cmdADDi.Name = "cmdADDi"
        Me.cmdADDi.TabIndex = 12
        Me.cmdADDi.Text = "ADD"
        '
        'cmdEditi
        '
        Me.cmdEditi.Location = New System.Drawing.Point(8, 312)
        Me.cmdEditi.Name = "cmdEditi"
        Me.cmdEditi.TabIndex = 11
        Me.cmdEditi.Text = "EDIT"
        '
        'lstInvestors
        '
        Me.lstInvestors.BackColor = System.Drawing.SystemColors.Window
        Me.lstInvestors.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstInvestors.ContextMenu = Me.ciMenu
        Me.lstInvestors.Location = New System.Drawing.Point(2, 20)
        Me.lstInvestors.Name = "lstInvestors"
        Me.lstInvestors.Size = New System.Drawing.Size(421, 286)
        Me.lstInvestors.TabIndex = 10
        '
        'ciMenu
        '
        Me.ciMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3, Me.MenuTransfer})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "EDIT"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "ADD"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "DELETE"
        '
        'MenuTransfer
        '
        Me.MenuTransfer.Index = 3
        Me.MenuTransfer.Text = "TRANSFER INTEREST"
        '
        'pnlPartnerships
        '
        Me.pnlPartnerships.AutoScroll = True
        Me.pnlPartnerships.BackColor = System.Drawing.Color.MediumTurquoise
        Me.pnlPartnerships.Controls.Add(Me.Label2)
        Me.pnlPartnerships.Controls.Add(Me.Label1)
        Me.pnlPartnerships.Controls.Add(Me.cmdDELETEp)
        Me.pnlPartnerships.Controls.Add(Me.cmdADDp)
        Me.pnlPartnerships.Controls.Add(Me.cmdEDITp)
        Me.pnlPartnerships.Controls.Add(Me.lstPartnerships)
        Me.pnlPartnerships.Location = New System.Drawing.Point(0, 0)
        Me.pnlPartnerships.Name = "pnlPartnerships"
        Me.pnlPartnerships.Size = New System.Drawing.Size(324, 344)
        Me.pnlPartnerships.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(-64, 208)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "ID"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(112, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "PARNERSHIPS"
        '
        'cmdDELETEp
        '
        Me.cmdDELETEp.Location = New System.Drawing.Point(136, 312)
        Me.cmdDELETEp.Name = "cmdDELETEp"
        Me.cmdDELETEp.Size = New System.Drawing.Size(60, 23)
        Me.cmdDELETEp.TabIndex = 14
        Me.cmdDELETEp.Text = "DELETE"
        '
        'cmdADDp
        '
        Me.cmdADDp.Location = New System.Drawing.Point(72, 312)
        Me.cmdADDp.Name = "cmdADDp"
        Me.cmdADDp.Size = New System.Drawing.Size(60, 23)
        Me.cmdADDp.TabIndex = 13
        Me.cmdADDp.Text = "ADD"
        '
        'cmdEDITp
        '
        Me.cmdEDITp.Location = New System.Drawing.Point(8, 312)
        Me.cmdEDITp.Name = "cmdEDITp"
        Me.cmdEDITp.Size = New System.Drawing.Size(60, 23)
        Me.cmdEDITp.TabIndex = 12
        Me.cmdEDITp.Text = "EDIT"
        '
        'lstPartnerships
        '
        Me.lstPartnerships.BackColor = System.Drawing.SystemColors.Window
        Me.lstPartnerships.ContextMenu = Me.cMenu
        Me.lstPartnerships.DisplayMember = "Name"
        Me.lstPartnerships.Location = New System.Drawing.Point(4, 20)
        Me.lstPartnerships.Name = "lstPartnerships"
        Me.lstPartnerships.Size = New System.Drawing.Size(312, 290)
        Me.lstPartnerships.TabIndex = 11
        Me.lstPartnerships.ValueMember = "ID"
        '
        'cMenu
        '
        Me.cMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuEdit, Me.MenuDelete, Me.MenuAdd})
        '
        'MenuEdit
        '
        Me.MenuEdit.Index = 0
        Me.MenuEdit.Text = "EDIT"
        '
        'MenuDelete
        '
        Me.MenuDelete.Index = 1
        Me.MenuDelete.Text = "DELETE"
        '
        'MenuAdd
        '
        Me.MenuAdd.Index = 2
        Me.MenuAdd.Text = "ADD"
        '
        'frmNavigate
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(752, 344)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlPartnerships)
        Me.Controls.Add(Me.pnlInvestors)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNavigate"
        Me.Text = "frmNavigate"
        Me.pnlInvestors.ResumeLayout(False)
        Me.pnlPartnerships.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
