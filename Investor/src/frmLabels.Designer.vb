Partial Class frmLabels
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstInvestors As System.Windows.Forms.CheckedListBox
    Friend WithEvents lstPartnerships As System.Windows.Forms.CheckedListBox
    Friend WithEvents cmdPartSelect As System.Windows.Forms.Button
    Friend WithEvents cmdPartnerClear As System.Windows.Forms.Button
    Friend WithEvents cmdInvestClear As System.Windows.Forms.Button
    Friend WithEvents cmdInvestSelect As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents numTop As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents numCol1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numCol2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numCol3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents numRow As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCol As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lstInvestors = New System.Windows.Forms.CheckedListBox
        Me.lstPartnerships = New System.Windows.Forms.CheckedListBox
        Me.cmdPartSelect = New System.Windows.Forms.Button
        Me.cmdPartnerClear = New System.Windows.Forms.Button
        Me.cmdInvestClear = New System.Windows.Forms.Button
        Me.cmdInvestSelect = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.numCol3 = New System.Windows.Forms.NumericUpDown
        Me.numCol2 = New System.Windows.Forms.NumericUpDown
        Me.numCol1 = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.numTop = New System.Windows.Forms.NumericUpDown
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.numRow = New System.Windows.Forms.NumericUpDown
        Me.NumCol = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        CType(Me.numCol3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCol2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCol1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.numRow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Partnerships"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(264, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Investors"
        '
        'lstInvestors
        '
        Me.lstInvestors.CheckOnClick = True
        Me.lstInvestors.Location = New System.Drawing.Point(264, 32)
        Me.lstInvestors.Name = "lstInvestors"
        Me.lstInvestors.Size = New System.Drawing.Size(240, 184)
        Me.lstInvestors.TabIndex = 4
        '
        'lstPartnerships
        '
        Me.lstPartnerships.CheckOnClick = True
        Me.lstPartnerships.Location = New System.Drawing.Point(8, 32)
        Me.lstPartnerships.Name = "lstPartnerships"
        Me.lstPartnerships.Size = New System.Drawing.Size(240, 184)
        Me.lstPartnerships.TabIndex = 5
        '
        'cmdPartSelect
        '
        Me.cmdPartSelect.Location = New System.Drawing.Point(104, 8)
        Me.cmdPartSelect.Name = "cmdPartSelect"
        Me.cmdPartSelect.Size = New System.Drawing.Size(72, 23)
        Me.cmdPartSelect.TabIndex = 6
        Me.cmdPartSelect.Text = "Select ALL"
        '
        'cmdPartnerClear
        '
        Me.cmdPartnerClear.Location = New System.Drawing.Point(176, 8)
        Me.cmdPartnerClear.Name = "cmdPartnerClear"
        Me.cmdPartnerClear.Size = New System.Drawing.Size(72, 23)
        Me.cmdPartnerClear.TabIndex = 7
        Me.cmdPartnerClear.Text = "Clear ALL"
        '
        'cmdInvestClear
        '
        Me.cmdInvestClear.Location = New System.Drawing.Point(432, 8)
        Me.cmdInvestClear.Name = "cmdInvestClear"
        Me.cmdInvestClear.Size = New System.Drawing.Size(72, 23)
        Me.cmdInvestClear.TabIndex = 9
        Me.cmdInvestClear.Text = "Clear ALL"
        '
        'cmdInvestSelect
        '
        Me.cmdInvestSelect.Location = New System.Drawing.Point(360, 8)
        Me.cmdInvestSelect.Name = "cmdInvestSelect"
        Me.cmdInvestSelect.Size = New System.Drawing.Size(72, 23)
        Me.cmdInvestSelect.TabIndex = 8
        Me.cmdInvestSelect.Text = "Select ALL"
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(8, 224)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.TabIndex = 10
        Me.cmdPrint.Text = "PRINT"
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(8, 256)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.TabIndex = 11
        Me.cmdExit.Text = "EXIT"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.numCol3)
        Me.GroupBox1.Controls.Add(Me.numCol2)
        Me.GroupBox1.Controls.Add(Me.numCol1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.numTop)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(256, 224)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(240, 96)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "PRINTER ADJUSTMENTS"
        '
        'numCol3
        '
        Me.numCol3.Location = New System.Drawing.Point(176, 64)
        Me.numCol3.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numCol3.Minimum = New Decimal(New Integer() {5, 0, 0, -2147483648})
        Me.numCol3.Name = "numCol3"
        Me.numCol3.Size = New System.Drawing.Size(40, 20)
        Me.numCol3.TabIndex = 7
        '
        'numCol2
        '
        Me.numCol2.Location = New System.Drawing.Point(96, 64)
        Me.numCol2.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numCol2.Minimum = New Decimal(New Integer() {5, 0, 0, -2147483648})
        Me.numCol2.Name = "numCol2"
        Me.numCol2.Size = New System.Drawing.Size(40, 20)
        Me.numCol2.TabIndex = 6
        '
        'numCol1
        '
        Me.numCol1.Location = New System.Drawing.Point(16, 64)
        Me.numCol1.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numCol1.Minimum = New Decimal(New Integer() {5, 0, 0, -2147483648})
        Me.numCol1.Name = "numCol1"
        Me.numCol1.Size = New System.Drawing.Size(40, 20)
        Me.numCol1.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(168, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 16)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Column 3"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Column 1"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(88, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Column 2"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(56, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Top Margin"
        '
        'numTop
        '
        Me.numTop.Location = New System.Drawing.Point(136, 24)
        Me.numTop.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numTop.Minimum = New Decimal(New Integer() {5, 0, 0, -2147483648})
        Me.numTop.Name = "numTop"
        Me.numTop.Size = New System.Drawing.Size(40, 20)
        Me.numTop.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.NumCol)
        Me.GroupBox2.Controls.Add(Me.numRow)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(88, 224)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(160, 96)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "1st LABEL POSITION"
        '
        'numRow
        '
        Me.numRow.Location = New System.Drawing.Point(24, 56)
        Me.numRow.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.numRow.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numRow.Name = "numRow"
        Me.numRow.Size = New System.Drawing.Size(40, 20)
        Me.numRow.TabIndex = 0
        Me.numRow.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumCol
        '
        Me.NumCol.Location = New System.Drawing.Point(96, 56)
        Me.NumCol.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumCol.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumCol.Name = "NumCol"
        Me.NumCol.Size = New System.Drawing.Size(40, 20)
        Me.NumCol.TabIndex = 1
        Me.NumCol.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(24, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 16)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "ROW"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(88, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 16)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "COLUMN"
        '
        'frmLabels
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(512, 325)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdInvestClear)
        Me.Controls.Add(Me.cmdInvestSelect)
        Me.Controls.Add(Me.cmdPartnerClear)
        Me.Controls.Add(Me.cmdPartSelect)
        Me.Controls.Add(Me.lstPartnerships)
        Me.Controls.Add(Me.lstInvestors)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Name = "frmLabels"
        Me.Text = "Investor Labels"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.numCol3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCol2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCol1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.numRow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
