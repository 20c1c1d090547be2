Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmdetail
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmdetail))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.tmrzoom = New System.Windows.Forms.Timer(Me.components)
		Me.picButtons = New System.Windows.Forms.Panel
		Me.cmdprint = New System.Windows.Forms.Button
		Me.cmdclose = New System.Windows.Forms.Button
		Me.CRViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer
		Me.picButtons.SuspendLayout()
		Me.SuspendLayout()
		'
		'tmrzoom
		'
		Me.tmrzoom.Enabled = True
		'
		'picButtons
		'
		Me.picButtons.BackColor = System.Drawing.Color.Blue
		Me.picButtons.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.picButtons.Controls.Add(Me.cmdprint)
		Me.picButtons.Controls.Add(Me.cmdclose)
		Me.picButtons.Cursor = System.Windows.Forms.Cursors.Default
		Me.picButtons.Dock = System.Windows.Forms.DockStyle.Top
		Me.picButtons.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.picButtons.ForeColor = System.Drawing.SystemColors.ControlText
		Me.picButtons.Location = New System.Drawing.Point(0, 0)
		Me.picButtons.Name = "picButtons"
		Me.picButtons.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picButtons.Size = New System.Drawing.Size(1016, 36)
		Me.picButtons.TabIndex = 1
		Me.picButtons.TabStop = True
		'
		'cmdprint
		'
		Me.cmdprint.BackColor = System.Drawing.SystemColors.Control
		Me.cmdprint.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdprint.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdprint.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdprint.Location = New System.Drawing.Point(298, 2)
		Me.cmdprint.Name = "cmdprint"
		Me.cmdprint.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdprint.Size = New System.Drawing.Size(85, 31)
		Me.cmdprint.TabIndex = 3
		Me.cmdprint.Text = "&Print"
		Me.cmdprint.UseVisualStyleBackColor = False
		'
		'cmdclose
		'
		Me.cmdclose.BackColor = System.Drawing.SystemColors.Control
		Me.cmdclose.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdclose.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdclose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdclose.Location = New System.Drawing.Point(564, 0)
		Me.cmdclose.Name = "cmdclose"
		Me.cmdclose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdclose.Size = New System.Drawing.Size(83, 31)
		Me.cmdclose.TabIndex = 2
		Me.cmdclose.Text = "&Close"
		Me.cmdclose.UseVisualStyleBackColor = False
		'
		'CRViewer1
		'
		Me.CRViewer1.ActiveViewIndex = -1
		Me.CRViewer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.CRViewer1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CRViewer1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.CRViewer1.Location = New System.Drawing.Point(0, 36)
		Me.CRViewer1.Name = "CRViewer1"
		Me.CRViewer1.ShowCloseButton = False
		Me.CRViewer1.ShowCopyButton = False
		Me.CRViewer1.ShowExportButton = False
		Me.CRViewer1.ShowGroupTreeButton = False
		Me.CRViewer1.ShowLogo = False
		Me.CRViewer1.ShowParameterPanelButton = False
		Me.CRViewer1.Size = New System.Drawing.Size(1016, 609)
		Me.CRViewer1.TabIndex = 2
		Me.CRViewer1.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
		'
		'frmdetail
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(1016, 645)
		Me.ControlBox = False
		Me.Controls.Add(Me.CRViewer1)
		Me.Controls.Add(Me.picButtons)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(4, 23)
		Me.Name = "frmdetail"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Text = "Clocking Details"
		Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
		Me.picButtons.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents tmrzoom As System.Windows.Forms.Timer
    Public WithEvents cmdprint As System.Windows.Forms.Button
    Public WithEvents cmdclose As System.Windows.Forms.Button
    Public WithEvents picButtons As System.Windows.Forms.Panel
    Friend WithEvents CRViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
#End Region
End Class
