Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmdetail
	' The report viewer's layout, after 001_4CLOCK's frmdetail.designer.vb, with the e-mail and
	' print buttons and the print dialog that this viewer's code uses.
	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
	Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing AndAlso components IsNot Nothing Then components.Dispose()
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.tmrZoom = New System.Windows.Forms.Timer(Me.components)
		Me.cdbPrinterPrint = New System.Windows.Forms.PrintDialog
		Me.picButtons = New System.Windows.Forms.Panel
		Me.cmdPrint = New System.Windows.Forms.Button
		Me.btnPrint = New System.Windows.Forms.Button
		Me.btnEmail = New System.Windows.Forms.Button
		Me.cmdClose = New System.Windows.Forms.Button
		Me.CRViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer
		Me.picButtons.SuspendLayout()
		Me.SuspendLayout()
		Me.tmrZoom.Enabled = True
		Me.cdbPrinterPrint.AllowSomePages = True
		Me.picButtons.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.picButtons.Dock = System.Windows.Forms.DockStyle.Top
		Me.picButtons.Size = New System.Drawing.Size(1016, 36)
		Place(Me.picButtons, Me.cmdPrint, 298, 2, 85, 31, "&Print")
		Place(Me.picButtons, Me.btnPrint, 388, 2, 85, 31, "&Print")
		Me.btnPrint.Visible = False
		Place(Me.picButtons, Me.btnEmail, 388, 2, 85, 31, "&E-mail")
		Me.btnEmail.Visible = False
		Place(Me.picButtons, Me.cmdClose, 564, 0, 83, 31, "&Close")
		Me.CRViewer1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.CRViewer1.Location = New System.Drawing.Point(0, 36)
		Me.CRViewer1.Size = New System.Drawing.Size(1016, 609)
		Me.ClientSize = New System.Drawing.Size(1016, 645)
		Me.ControlBox = False
		Me.Controls.Add(Me.CRViewer1)
		Me.Controls.Add(Me.picButtons)
		Me.Font = New System.Drawing.Font("Arial", 8!)
		Me.KeyPreview = True
		Me.ShowInTaskbar = False
		Me.Text = "Report"
		Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
		Me.picButtons.ResumeLayout(False)
		Me.ResumeLayout(False)
	End Sub
End Class
