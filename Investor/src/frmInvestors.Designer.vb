Partial Public Class frmInvestors
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lstInvestors As System.Windows.Forms.ListBox
    Friend WithEvents cmdEXIT As System.Windows.Forms.Button
    Friend WithEvents cmdDELETE As System.Windows.Forms.Button
    Friend WithEvents cmdADD As System.Windows.Forms.Button
    Friend WithEvents cmdEDIT As System.Windows.Forms.Button
    Friend WithEvents MenuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDelete As System.Windows.Forms.MenuItem
    Friend WithEvents MenuAdd As System.Windows.Forms.MenuItem
    Friend WithEvents cmdTransfer As System.Windows.Forms.Button
    Friend WithEvents MenuTransfer As System.Windows.Forms.MenuItem
    Friend WithEvents ciMenu As System.Windows.Forms.ContextMenu
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lstInvestors = New System.Windows.Forms.ListBox
        Me.ciMenu = New System.Windows.Forms.ContextMenu
        Me.MenuEdit = New System.Windows.Forms.MenuItem
        Me.MenuAdd = New System.Windows.Forms.MenuItem
        Me.MenuDelete = New System.Windows.Forms.MenuItem
        Me.MenuTransfer = New System.Windows.Forms.MenuItem
        Me.cmdEXIT = New System.Windows.Forms.Button
        Me.cmdDELETE = New System.Windows.Forms.Button
        Me.cmdADD = New System.Windows.Forms.Button
        Me.cmdEDIT = New System.Windows.Forms.Button
        Me.cmdTransfer = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lstInvestors
        '
        Me.lstInvestors.BackColor = System.Drawing.SystemColors.Info
        Me.lstInvestors.ContextMenu = Me.ciMenu
        Me.lstInvestors.Location = New System.Drawing.Point(0, 0)
        Me.lstInvestors.Name = "lstInvestors"
        Me.lstInvestors.Size = New System.Drawing.Size(512, 199)
        Me.lstInvestors.TabIndex = 0
        '
        'ciMenu
        '
        Me.ciMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuEdit, Me.MenuAdd, Me.MenuDelete, Me.MenuTransfer})
        '
        'MenuEdit
        '
        Me.MenuEdit.Index = 0
        Me.MenuEdit.Text = "EDIT"
        '
        'MenuAdd
        '
        Me.MenuAdd.Index = 1
        Me.MenuAdd.Text = "ADD"
        '
        'MenuDelete
        '
        Me.MenuDelete.Index = 2
        Me.MenuDelete.Text = "DELETE"
        '
        'MenuTransfer
        '
        Me.MenuTransfer.Index = 3
        Me.MenuTransfer.Text = "TRANSFER INTEREST"
        '
        'cmdEXIT
        '
        Me.cmdEXIT.Location = New System.Drawing.Point(328, 208)
        Me.cmdEXIT.Name = "cmdEXIT"
        Me.cmdEXIT.TabIndex = 8
        Me.cmdEXIT.Text = "EXIT"
        '
        'cmdDELETE
        '
        Me.cmdDELETE.Location = New System.Drawing.Point(168, 208)
        Me.cmdDELETE.Name = "cmdDELETE"
        Me.cmdDELETE.TabIndex = 7
        Me.cmdDELETE.Text = "DELETE"
        '
        'cmdADD
        '
        Me.cmdADD.Location = New System.Drawing.Point(88, 208)
        Me.cmdADD.Name = "cmdADD"
        Me.cmdADD.TabIndex = 6
        Me.cmdADD.Text = "ADD"
        '
        'cmdEDIT
        '
        Me.cmdEDIT.Location = New System.Drawing.Point(8, 208)
        Me.cmdEDIT.Name = "cmdEDIT"
        Me.cmdEDIT.TabIndex = 5
        Me.cmdEDIT.Text = "EDIT"
        '
        'cmdTransfer
        '
        Me.cmdTransfer.Location = New System.Drawing.Point(248, 208)
        Me.cmdTransfer.Name = "cmdTransfer"
        Me.cmdTransfer.TabIndex = 9
        Me.cmdTransfer.Text = "TRANSFER"
        '
        'frmInvestors
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(520, 237)
        Me.Controls.Add(Me.cmdTransfer)
        Me.Controls.Add(Me.cmdEXIT)
        Me.Controls.Add(Me.cmdDELETE)
        Me.Controls.Add(Me.cmdADD)
        Me.Controls.Add(Me.cmdEDIT)
        Me.Controls.Add(Me.lstInvestors)
        Me.Name = "frmInvestors"
        Me.ResumeLayout(False)

    End Sub

End Class
