Option Strict Off
Option Explicit On 

Partial Class frmPartnerships
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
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
    Friend WithEvents cmdEDIT As System.Windows.Forms.Button
    Friend WithEvents cmdADD As System.Windows.Forms.Button
    Friend WithEvents cmdDELETE As System.Windows.Forms.Button
    Friend WithEvents cmdEXIT As System.Windows.Forms.Button
    Friend WithEvents cmdInvestors As System.Windows.Forms.Button
    Friend WithEvents cMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDelete As System.Windows.Forms.MenuItem
    Friend WithEvents MenuAdd As System.Windows.Forms.MenuItem
    Friend WithEvents MenuInvestors As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lstPartnerships = New System.Windows.Forms.ListBox
        Me.cMenu = New System.Windows.Forms.ContextMenu
        Me.MenuEdit = New System.Windows.Forms.MenuItem
        Me.MenuDelete = New System.Windows.Forms.MenuItem
        Me.MenuAdd = New System.Windows.Forms.MenuItem
        Me.MenuInvestors = New System.Windows.Forms.MenuItem
        Me.cmdEDIT = New System.Windows.Forms.Button
        Me.cmdADD = New System.Windows.Forms.Button
        Me.cmdDELETE = New System.Windows.Forms.Button
        Me.cmdEXIT = New System.Windows.Forms.Button
        Me.cmdInvestors = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lstPartnerships
        '
        Me.lstPartnerships.BackColor = System.Drawing.SystemColors.Info
        Me.lstPartnerships.ContextMenu = Me.cMenu
        Me.lstPartnerships.DisplayMember = "Name"
        Me.lstPartnerships.Location = New System.Drawing.Point(0, 0)
        Me.lstPartnerships.Name = "lstPartnerships"
        Me.lstPartnerships.Size = New System.Drawing.Size(512, 134)
        Me.lstPartnerships.TabIndex = 0
        Me.lstPartnerships.ValueMember = "ID"
        '
        'cMenu
        '
        Me.cMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuEdit, Me.MenuDelete, Me.MenuAdd, Me.MenuInvestors})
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
        'MenuInvestors
        '
        Me.MenuInvestors.Index = 3
        Me.MenuInvestors.Text = "INVESTORS"
        '
        'cmdEDIT
        '
        Me.cmdEDIT.Location = New System.Drawing.Point(16, 152)
        Me.cmdEDIT.Name = "cmdEDIT"
        Me.cmdEDIT.Size = New System.Drawing.Size(80, 23)
        Me.cmdEDIT.TabIndex = 1
        Me.cmdEDIT.Text = "EDIT"
        '
        'cmdADD
        '
        Me.cmdADD.Location = New System.Drawing.Point(96, 152)
        Me.cmdADD.Name = "cmdADD"
        Me.cmdADD.Size = New System.Drawing.Size(80, 23)
        Me.cmdADD.TabIndex = 2
        Me.cmdADD.Text = "ADD"
        '
        'cmdDELETE
        '
        Me.cmdDELETE.Location = New System.Drawing.Point(176, 152)
        Me.cmdDELETE.Name = "cmdDELETE"
        Me.cmdDELETE.Size = New System.Drawing.Size(80, 23)
        Me.cmdDELETE.TabIndex = 3
        Me.cmdDELETE.Text = "DELETE"
        '
        'cmdEXIT
        '
        Me.cmdEXIT.Location = New System.Drawing.Point(336, 152)
        Me.cmdEXIT.Name = "cmdEXIT"
        Me.cmdEXIT.Size = New System.Drawing.Size(80, 23)
        Me.cmdEXIT.TabIndex = 4
        Me.cmdEXIT.Text = "EXIT"
        '
        'cmdInvestors
        '
        Me.cmdInvestors.Location = New System.Drawing.Point(256, 152)
        Me.cmdInvestors.Name = "cmdInvestors"
        Me.cmdInvestors.Size = New System.Drawing.Size(80, 23)
        Me.cmdInvestors.TabIndex = 5
        Me.cmdInvestors.Text = "INVESTORS"
        '
        'frmPartnerships
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(520, 181)
        Me.Controls.Add(Me.cmdInvestors)
        Me.Controls.Add(Me.cmdEXIT)
        Me.Controls.Add(Me.cmdDELETE)
        Me.Controls.Add(Me.cmdADD)
        Me.Controls.Add(Me.cmdEDIT)
        Me.Controls.Add(Me.lstPartnerships)
        Me.Name = "frmPartnerships"
        Me.Text = "Partnerships"
        Me.ResumeLayout(False)

    End Sub

End Class
