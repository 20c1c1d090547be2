<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmPrintreport
#Region "Windows Form Designer generated code "
    'Form overrides dispose to clean up the component list.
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

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPrintreport))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.ToolTip1.Active = True
        Me.optDetailed = New System.Windows.Forms.RadioButton
        Me.optSummary = New System.Windows.Forms.RadioButton
        Me.cmdCLose = New System.Windows.Forms.Button
        Me.cmdPreview = New System.Windows.Forms.Button
        Me.lblScanID = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Text = "Print Report"
        Me.ClientSize = New System.Drawing.Size(318, 151)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("frmPrintreport.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.BackgroundImage = CType(resources.GetObject("frmPrintreport.BackgroundImage"), System.Drawing.Image)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.ControlBox = True
        Me.Enabled = True
        Me.KeyPreview = False
        Me.MinimizeBox = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = True
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "frmPrintreport"
        Me.optDetailed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optDetailed.Text = "Detailed Report"
        Me.optDetailed.Size = New System.Drawing.Size(16, 15)
        Me.optDetailed.Location = New System.Drawing.Point(7, 37)
        Me.optDetailed.TabIndex = 3
        Me.optDetailed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDetailed.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optDetailed.BackColor = System.Drawing.SystemColors.Control
        Me.optDetailed.CausesValidation = True
        Me.optDetailed.Enabled = True
        Me.optDetailed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDetailed.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDetailed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDetailed.Appearance = System.Windows.Forms.Appearance.Normal
        Me.optDetailed.TabStop = True
        Me.optDetailed.Checked = False
        Me.optDetailed.Visible = True
        Me.optDetailed.Name = "optDetailed"
        Me.optSummary.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optSummary.Text = "Summary Report"
        Me.optSummary.Size = New System.Drawing.Size(16, 15)
        Me.optSummary.Location = New System.Drawing.Point(166, 38)
        Me.optSummary.TabIndex = 2
        Me.optSummary.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSummary.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optSummary.BackColor = System.Drawing.SystemColors.Control
        Me.optSummary.CausesValidation = True
        Me.optSummary.Enabled = True
        Me.optSummary.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSummary.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSummary.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSummary.Appearance = System.Windows.Forms.Appearance.Normal
        Me.optSummary.TabStop = True
        Me.optSummary.Checked = False
        Me.optSummary.Visible = True
        Me.optSummary.Name = "optSummary"
        Me.cmdCLose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdCLose.Text = "&Exit"
        Me.cmdCLose.Size = New System.Drawing.Size(101, 33)
        Me.cmdCLose.Location = New System.Drawing.Point(213, 100)
        Me.cmdCLose.TabIndex = 1
        Me.cmdCLose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCLose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCLose.CausesValidation = True
        Me.cmdCLose.Enabled = True
        Me.cmdCLose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCLose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCLose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCLose.TabStop = True
        Me.cmdCLose.Name = "cmdCLose"
        Me.cmdPreview.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdPreview.Text = "&Print / Show Report"
        Me.cmdPreview.Size = New System.Drawing.Size(120, 32)
        Me.cmdPreview.Location = New System.Drawing.Point(9, 102)
        Me.cmdPreview.TabIndex = 0
        Me.cmdPreview.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPreview.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPreview.CausesValidation = True
        Me.cmdPreview.Enabled = True
        Me.cmdPreview.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPreview.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPreview.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPreview.TabStop = True
        Me.cmdPreview.Name = "cmdPreview"
        Me.lblScanID.Text = "Detailed  Report"
        Me.lblScanID.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScanID.ForeColor = System.Drawing.Color.White
        Me.lblScanID.Size = New System.Drawing.Size(108, 20)
        Me.lblScanID.Location = New System.Drawing.Point(27, 36)
        Me.lblScanID.TabIndex = 5
        Me.lblScanID.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblScanID.BackColor = System.Drawing.Color.Transparent
        Me.lblScanID.Enabled = True
        Me.lblScanID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblScanID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblScanID.UseMnemonic = True
        Me.lblScanID.Visible = True
        Me.lblScanID.AutoSize = False
        Me.lblScanID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblScanID.Name = "lblScanID"
        Me.Label1.Text = "Summary  Report"
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Size = New System.Drawing.Size(128, 20)
        Me.Label1.Location = New System.Drawing.Point(183, 36)
        Me.Label1.TabIndex = 4
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Enabled = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.UseMnemonic = True
        Me.Label1.Visible = True
        Me.Label1.AutoSize = False
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label1.Name = "Label1"
        Me.Controls.Add(optDetailed)
        Me.Controls.Add(optSummary)
        Me.Controls.Add(cmdCLose)
        Me.Controls.Add(cmdPreview)
        Me.Controls.Add(lblScanID)
        Me.Controls.Add(Label1)
    End Sub
    Public WithEvents optDetailed As System.Windows.Forms.RadioButton
    Public WithEvents optSummary As System.Windows.Forms.RadioButton
    Public WithEvents cmdCLose As System.Windows.Forms.Button
    Public WithEvents cmdPreview As System.Windows.Forms.Button
    Public WithEvents lblScanID As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public ToolTip1 As System.Windows.Forms.ToolTip
#End Region 
End Class
