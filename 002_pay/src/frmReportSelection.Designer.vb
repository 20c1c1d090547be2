<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportSelection
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Form_Initialize_Renamed()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents dtpDate As AxMSComCtl2.AxDTPicker
	Public WithEvents chkUseDate As System.Windows.Forms.CheckBox
	Public WithEvents cmdShow As System.Windows.Forms.Button
	Public WithEvents grdDetail As AxMSFlexGridLib.AxMSFlexGrid
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportSelection))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.dtpDate = New AxMSComCtl2.AxDTPicker
        Me.chkUseDate = New System.Windows.Forms.CheckBox
        Me.cmdShow = New System.Windows.Forms.Button
        Me.grdDetail = New AxMSFlexGridLib.AxMSFlexGrid
        CType(Me.dtpDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtpDate
        '
        Me.dtpDate.Location = New System.Drawing.Point(101, 23)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.OcxState = CType(resources.GetObject("dtpDate.OcxState"), System.Windows.Forms.AxHost.State)
        Me.dtpDate.Size = New System.Drawing.Size(100, 22)
        Me.dtpDate.TabIndex = 3
        '
        'chkUseDate
        '
        Me.chkUseDate.BackColor = System.Drawing.Color.Transparent
        Me.chkUseDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUseDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseDate.ForeColor = System.Drawing.Color.White
        Me.chkUseDate.Location = New System.Drawing.Point(10, 23)
        Me.chkUseDate.Name = "chkUseDate"
        Me.chkUseDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkUseDate.Size = New System.Drawing.Size(81, 23)
        Me.chkUseDate.TabIndex = 2
        Me.chkUseDate.Text = "Use Date"
        Me.chkUseDate.UseVisualStyleBackColor = False
        '
        'cmdShow
        '
        Me.cmdShow.BackColor = System.Drawing.SystemColors.Control
        Me.cmdShow.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdShow.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdShow.Location = New System.Drawing.Point(169, 509)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdShow.Size = New System.Drawing.Size(89, 33)
        Me.cmdShow.TabIndex = 1
        Me.cmdShow.Text = "Show/Print Report"
        Me.cmdShow.UseVisualStyleBackColor = False
        '
        'grdDetail
        '
        Me.grdDetail.Location = New System.Drawing.Point(8, 61)
        Me.grdDetail.Name = "grdDetail"
        Me.grdDetail.OcxState = CType(resources.GetObject("grdDetail.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdDetail.Size = New System.Drawing.Size(253, 438)
        Me.grdDetail.TabIndex = 0
        '
        'frmReportSelection
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(266, 560)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.chkUseDate)
        Me.Controls.Add(Me.cmdShow)
        Me.Controls.Add(Me.grdDetail)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReportSelection"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.dtpDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
