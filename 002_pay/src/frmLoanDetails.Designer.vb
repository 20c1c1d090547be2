Partial Class frmLoanDetails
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
    Public WithEvents dtDateTaken As AxMSComCtl2.AxDTPicker
    Public WithEvents cmdHistory As System.Windows.Forms.Button
    Public WithEvents cmdNew As System.Windows.Forms.Button
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents cboInterval As AxMSDataListLib.AxDataCombo
    Public WithEvents txtRepayment As System.Windows.Forms.TextBox
    Public WithEvents txtDuration As System.Windows.Forms.TextBox
    Public WithEvents txtInterest As System.Windows.Forms.TextBox
    Public WithEvents txtNewLoan As System.Windows.Forms.TextBox
    Public WithEvents txtCurrentBalance As System.Windows.Forms.TextBox
    Public WithEvents cboRepaymentInterval As AxMSDataListLib.AxDataCombo
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents lblName As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents _Label6_0 As System.Windows.Forms.Label
    Public WithEvents Label6 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoanDetails))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.dtDateTaken = New AxMSComCtl2.AxDTPicker
        Me.cmdHistory = New System.Windows.Forms.Button
        Me.cmdNew = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cboInterval = New AxMSDataListLib.AxDataCombo
        Me.txtRepayment = New System.Windows.Forms.TextBox
        Me.txtDuration = New System.Windows.Forms.TextBox
        Me.txtInterest = New System.Windows.Forms.TextBox
        Me.txtNewLoan = New System.Windows.Forms.TextBox
        Me.txtCurrentBalance = New System.Windows.Forms.TextBox
        Me.cboRepaymentInterval = New AxMSDataListLib.AxDataCombo
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me._Label6_0 = New System.Windows.Forms.Label
        Me.Label6 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.dtDateTaken, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboRepaymentInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtDateTaken
        '
        Me.dtDateTaken.Location = New System.Drawing.Point(152, 188)
        Me.dtDateTaken.Name = "dtDateTaken"
        Me.dtDateTaken.OcxState = CType(resources.GetObject("dtDateTaken.OcxState"), System.Windows.Forms.AxHost.State)
        Me.dtDateTaken.Size = New System.Drawing.Size(126, 23)
        Me.dtDateTaken.TabIndex = 5
        '
        'cmdHistory
        '
        Me.cmdHistory.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHistory.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHistory.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHistory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHistory.Location = New System.Drawing.Point(125, 218)
        Me.cmdHistory.Name = "cmdHistory"
        Me.cmdHistory.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHistory.Size = New System.Drawing.Size(72, 27)
        Me.cmdHistory.TabIndex = 15
        Me.cmdHistory.Text = "&History"
        Me.cmdHistory.UseVisualStyleBackColor = False
        '
        'cmdNew
        '
        Me.cmdNew.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNew.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNew.Location = New System.Drawing.Point(9, 216)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNew.Size = New System.Drawing.Size(70, 27)
        Me.cmdNew.TabIndex = 14
        Me.cmdNew.Text = "&New"
        Me.cmdNew.UseVisualStyleBackColor = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(343, 217)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(76, 27)
        Me.cmdClose.TabIndex = 13
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(232, 219)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(73, 27)
        Me.cmdSave.TabIndex = 6
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cboInterval
        '
        Me.cboInterval.Location = New System.Drawing.Point(280, 133)
        Me.cboInterval.Name = "cboInterval"
        Me.cboInterval.OcxState = CType(resources.GetObject("cboInterval.OcxState"), System.Windows.Forms.AxHost.State)
        Me.cboInterval.RowSource = Nothing
        Me.cboInterval.Size = New System.Drawing.Size(106, 22)
        Me.cboInterval.TabIndex = 3
        '
        'txtRepayment
        '
        Me.txtRepayment.AcceptsReturn = True
        Me.txtRepayment.BackColor = System.Drawing.SystemColors.Window
        Me.txtRepayment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRepayment.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRepayment.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRepayment.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRepayment.Location = New System.Drawing.Point(152, 160)
        Me.txtRepayment.MaxLength = 0
        Me.txtRepayment.Name = "txtRepayment"
        Me.txtRepayment.ReadOnly = True
        Me.txtRepayment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRepayment.Size = New System.Drawing.Size(125, 22)
        Me.txtRepayment.TabIndex = 4
        '
        'txtDuration
        '
        Me.txtDuration.AcceptsReturn = True
        Me.txtDuration.BackColor = System.Drawing.SystemColors.Window
        Me.txtDuration.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDuration.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDuration.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDuration.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDuration.Location = New System.Drawing.Point(151, 132)
        Me.txtDuration.MaxLength = 0
        Me.txtDuration.Name = "txtDuration"
        Me.txtDuration.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDuration.Size = New System.Drawing.Size(125, 22)
        Me.txtDuration.TabIndex = 2
        '
        'txtInterest
        '
        Me.txtInterest.AcceptsReturn = True
        Me.txtInterest.BackColor = System.Drawing.SystemColors.Window
        Me.txtInterest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInterest.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInterest.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterest.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInterest.Location = New System.Drawing.Point(152, 104)
        Me.txtInterest.MaxLength = 0
        Me.txtInterest.Name = "txtInterest"
        Me.txtInterest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInterest.Size = New System.Drawing.Size(234, 22)
        Me.txtInterest.TabIndex = 1
        '
        'txtNewLoan
        '
        Me.txtNewLoan.AcceptsReturn = True
        Me.txtNewLoan.BackColor = System.Drawing.SystemColors.Window
        Me.txtNewLoan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewLoan.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewLoan.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewLoan.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNewLoan.Location = New System.Drawing.Point(152, 74)
        Me.txtNewLoan.MaxLength = 0
        Me.txtNewLoan.Name = "txtNewLoan"
        Me.txtNewLoan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewLoan.Size = New System.Drawing.Size(236, 22)
        Me.txtNewLoan.TabIndex = 0
        '
        'txtCurrentBalance
        '
        Me.txtCurrentBalance.AcceptsReturn = True
        Me.txtCurrentBalance.BackColor = System.Drawing.SystemColors.Window
        Me.txtCurrentBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCurrentBalance.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCurrentBalance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCurrentBalance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCurrentBalance.Location = New System.Drawing.Point(152, 43)
        Me.txtCurrentBalance.MaxLength = 0
        Me.txtCurrentBalance.Name = "txtCurrentBalance"
        Me.txtCurrentBalance.ReadOnly = True
        Me.txtCurrentBalance.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCurrentBalance.Size = New System.Drawing.Size(237, 22)
        Me.txtCurrentBalance.TabIndex = 8
        '
        'cboRepaymentInterval
        '
        Me.cboRepaymentInterval.Location = New System.Drawing.Point(311, 300)
        Me.cboRepaymentInterval.Name = "cboRepaymentInterval"
        Me.cboRepaymentInterval.OcxState = CType(resources.GetObject("cboRepaymentInterval.OcxState"), System.Windows.Forms.AxHost.State)
        Me.cboRepaymentInterval.RowSource = Nothing
        Me.cboRepaymentInterval.Size = New System.Drawing.Size(106, 22)
        Me.cboRepaymentInterval.TabIndex = 17
        Me.cboRepaymentInterval.Visible = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label5.Location = New System.Drawing.Point(70, 187)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(75, 19)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Date Taken"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblName.Location = New System.Drawing.Point(4, 11)
        Me.lblName.Name = "lblName"
        Me.lblName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName.Size = New System.Drawing.Size(436, 20)
        Me.lblName.TabIndex = 16
        Me.lblName.Text = "Current Balance"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label4.Location = New System.Drawing.Point(71, 160)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(76, 19)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Repayment "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label3.Location = New System.Drawing.Point(96, 131)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(54, 20)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Duration"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label2.Location = New System.Drawing.Point(62, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(82, 20)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Interest % p.a"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label1.Location = New System.Drawing.Point(87, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(56, 20)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "New Loan"
        '
        '_Label6_0
        '
        Me._Label6_0.BackColor = System.Drawing.Color.Transparent
        Me._Label6_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_0.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label6_0.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label6.SetIndex(Me._Label6_0, CType(0, Short))
        Me._Label6_0.Location = New System.Drawing.Point(58, 44)
        Me._Label6_0.Name = "_Label6_0"
        Me._Label6_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label6_0.Size = New System.Drawing.Size(94, 20)
        Me._Label6_0.TabIndex = 7
        Me._Label6_0.Text = "Current Balance"
        '
        'frmLoanDetails
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(420, 252)
        Me.Controls.Add(Me.dtDateTaken)
        Me.Controls.Add(Me.cmdHistory)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cboInterval)
        Me.Controls.Add(Me.txtRepayment)
        Me.Controls.Add(Me.txtDuration)
        Me.Controls.Add(Me.txtInterest)
        Me.Controls.Add(Me.txtNewLoan)
        Me.Controls.Add(Me.txtCurrentBalance)
        Me.Controls.Add(Me.cboRepaymentInterval)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me._Label6_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLoanDetails"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Loan Details"
        CType(Me.dtDateTaken, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboRepaymentInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
