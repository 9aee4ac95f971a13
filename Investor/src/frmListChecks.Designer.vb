Partial Class frmListChecks
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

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
    Friend WithEvents cmdEdit As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents dtStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents lstChecks As System.Windows.Forms.ListBox
    Friend WithEvents cmdReplace As System.Windows.Forms.Button
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents cmEdit As System.Windows.Forms.MenuItem
    Friend WithEvents cmAdd As System.Windows.Forms.MenuItem
    Friend WithEvents cmReplace As System.Windows.Forms.MenuItem
    Friend WithEvents cmDelete As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lstChecks = New System.Windows.Forms.ListBox
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.cmEdit = New System.Windows.Forms.MenuItem
        Me.cmAdd = New System.Windows.Forms.MenuItem
        Me.cmReplace = New System.Windows.Forms.MenuItem
        Me.cmDelete = New System.Windows.Forms.MenuItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtStart = New System.Windows.Forms.DateTimePicker
        Me.dtEnd = New System.Windows.Forms.DateTimePicker
        Me.cmdEdit = New System.Windows.Forms.Button
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdReplace = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lstChecks
        '
        Me.lstChecks.ContextMenu = Me.ContextMenu1
        Me.lstChecks.Location = New System.Drawing.Point(8, 40)
        Me.lstChecks.Name = "lstChecks"
        Me.lstChecks.Size = New System.Drawing.Size(416, 186)
        Me.lstChecks.TabIndex = 2
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmEdit, Me.cmAdd, Me.cmReplace, Me.cmDelete})
        '
        'cmEdit
        '
        Me.cmEdit.Index = 0
        Me.cmEdit.Text = "EDIT"
        '
        'cmAdd
        '
        Me.cmAdd.Index = 1
        Me.cmAdd.Text = "ADD"
        '
        'cmReplace
        '
        Me.cmReplace.Index = 2
        Me.cmReplace.Text = "REPLACE"
        '
        'cmDelete
        '
        Me.cmDelete.Index = 3
        Me.cmDelete.Text = "DELETE"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Starting Date"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(208, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Ending Date"
        '
        'dtStart
        '
        Me.dtStart.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtStart.Location = New System.Drawing.Point(80, 8)
        Me.dtStart.Name = "dtStart"
        Me.dtStart.Size = New System.Drawing.Size(104, 20)
        Me.dtStart.TabIndex = 0
        Me.dtStart.Value = New Date(2003, 3, 17, 0, 0, 0, 0)
        '
        'dtEnd
        '
        Me.dtEnd.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtEnd.Location = New System.Drawing.Point(280, 8)
        Me.dtEnd.Name = "dtEnd"
        Me.dtEnd.Size = New System.Drawing.Size(104, 20)
        Me.dtEnd.TabIndex = 1
        Me.dtEnd.Value = New Date(2003, 3, 17, 0, 0, 0, 0)
        '
        'cmdEdit
        '
        Me.cmdEdit.Location = New System.Drawing.Point(8, 232)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.TabIndex = 5
        Me.cmdEdit.Text = "EDIT"
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(88, 232)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.TabIndex = 6
        Me.cmdAdd.Text = "ADD"
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(248, 232)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.TabIndex = 8
        Me.cmdDelete.Text = "DELETE"
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(328, 232)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.TabIndex = 9
        Me.cmdExit.Text = "EXIT"
        '
        'cmdReplace
        '
        Me.cmdReplace.Location = New System.Drawing.Point(168, 232)
        Me.cmdReplace.Name = "cmdReplace"
        Me.cmdReplace.TabIndex = 7
        Me.cmdReplace.Text = "REPLACE"
        '
        'frmListChecks
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(440, 273)
        Me.Controls.Add(Me.cmdReplace)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.cmdEdit)
        Me.Controls.Add(Me.dtEnd)
        Me.Controls.Add(Me.dtStart)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstChecks)
        Me.Name = "frmListChecks"
        Me.Text = "Check Maintenance List"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
