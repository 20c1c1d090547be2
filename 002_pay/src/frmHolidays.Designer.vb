<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmHolidays
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents cboRateOfPay As System.Windows.Forms.ComboBox
	Public WithEvents cmdClose1 As System.Windows.Forms.Button
	Public WithEvents cmdUndo As System.Windows.Forms.Button
	Public WithEvents DTPicker1 As AxMSComCtl2.AxDTPicker
	Public WithEvents txtDate As System.Windows.Forms.TextBox
	Public WithEvents txtHolidays As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lbllogout As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHolidays))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cboRateOfPay = New System.Windows.Forms.ComboBox()
        Me.cmdClose1 = New System.Windows.Forms.Button()
        Me.cmdUndo = New System.Windows.Forms.Button()
        Me.DTPicker1 = New AxMSComCtl2.AxDTPicker()
        Me.txtDate = New System.Windows.Forms.TextBox()
        Me.txtHolidays = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbllogout = New System.Windows.Forms.Label()
        CType(Me.DTPicker1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.Color.White
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(288, 119)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(89, 37)
        Me.cmdClose.TabIndex = 11
        Me.cmdClose.Text = "&Exit"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'cboRateOfPay
        '
        Me.cboRateOfPay.BackColor = System.Drawing.SystemColors.Window
        Me.cboRateOfPay.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboRateOfPay.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRateOfPay.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRateOfPay.Items.AddRange(New Object() {"1", "1.5", "2.0"})
        Me.cboRateOfPay.Location = New System.Drawing.Point(190, 563)
        Me.cboRateOfPay.Name = "cboRateOfPay"
        Me.cboRateOfPay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRateOfPay.Size = New System.Drawing.Size(167, 22)
        Me.cboRateOfPay.TabIndex = 9
        '
        'cmdClose1
        '
        Me.cmdClose1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose1.Location = New System.Drawing.Point(116, 567)
        Me.cmdClose1.Name = "cmdClose1"
        Me.cmdClose1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose1.Size = New System.Drawing.Size(92, 38)
        Me.cmdClose1.TabIndex = 8
        Me.cmdClose1.Text = "&Exit"
        Me.cmdClose1.UseVisualStyleBackColor = False
        '
        'cmdUndo
        '
        Me.cmdUndo.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUndo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUndo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUndo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUndo.Location = New System.Drawing.Point(168, 119)
        Me.cmdUndo.Name = "cmdUndo"
        Me.cmdUndo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUndo.Size = New System.Drawing.Size(83, 37)
        Me.cmdUndo.TabIndex = 6
        Me.cmdUndo.Text = "Undo"
        Me.cmdUndo.UseVisualStyleBackColor = False
        '
        'DTPicker1
        '
        Me.DTPicker1.Location = New System.Drawing.Point(357, 85)
        Me.DTPicker1.Name = "DTPicker1"
        Me.DTPicker1.OcxState = CType(resources.GetObject("DTPicker1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.DTPicker1.Size = New System.Drawing.Size(20, 21)
        Me.DTPicker1.TabIndex = 5
        '
        'txtDate
        '
        Me.txtDate.AcceptsReturn = True
        Me.txtDate.BackColor = System.Drawing.SystemColors.Window
        Me.txtDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDate.Location = New System.Drawing.Point(147, 85)
        Me.txtDate.MaxLength = 0
        Me.txtDate.Name = "txtDate"
        Me.txtDate.ReadOnly = True
        Me.txtDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDate.Size = New System.Drawing.Size(215, 20)
        Me.txtDate.TabIndex = 3
        '
        'txtHolidays
        '
        Me.txtHolidays.AcceptsReturn = True
        Me.txtHolidays.BackColor = System.Drawing.SystemColors.Window
        Me.txtHolidays.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHolidays.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHolidays.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHolidays.Location = New System.Drawing.Point(148, 35)
        Me.txtHolidays.MaxLength = 0
        Me.txtHolidays.Multiline = True
        Me.txtHolidays.Name = "txtHolidays"
        Me.txtHolidays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHolidays.Size = New System.Drawing.Size(229, 45)
        Me.txtHolidays.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(79, 566)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(104, 19)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Rate Of Pay"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(67, 87)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(59, 19)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Date"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbllogout
        '
        Me.lbllogout.AutoSize = True
        Me.lbllogout.BackColor = System.Drawing.Color.Transparent
        Me.lbllogout.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbllogout.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllogout.ForeColor = System.Drawing.Color.White
        Me.lbllogout.Location = New System.Drawing.Point(5, 33)
        Me.lbllogout.Name = "lbllogout"
        Me.lbllogout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbllogout.Size = New System.Drawing.Size(137, 16)
        Me.lbllogout.TabIndex = 2
        Me.lbllogout.Text = "Holiday Description:"
        Me.lbllogout.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmHolidays
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(396, 175)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cboRateOfPay)
        Me.Controls.Add(Me.cmdClose1)
        Me.Controls.Add(Me.cmdUndo)
        Me.Controls.Add(Me.DTPicker1)
        Me.Controls.Add(Me.txtDate)
        Me.Controls.Add(Me.txtHolidays)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbllogout)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHolidays"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Holidays "
        CType(Me.DTPicker1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
