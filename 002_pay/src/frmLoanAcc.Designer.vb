Option Strict Off
Option Explicit On
Partial Class frmLoanAcc
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try 
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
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
	Public WithEvents cmdBackToMain As System.Windows.Forms.Button
	Public WithEvents txtCurrentBalance As System.Windows.Forms.TextBox
	Public WithEvents txtEmpNo As System.Windows.Forms.TextBox
	Public WithEvents txtLastName As System.Windows.Forms.TextBox
	Public WithEvents txtFirstName As System.Windows.Forms.TextBox
	Public WithEvents grdLoanTrans As AxMSFlexGridLib.AxMSFlexGrid
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoanAcc))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdBackToMain = New System.Windows.Forms.Button()
		Me.txtCurrentBalance = New System.Windows.Forms.TextBox()
		Me.txtEmpNo = New System.Windows.Forms.TextBox()
		Me.txtLastName = New System.Windows.Forms.TextBox()
		Me.txtFirstName = New System.Windows.Forms.TextBox()
		Me.grdLoanTrans = New AxMSFlexGridLib.AxMSFlexGrid()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		CType(Me.grdLoanTrans, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.cmdBackToMain.BackColor = System.Drawing.Color.White
		Me.cmdBackToMain.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdBackToMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdBackToMain.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdBackToMain.Location = New System.Drawing.Point(395, 362)
		Me.cmdBackToMain.Name = "cmdBackToMain"
		Me.cmdBackToMain.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdBackToMain.Size = New System.Drawing.Size(117, 41)
		Me.cmdBackToMain.TabIndex = 9
		Me.cmdBackToMain.Text = "&Exit"
		Me.cmdBackToMain.UseVisualStyleBackColor = False
		Me.txtCurrentBalance.AcceptsReturn = True
		Me.txtCurrentBalance.BackColor = System.Drawing.SystemColors.ScrollBar
		Me.txtCurrentBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtCurrentBalance.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCurrentBalance.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCurrentBalance.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCurrentBalance.Location = New System.Drawing.Point(323, 49)
		Me.txtCurrentBalance.MaxLength = 0
		Me.txtCurrentBalance.Name = "txtCurrentBalance"
		Me.txtCurrentBalance.ReadOnly = True
		Me.txtCurrentBalance.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCurrentBalance.Size = New System.Drawing.Size(176, 20)
		Me.txtCurrentBalance.TabIndex = 8
		Me.txtEmpNo.AcceptsReturn = True
		Me.txtEmpNo.BackColor = System.Drawing.SystemColors.ScrollBar
		Me.txtEmpNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtEmpNo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEmpNo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEmpNo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEmpNo.Location = New System.Drawing.Point(94, 48)
		Me.txtEmpNo.MaxLength = 0
		Me.txtEmpNo.Name = "txtEmpNo"
		Me.txtEmpNo.ReadOnly = True
		Me.txtEmpNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEmpNo.Size = New System.Drawing.Size(130, 20)
		Me.txtEmpNo.TabIndex = 7
		Me.txtLastName.AcceptsReturn = True
		Me.txtLastName.BackColor = System.Drawing.SystemColors.ScrollBar
		Me.txtLastName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtLastName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLastName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLastName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLastName.Location = New System.Drawing.Point(322, 15)
		Me.txtLastName.MaxLength = 0
		Me.txtLastName.Name = "txtLastName"
		Me.txtLastName.ReadOnly = True
		Me.txtLastName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLastName.Size = New System.Drawing.Size(176, 20)
		Me.txtLastName.TabIndex = 6
		Me.txtFirstName.AcceptsReturn = True
		Me.txtFirstName.BackColor = System.Drawing.SystemColors.ScrollBar
		Me.txtFirstName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtFirstName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFirstName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFirstName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFirstName.Location = New System.Drawing.Point(95, 16)
		Me.txtFirstName.MaxLength = 0
		Me.txtFirstName.Name = "txtFirstName"
		Me.txtFirstName.ReadOnly = True
		Me.txtFirstName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFirstName.Size = New System.Drawing.Size(127, 20)
		Me.txtFirstName.TabIndex = 5
		Me.grdLoanTrans.Location = New System.Drawing.Point(10, 74)
		Me.grdLoanTrans.Name = "grdLoanTrans"
		Me.grdLoanTrans.OcxState = CType(resources.GetObject("grdLoanTrans.OcxState"), System.Windows.Forms.AxHost.State)
		Me.grdLoanTrans.Size = New System.Drawing.Size(501, 285)
		Me.grdLoanTrans.TabIndex = 0
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label4.Location = New System.Drawing.Point(19, 49)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(87, 20)
		Me.Label4.TabIndex = 4
		Me.Label4.Text = "Employee No"
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label3.Location = New System.Drawing.Point(230, 49)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(89, 20)
		Me.Label3.TabIndex = 3
		Me.Label3.Text = "Current Balance"
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label2.Location = New System.Drawing.Point(19, 20)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(60, 20)
		Me.Label2.TabIndex = 2
		Me.Label2.Text = "FirstName"
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label1.Location = New System.Drawing.Point(230, 15)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(70, 20)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "LastName"
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
		Me.ClientSize = New System.Drawing.Size(515, 407)
		Me.Controls.Add(Me.cmdBackToMain)
		Me.Controls.Add(Me.txtCurrentBalance)
		Me.Controls.Add(Me.txtEmpNo)
		Me.Controls.Add(Me.txtLastName)
		Me.Controls.Add(Me.txtFirstName)
		Me.Controls.Add(Me.grdLoanTrans)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmLoanAcc"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Loan Details"
		CType(Me.grdLoanTrans, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
