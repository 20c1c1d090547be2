<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTaxSettings
#Region "Windows Form Designer generated code "
	<System.diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaxSettings))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.CommonDialog1 = New AxMSComDlg.AxCommonDialog
        Me.cmdImportTaxTable = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.lvwTaxTables = New AxMSComctlLib.AxListView
        Me.cboPayFrequency = New AxMSDataListLib.AxDataCombo
        Me.Label3 = New System.Windows.Forms.Label
        Me.Image1 = New System.Windows.Forms.PictureBox
        CType(Me.CommonDialog1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lvwTaxTables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPayFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CommonDialog1
        '
        Me.CommonDialog1.Enabled = True
        Me.CommonDialog1.Location = New System.Drawing.Point(7, 533)
        Me.CommonDialog1.Name = "CommonDialog1"
        Me.CommonDialog1.OcxState = CType(resources.GetObject("CommonDialog1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.CommonDialog1.Size = New System.Drawing.Size(32, 32)
        Me.CommonDialog1.TabIndex = 0
        '
        'cmdImportTaxTable
        '
        Me.cmdImportTaxTable.BackColor = System.Drawing.SystemColors.Control
        Me.cmdImportTaxTable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdImportTaxTable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImportTaxTable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdImportTaxTable.Location = New System.Drawing.Point(505, 15)
        Me.cmdImportTaxTable.Name = "cmdImportTaxTable"
        Me.cmdImportTaxTable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdImportTaxTable.Size = New System.Drawing.Size(91, 22)
        Me.cmdImportTaxTable.TabIndex = 4
        Me.cmdImportTaxTable.Text = "Import Taxtable"
        Me.cmdImportTaxTable.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(463, 538)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(134, 34)
        Me.cmdExit.TabIndex = 1
        Me.cmdExit.Text = "&Exit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'lvwTaxTables
        '
        Me.lvwTaxTables.Location = New System.Drawing.Point(12, 41)
        Me.lvwTaxTables.Name = "lvwTaxTables"
        Me.lvwTaxTables.OcxState = CType(resources.GetObject("lvwTaxTables.OcxState"), System.Windows.Forms.AxHost.State)
        Me.lvwTaxTables.Size = New System.Drawing.Size(585, 495)
        Me.lvwTaxTables.TabIndex = 0
        '
        'cboPayFrequency
        '
        Me.cboPayFrequency.Location = New System.Drawing.Point(114, 16)
        Me.cboPayFrequency.Name = "cboPayFrequency"
        Me.cboPayFrequency.OcxState = CType(resources.GetObject("cboPayFrequency.OcxState"), System.Windows.Forms.AxHost.State)
        Me.cboPayFrequency.RowSource = Nothing
        Me.cboPayFrequency.Size = New System.Drawing.Size(315, 22)
        Me.cboPayFrequency.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label3.Location = New System.Drawing.Point(14, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Pay Frequency"
        '
        'Image1
        '
        Me.Image1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Location = New System.Drawing.Point(3, 7)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(599, 570)
        Me.Image1.TabIndex = 5
        Me.Image1.TabStop = False
        '
        'frmTaxSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(604, 580)
        Me.ControlBox = False
        Me.Controls.Add(Me.CommonDialog1)
        Me.Controls.Add(Me.cmdImportTaxTable)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.lvwTaxTables)
        Me.Controls.Add(Me.cboPayFrequency)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Image1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "frmTaxSettings"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tax Settings"
        CType(Me.CommonDialog1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lvwTaxTables, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPayFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents CommonDialog1 As AxMSComDlg.AxCommonDialog
	Public WithEvents cmdImportTaxTable As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents lvwTaxTables As AxMSComctlLib.AxListView
    Public WithEvents cboPayFrequency As AxMSDataListLib.AxDataCombo
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
#End Region
End Class
