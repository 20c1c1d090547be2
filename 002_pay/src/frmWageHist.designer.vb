<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWageHist
	Inherits System.Windows.Forms.Form
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
    Public WithEvents txtUIFTAX As System.Windows.Forms.TextBox
    Public WithEvents txtNetPay As System.Windows.Forms.TextBox
    Public WithEvents txtToTSub As System.Windows.Forms.TextBox
    Public WithEvents txtToTAdd As System.Windows.Forms.TextBox
    Public WithEvents txtGPay As System.Windows.Forms.TextBox
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents cmdBM As System.Windows.Forms.Button
    Public WithEvents cmdAdd_Subtraction As System.Windows.Forms.Button
    Public WithEvents cmdAdd_Addition As System.Windows.Forms.Button
    Public WithEvents txtPersonID As System.Windows.Forms.TextBox
    Public WithEvents txtLoan As System.Windows.Forms.TextBox
    Public WithEvents txtLastName As System.Windows.Forms.TextBox
    Public WithEvents txtFirstName As System.Windows.Forms.TextBox
    Public WithEvents txtHrs20 As System.Windows.Forms.TextBox
    Public WithEvents txtHrs15 As System.Windows.Forms.TextBox
    Public WithEvents txtHrs13 As System.Windows.Forms.TextBox
    Public WithEvents txtHrs As System.Windows.Forms.TextBox
    Public WithEvents txtHrsIncome As System.Windows.Forms.TextBox
    Public WithEvents txt13HrsIncpme As System.Windows.Forms.TextBox
    Public WithEvents txt15HrsIncome As System.Windows.Forms.TextBox
    Public WithEvents txt20HrsIncome As System.Windows.Forms.TextBox
    Public WithEvents txtTotGIncome As System.Windows.Forms.TextBox
    Public WithEvents txtHrsNS As System.Windows.Forms.TextBox
    Public WithEvents txtNSHrsIncome As System.Windows.Forms.TextBox
    Public WithEvents txtTotHRPay As System.Windows.Forms.TextBox
    Public WithEvents txtUIF As System.Windows.Forms.TextBox
    Public WithEvents txtTax As System.Windows.Forms.TextBox
    Public WithEvents grdAdd As AxMSFlexGridLib.AxMSFlexGrid
    Public WithEvents grdSub As AxMSFlexGridLib.AxMSFlexGrid
    Public WithEvents grdCurrAdd As AxMSFlexGridLib.AxMSFlexGrid
    Public WithEvents grdCurrSub As AxMSFlexGridLib.AxMSFlexGrid
    Public WithEvents lblDeduction As System.Windows.Forms.Label
    Public WithEvents lblAddition As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Shape15 As System.Windows.Forms.Label
    Public WithEvents Shape14 As System.Windows.Forms.Label
    Public WithEvents Line3 As System.Windows.Forms.Label
    Public WithEvents Shape7 As System.Windows.Forms.Label
    Public WithEvents Shape6 As System.Windows.Forms.Label
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Line2 As System.Windows.Forms.Label
    Public WithEvents lblname As System.Windows.Forms.Label
    Public WithEvents Image3 As System.Windows.Forms.PictureBox
    Public WithEvents Line6 As System.Windows.Forms.Label
    Public WithEvents Line4 As System.Windows.Forms.Label
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents Line5 As System.Windows.Forms.Label
    Public WithEvents Shape1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Shape2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Shape3 As System.Windows.Forms.Label
    Public WithEvents Shape4 As System.Windows.Forms.Label
    Public WithEvents Shape5 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Shape8 As System.Windows.Forms.Label
    Public WithEvents Shape9 As System.Windows.Forms.Label
    Public WithEvents Line7 As System.Windows.Forms.Label
    Public WithEvents Shape10 As System.Windows.Forms.Label
    Public WithEvents Shape11 As System.Windows.Forms.Label
    Public WithEvents lblCurrAdd As System.Windows.Forms.Label
    Public WithEvents lblCurrSub As System.Windows.Forms.Label
    Public WithEvents Shape12 As System.Windows.Forms.Label
    Public WithEvents Shape13 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents Image2 As System.Windows.Forms.PictureBox
    Public WithEvents Image4 As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmWageHist))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ToolTip1.Active = True
		Me.txtUIFTAX = New System.Windows.Forms.TextBox
		Me.txtNetPay = New System.Windows.Forms.TextBox
		Me.txtToTSub = New System.Windows.Forms.TextBox
		Me.txtToTAdd = New System.Windows.Forms.TextBox
		Me.txtGPay = New System.Windows.Forms.TextBox
		Me.Command1 = New System.Windows.Forms.Button
		Me.cmdBM = New System.Windows.Forms.Button
		Me.cmdAdd_Subtraction = New System.Windows.Forms.Button
		Me.cmdAdd_Addition = New System.Windows.Forms.Button
		Me.txtPersonID = New System.Windows.Forms.TextBox
		Me.txtLoan = New System.Windows.Forms.TextBox
		Me.txtLastName = New System.Windows.Forms.TextBox
		Me.txtFirstName = New System.Windows.Forms.TextBox
		Me.txtHrs20 = New System.Windows.Forms.TextBox
		Me.txtHrs15 = New System.Windows.Forms.TextBox
		Me.txtHrs13 = New System.Windows.Forms.TextBox
		Me.txtHrs = New System.Windows.Forms.TextBox
		Me.txtHrsIncome = New System.Windows.Forms.TextBox
		Me.txt13HrsIncpme = New System.Windows.Forms.TextBox
		Me.txt15HrsIncome = New System.Windows.Forms.TextBox
		Me.txt20HrsIncome = New System.Windows.Forms.TextBox
		Me.txtTotGIncome = New System.Windows.Forms.TextBox
		Me.txtHrsNS = New System.Windows.Forms.TextBox
		Me.txtNSHrsIncome = New System.Windows.Forms.TextBox
		Me.txtTotHRPay = New System.Windows.Forms.TextBox
		Me.txtUIF = New System.Windows.Forms.TextBox
		Me.txtTax = New System.Windows.Forms.TextBox
		Me.grdAdd = New AxMSFlexGridLib.AxMSFlexGrid
		Me.grdSub = New AxMSFlexGridLib.AxMSFlexGrid
		Me.grdCurrAdd = New AxMSFlexGridLib.AxMSFlexGrid
		Me.grdCurrSub = New AxMSFlexGridLib.AxMSFlexGrid
		Me.lblDeduction = New System.Windows.Forms.Label
		Me.lblAddition = New System.Windows.Forms.Label
		Me.Label22 = New System.Windows.Forms.Label
		Me.Label21 = New System.Windows.Forms.Label
		Me.Label19 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.Shape15 = New System.Windows.Forms.Label
		Me.Shape14 = New System.Windows.Forms.Label
		Me.Line3 = New System.Windows.Forms.Label
		Me.Shape7 = New System.Windows.Forms.Label
		Me.Shape6 = New System.Windows.Forms.Label
		Me.Label29 = New System.Windows.Forms.Label
		Me.Label18 = New System.Windows.Forms.Label
		Me.Line2 = New System.Windows.Forms.Label
		Me.lblname = New System.Windows.Forms.Label
		Me.Image3 = New System.Windows.Forms.PictureBox
		Me.Line6 = New System.Windows.Forms.Label
		Me.Line4 = New System.Windows.Forms.Label
		Me.Line1 = New System.Windows.Forms.Label
		Me.Line5 = New System.Windows.Forms.Label
		Me.Shape1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Shape2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Shape3 = New System.Windows.Forms.Label
		Me.Shape4 = New System.Windows.Forms.Label
		Me.Shape5 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Shape8 = New System.Windows.Forms.Label
		Me.Shape9 = New System.Windows.Forms.Label
		Me.Line7 = New System.Windows.Forms.Label
		Me.Shape10 = New System.Windows.Forms.Label
		Me.Shape11 = New System.Windows.Forms.Label
		Me.lblCurrAdd = New System.Windows.Forms.Label
		Me.lblCurrSub = New System.Windows.Forms.Label
		Me.Shape12 = New System.Windows.Forms.Label
		Me.Shape13 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.Label15 = New System.Windows.Forms.Label
		Me.Label17 = New System.Windows.Forms.Label
		Me.Label20 = New System.Windows.Forms.Label
		Me.Label23 = New System.Windows.Forms.Label
		Me.Image2 = New System.Windows.Forms.PictureBox
		Me.Image4 = New System.Windows.Forms.PictureBox
		CType(Me.grdAdd, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.grdSub, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.grdCurrAdd, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.grdCurrSub, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Text = "Wage History"
		Me.ClientSize = New System.Drawing.Size(981, 657)
		Me.Location = New System.Drawing.Point(3, 29)
		Me.Icon = CType(resources.GetObject("frmWageHist.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.BackgroundImage = CType(resources.GetObject("frmWageHist.BackgroundImage"), System.Drawing.Image)
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ControlBox = True
		Me.Enabled = True
		Me.KeyPreview = False
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frmWageHist"
		Me.txtUIFTAX.AutoSize = False
		Me.txtUIFTAX.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtUIFTAX.Size = New System.Drawing.Size(14, 19)
		Me.txtUIFTAX.Location = New System.Drawing.Point(844, 456)
		Me.txtUIFTAX.ReadOnly = True
		Me.txtUIFTAX.TabIndex = 30
		Me.txtUIFTAX.TabStop = False
		Me.txtUIFTAX.AcceptsReturn = True
		Me.txtUIFTAX.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtUIFTAX.BackColor = System.Drawing.SystemColors.Window
		Me.txtUIFTAX.CausesValidation = True
		Me.txtUIFTAX.Enabled = True
		Me.txtUIFTAX.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtUIFTAX.HideSelection = True
		Me.txtUIFTAX.MaxLength = 0
		Me.txtUIFTAX.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtUIFTAX.MultiLine = False
		Me.txtUIFTAX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtUIFTAX.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtUIFTAX.Visible = True
		Me.txtUIFTAX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtUIFTAX.Name = "txtUIFTAX"
		Me.txtNetPay.AutoSize = False
		Me.txtNetPay.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNetPay.Size = New System.Drawing.Size(98, 19)
		Me.txtNetPay.Location = New System.Drawing.Point(834, 456)
		Me.txtNetPay.ReadOnly = True
		Me.txtNetPay.TabIndex = 25
		Me.txtNetPay.TabStop = False
		Me.txtNetPay.AcceptsReturn = True
		Me.txtNetPay.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtNetPay.BackColor = System.Drawing.SystemColors.Window
		Me.txtNetPay.CausesValidation = True
		Me.txtNetPay.Enabled = True
		Me.txtNetPay.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNetPay.HideSelection = True
		Me.txtNetPay.MaxLength = 0
		Me.txtNetPay.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNetPay.MultiLine = False
		Me.txtNetPay.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNetPay.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtNetPay.Visible = True
		Me.txtNetPay.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtNetPay.Name = "txtNetPay"
		Me.txtToTSub.AutoSize = False
		Me.txtToTSub.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtToTSub.Size = New System.Drawing.Size(98, 19)
		Me.txtToTSub.Location = New System.Drawing.Point(834, 437)
		Me.txtToTSub.ReadOnly = True
		Me.txtToTSub.TabIndex = 24
		Me.txtToTSub.TabStop = False
		Me.txtToTSub.AcceptsReturn = True
		Me.txtToTSub.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtToTSub.BackColor = System.Drawing.SystemColors.Window
		Me.txtToTSub.CausesValidation = True
		Me.txtToTSub.Enabled = True
		Me.txtToTSub.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtToTSub.HideSelection = True
		Me.txtToTSub.MaxLength = 0
		Me.txtToTSub.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtToTSub.MultiLine = False
		Me.txtToTSub.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtToTSub.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtToTSub.Visible = True
		Me.txtToTSub.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtToTSub.Name = "txtToTSub"
		Me.txtToTAdd.AutoSize = False
		Me.txtToTAdd.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtToTAdd.Size = New System.Drawing.Size(98, 19)
		Me.txtToTAdd.Location = New System.Drawing.Point(833, 318)
		Me.txtToTAdd.ReadOnly = True
		Me.txtToTAdd.TabIndex = 23
		Me.txtToTAdd.TabStop = False
		Me.txtToTAdd.AcceptsReturn = True
		Me.txtToTAdd.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtToTAdd.BackColor = System.Drawing.SystemColors.Window
		Me.txtToTAdd.CausesValidation = True
		Me.txtToTAdd.Enabled = True
		Me.txtToTAdd.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtToTAdd.HideSelection = True
		Me.txtToTAdd.MaxLength = 0
		Me.txtToTAdd.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtToTAdd.MultiLine = False
		Me.txtToTAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtToTAdd.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtToTAdd.Visible = True
		Me.txtToTAdd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtToTAdd.Name = "txtToTAdd"
		Me.txtGPay.AutoSize = False
		Me.txtGPay.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtGPay.Size = New System.Drawing.Size(98, 19)
		Me.txtGPay.Location = New System.Drawing.Point(834, 154)
		Me.txtGPay.ReadOnly = True
		Me.txtGPay.TabIndex = 22
		Me.txtGPay.TabStop = False
		Me.txtGPay.AcceptsReturn = True
		Me.txtGPay.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtGPay.BackColor = System.Drawing.SystemColors.Window
		Me.txtGPay.CausesValidation = True
		Me.txtGPay.Enabled = True
		Me.txtGPay.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtGPay.HideSelection = True
		Me.txtGPay.MaxLength = 0
		Me.txtGPay.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtGPay.MultiLine = False
		Me.txtGPay.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtGPay.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtGPay.Visible = True
		Me.txtGPay.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtGPay.Name = "txtGPay"
		Me.Command1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.Command1.BackColor = System.Drawing.Color.White
		Me.Command1.Text = "&Preview Wage Slip"
		Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command1.Size = New System.Drawing.Size(81, 57)
		Me.Command1.Location = New System.Drawing.Point(739, 526)
		Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
		Me.Command1.TabIndex = 21
		Me.Command1.CausesValidation = True
		Me.Command1.Enabled = True
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.TabStop = True
		Me.Command1.Name = "Command1"
		Me.cmdBM.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmdBM.BackColor = System.Drawing.Color.White
		Me.cmdBM.Text = "&Back To Main"
		Me.cmdBM.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdBM.Size = New System.Drawing.Size(81, 57)
		Me.cmdBM.Location = New System.Drawing.Point(833, 533)
		Me.cmdBM.Image = CType(resources.GetObject("cmdBM.Image"), System.Drawing.Image)
		Me.cmdBM.TabIndex = 20
		Me.cmdBM.CausesValidation = True
		Me.cmdBM.Enabled = True
		Me.cmdBM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdBM.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdBM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdBM.TabStop = True
		Me.cmdBM.Name = "cmdBM"
		Me.cmdAdd_Subtraction.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdAdd_Subtraction.Text = "Add"
		Me.cmdAdd_Subtraction.Size = New System.Drawing.Size(37, 19)
		Me.cmdAdd_Subtraction.Location = New System.Drawing.Point(376, 349)
		Me.cmdAdd_Subtraction.TabIndex = 19
		Me.cmdAdd_Subtraction.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAdd_Subtraction.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAdd_Subtraction.CausesValidation = True
		Me.cmdAdd_Subtraction.Enabled = True
		Me.cmdAdd_Subtraction.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAdd_Subtraction.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAdd_Subtraction.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAdd_Subtraction.TabStop = True
		Me.cmdAdd_Subtraction.Name = "cmdAdd_Subtraction"
		Me.cmdAdd_Addition.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdAdd_Addition.Text = "Add"
		Me.cmdAdd_Addition.Size = New System.Drawing.Size(37, 19)
		Me.cmdAdd_Addition.Location = New System.Drawing.Point(125, 349)
		Me.cmdAdd_Addition.TabIndex = 18
		Me.cmdAdd_Addition.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAdd_Addition.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAdd_Addition.CausesValidation = True
		Me.cmdAdd_Addition.Enabled = True
		Me.cmdAdd_Addition.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAdd_Addition.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAdd_Addition.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAdd_Addition.TabStop = True
		Me.cmdAdd_Addition.Name = "cmdAdd_Addition"
		Me.txtPersonID.AutoSize = False
		Me.txtPersonID.Size = New System.Drawing.Size(105, 19)
		Me.txtPersonID.Location = New System.Drawing.Point(586, 25)
		Me.txtPersonID.ReadOnly = True
		Me.txtPersonID.TabIndex = 17
		Me.txtPersonID.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPersonID.AcceptsReturn = True
		Me.txtPersonID.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtPersonID.BackColor = System.Drawing.SystemColors.Window
		Me.txtPersonID.CausesValidation = True
		Me.txtPersonID.Enabled = True
		Me.txtPersonID.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPersonID.HideSelection = True
		Me.txtPersonID.MaxLength = 0
		Me.txtPersonID.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPersonID.MultiLine = False
		Me.txtPersonID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPersonID.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtPersonID.TabStop = True
		Me.txtPersonID.Visible = True
		Me.txtPersonID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtPersonID.Name = "txtPersonID"
		Me.txtLoan.AutoSize = False
		Me.txtLoan.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLoan.Size = New System.Drawing.Size(104, 19)
		Me.txtLoan.Location = New System.Drawing.Point(833, 81)
		Me.txtLoan.TabIndex = 16
		Me.txtLoan.AcceptsReturn = True
		Me.txtLoan.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtLoan.BackColor = System.Drawing.SystemColors.Window
		Me.txtLoan.CausesValidation = True
		Me.txtLoan.Enabled = True
		Me.txtLoan.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLoan.HideSelection = True
		Me.txtLoan.ReadOnly = False
		Me.txtLoan.MaxLength = 0
		Me.txtLoan.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLoan.MultiLine = False
		Me.txtLoan.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLoan.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtLoan.TabStop = True
		Me.txtLoan.Visible = True
		Me.txtLoan.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtLoan.Name = "txtLoan"
		Me.txtLastName.AutoSize = False
		Me.txtLastName.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLastName.Size = New System.Drawing.Size(121, 19)
		Me.txtLastName.Location = New System.Drawing.Point(341, 22)
		Me.txtLastName.TabIndex = 15
		Me.txtLastName.AcceptsReturn = True
		Me.txtLastName.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtLastName.BackColor = System.Drawing.SystemColors.Window
		Me.txtLastName.CausesValidation = True
		Me.txtLastName.Enabled = True
		Me.txtLastName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLastName.HideSelection = True
		Me.txtLastName.ReadOnly = False
		Me.txtLastName.MaxLength = 0
		Me.txtLastName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLastName.MultiLine = False
		Me.txtLastName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLastName.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtLastName.TabStop = True
		Me.txtLastName.Visible = True
		Me.txtLastName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtLastName.Name = "txtLastName"
		Me.txtFirstName.AutoSize = False
		Me.txtFirstName.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFirstName.Size = New System.Drawing.Size(121, 19)
		Me.txtFirstName.Location = New System.Drawing.Point(218, 22)
		Me.txtFirstName.TabIndex = 14
		Me.txtFirstName.AcceptsReturn = True
		Me.txtFirstName.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtFirstName.BackColor = System.Drawing.SystemColors.Window
		Me.txtFirstName.CausesValidation = True
		Me.txtFirstName.Enabled = True
		Me.txtFirstName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFirstName.HideSelection = True
		Me.txtFirstName.ReadOnly = False
		Me.txtFirstName.MaxLength = 0
		Me.txtFirstName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFirstName.MultiLine = False
		Me.txtFirstName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFirstName.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtFirstName.TabStop = True
		Me.txtFirstName.Visible = True
		Me.txtFirstName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtFirstName.Name = "txtFirstName"
		Me.txtHrs20.AutoSize = False
		Me.txtHrs20.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtHrs20.Size = New System.Drawing.Size(77, 19)
		Me.txtHrs20.Location = New System.Drawing.Point(142, 153)
		Me.txtHrs20.TabIndex = 13
		Me.txtHrs20.AcceptsReturn = True
		Me.txtHrs20.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtHrs20.BackColor = System.Drawing.SystemColors.Window
		Me.txtHrs20.CausesValidation = True
		Me.txtHrs20.Enabled = True
		Me.txtHrs20.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtHrs20.HideSelection = True
		Me.txtHrs20.ReadOnly = False
		Me.txtHrs20.MaxLength = 0
		Me.txtHrs20.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtHrs20.MultiLine = False
		Me.txtHrs20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtHrs20.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtHrs20.TabStop = True
		Me.txtHrs20.Visible = True
		Me.txtHrs20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtHrs20.Name = "txtHrs20"
		Me.txtHrs15.AutoSize = False
		Me.txtHrs15.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtHrs15.Size = New System.Drawing.Size(77, 19)
		Me.txtHrs15.Location = New System.Drawing.Point(142, 133)
		Me.txtHrs15.TabIndex = 12
		Me.txtHrs15.AcceptsReturn = True
		Me.txtHrs15.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtHrs15.BackColor = System.Drawing.SystemColors.Window
		Me.txtHrs15.CausesValidation = True
		Me.txtHrs15.Enabled = True
		Me.txtHrs15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtHrs15.HideSelection = True
		Me.txtHrs15.ReadOnly = False
		Me.txtHrs15.MaxLength = 0
		Me.txtHrs15.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtHrs15.MultiLine = False
		Me.txtHrs15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtHrs15.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtHrs15.TabStop = True
		Me.txtHrs15.Visible = True
		Me.txtHrs15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtHrs15.Name = "txtHrs15"
		Me.txtHrs13.AutoSize = False
		Me.txtHrs13.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtHrs13.Size = New System.Drawing.Size(77, 19)
		Me.txtHrs13.Location = New System.Drawing.Point(142, 113)
		Me.txtHrs13.TabIndex = 11
		Me.txtHrs13.AcceptsReturn = True
		Me.txtHrs13.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtHrs13.BackColor = System.Drawing.SystemColors.Window
		Me.txtHrs13.CausesValidation = True
		Me.txtHrs13.Enabled = True
		Me.txtHrs13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtHrs13.HideSelection = True
		Me.txtHrs13.ReadOnly = False
		Me.txtHrs13.MaxLength = 0
		Me.txtHrs13.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtHrs13.MultiLine = False
		Me.txtHrs13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtHrs13.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtHrs13.TabStop = True
		Me.txtHrs13.Visible = True
		Me.txtHrs13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtHrs13.Name = "txtHrs13"
		Me.txtHrs.AutoSize = False
		Me.txtHrs.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtHrs.Size = New System.Drawing.Size(77, 19)
		Me.txtHrs.Location = New System.Drawing.Point(142, 93)
		Me.txtHrs.TabIndex = 10
		Me.txtHrs.AcceptsReturn = True
		Me.txtHrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtHrs.BackColor = System.Drawing.SystemColors.Window
		Me.txtHrs.CausesValidation = True
		Me.txtHrs.Enabled = True
		Me.txtHrs.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtHrs.HideSelection = True
		Me.txtHrs.ReadOnly = False
		Me.txtHrs.MaxLength = 0
		Me.txtHrs.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtHrs.MultiLine = False
		Me.txtHrs.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtHrs.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtHrs.TabStop = True
		Me.txtHrs.Visible = True
		Me.txtHrs.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtHrs.Name = "txtHrs"
		Me.txtHrsIncome.AutoSize = False
		Me.txtHrsIncome.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtHrsIncome.Size = New System.Drawing.Size(98, 19)
		Me.txtHrsIncome.Location = New System.Drawing.Point(834, 185)
		Me.txtHrsIncome.ReadOnly = True
		Me.txtHrsIncome.TabIndex = 9
		Me.txtHrsIncome.TabStop = False
		Me.txtHrsIncome.AcceptsReturn = True
		Me.txtHrsIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtHrsIncome.BackColor = System.Drawing.SystemColors.Window
		Me.txtHrsIncome.CausesValidation = True
		Me.txtHrsIncome.Enabled = True
		Me.txtHrsIncome.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtHrsIncome.HideSelection = True
		Me.txtHrsIncome.MaxLength = 0
		Me.txtHrsIncome.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtHrsIncome.MultiLine = False
		Me.txtHrsIncome.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtHrsIncome.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtHrsIncome.Visible = True
		Me.txtHrsIncome.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtHrsIncome.Name = "txtHrsIncome"
		Me.txt13HrsIncpme.AutoSize = False
		Me.txt13HrsIncpme.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt13HrsIncpme.Size = New System.Drawing.Size(98, 19)
		Me.txt13HrsIncpme.Location = New System.Drawing.Point(834, 206)
		Me.txt13HrsIncpme.ReadOnly = True
		Me.txt13HrsIncpme.TabIndex = 8
		Me.txt13HrsIncpme.TabStop = False
		Me.txt13HrsIncpme.AcceptsReturn = True
		Me.txt13HrsIncpme.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txt13HrsIncpme.BackColor = System.Drawing.SystemColors.Window
		Me.txt13HrsIncpme.CausesValidation = True
		Me.txt13HrsIncpme.Enabled = True
		Me.txt13HrsIncpme.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt13HrsIncpme.HideSelection = True
		Me.txt13HrsIncpme.MaxLength = 0
		Me.txt13HrsIncpme.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt13HrsIncpme.MultiLine = False
		Me.txt13HrsIncpme.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt13HrsIncpme.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txt13HrsIncpme.Visible = True
		Me.txt13HrsIncpme.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txt13HrsIncpme.Name = "txt13HrsIncpme"
		Me.txt15HrsIncome.AutoSize = False
		Me.txt15HrsIncome.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt15HrsIncome.Size = New System.Drawing.Size(98, 19)
		Me.txt15HrsIncome.Location = New System.Drawing.Point(834, 227)
		Me.txt15HrsIncome.ReadOnly = True
		Me.txt15HrsIncome.TabIndex = 7
		Me.txt15HrsIncome.TabStop = False
		Me.txt15HrsIncome.AcceptsReturn = True
		Me.txt15HrsIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txt15HrsIncome.BackColor = System.Drawing.SystemColors.Window
		Me.txt15HrsIncome.CausesValidation = True
		Me.txt15HrsIncome.Enabled = True
		Me.txt15HrsIncome.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt15HrsIncome.HideSelection = True
		Me.txt15HrsIncome.MaxLength = 0
		Me.txt15HrsIncome.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt15HrsIncome.MultiLine = False
		Me.txt15HrsIncome.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt15HrsIncome.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txt15HrsIncome.Visible = True
		Me.txt15HrsIncome.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txt15HrsIncome.Name = "txt15HrsIncome"
		Me.txt20HrsIncome.AutoSize = False
		Me.txt20HrsIncome.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt20HrsIncome.Size = New System.Drawing.Size(98, 19)
		Me.txt20HrsIncome.Location = New System.Drawing.Point(834, 248)
		Me.txt20HrsIncome.ReadOnly = True
		Me.txt20HrsIncome.TabIndex = 6
		Me.txt20HrsIncome.TabStop = False
		Me.txt20HrsIncome.AcceptsReturn = True
		Me.txt20HrsIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txt20HrsIncome.BackColor = System.Drawing.SystemColors.Window
		Me.txt20HrsIncome.CausesValidation = True
		Me.txt20HrsIncome.Enabled = True
		Me.txt20HrsIncome.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt20HrsIncome.HideSelection = True
		Me.txt20HrsIncome.MaxLength = 0
		Me.txt20HrsIncome.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt20HrsIncome.MultiLine = False
		Me.txt20HrsIncome.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt20HrsIncome.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txt20HrsIncome.Visible = True
		Me.txt20HrsIncome.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txt20HrsIncome.Name = "txt20HrsIncome"
		Me.txtTotGIncome.AutoSize = False
		Me.txtTotGIncome.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTotGIncome.Size = New System.Drawing.Size(98, 19)
		Me.txtTotGIncome.Location = New System.Drawing.Point(834, 349)
		Me.txtTotGIncome.ReadOnly = True
		Me.txtTotGIncome.TabIndex = 5
		Me.txtTotGIncome.TabStop = False
		Me.txtTotGIncome.AcceptsReturn = True
		Me.txtTotGIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtTotGIncome.BackColor = System.Drawing.SystemColors.Window
		Me.txtTotGIncome.CausesValidation = True
		Me.txtTotGIncome.Enabled = True
		Me.txtTotGIncome.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTotGIncome.HideSelection = True
		Me.txtTotGIncome.MaxLength = 0
		Me.txtTotGIncome.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTotGIncome.MultiLine = False
		Me.txtTotGIncome.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTotGIncome.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtTotGIncome.Visible = True
		Me.txtTotGIncome.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtTotGIncome.Name = "txtTotGIncome"
		Me.txtHrsNS.AutoSize = False
		Me.txtHrsNS.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtHrsNS.Size = New System.Drawing.Size(77, 19)
		Me.txtHrsNS.Location = New System.Drawing.Point(142, 173)
		Me.txtHrsNS.TabIndex = 4
		Me.txtHrsNS.AcceptsReturn = True
		Me.txtHrsNS.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtHrsNS.BackColor = System.Drawing.SystemColors.Window
		Me.txtHrsNS.CausesValidation = True
		Me.txtHrsNS.Enabled = True
		Me.txtHrsNS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtHrsNS.HideSelection = True
		Me.txtHrsNS.ReadOnly = False
		Me.txtHrsNS.MaxLength = 0
		Me.txtHrsNS.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtHrsNS.MultiLine = False
		Me.txtHrsNS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtHrsNS.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtHrsNS.TabStop = True
		Me.txtHrsNS.Visible = True
		Me.txtHrsNS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtHrsNS.Name = "txtHrsNS"
		Me.txtNSHrsIncome.AutoSize = False
		Me.txtNSHrsIncome.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNSHrsIncome.Size = New System.Drawing.Size(98, 19)
		Me.txtNSHrsIncome.Location = New System.Drawing.Point(833, 269)
		Me.txtNSHrsIncome.ReadOnly = True
		Me.txtNSHrsIncome.TabIndex = 3
		Me.txtNSHrsIncome.TabStop = False
		Me.txtNSHrsIncome.AcceptsReturn = True
		Me.txtNSHrsIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtNSHrsIncome.BackColor = System.Drawing.SystemColors.Window
		Me.txtNSHrsIncome.CausesValidation = True
		Me.txtNSHrsIncome.Enabled = True
		Me.txtNSHrsIncome.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNSHrsIncome.HideSelection = True
		Me.txtNSHrsIncome.MaxLength = 0
		Me.txtNSHrsIncome.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNSHrsIncome.MultiLine = False
		Me.txtNSHrsIncome.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNSHrsIncome.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtNSHrsIncome.Visible = True
		Me.txtNSHrsIncome.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtNSHrsIncome.Name = "txtNSHrsIncome"
		Me.txtTotHRPay.AutoSize = False
		Me.txtTotHRPay.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTotHRPay.Size = New System.Drawing.Size(98, 19)
		Me.txtTotHRPay.Location = New System.Drawing.Point(833, 297)
		Me.txtTotHRPay.ReadOnly = True
		Me.txtTotHRPay.TabIndex = 2
		Me.txtTotHRPay.TabStop = False
		Me.txtTotHRPay.AcceptsReturn = True
		Me.txtTotHRPay.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtTotHRPay.BackColor = System.Drawing.SystemColors.Window
		Me.txtTotHRPay.CausesValidation = True
		Me.txtTotHRPay.Enabled = True
		Me.txtTotHRPay.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTotHRPay.HideSelection = True
		Me.txtTotHRPay.MaxLength = 0
		Me.txtTotHRPay.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTotHRPay.MultiLine = False
		Me.txtTotHRPay.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTotHRPay.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtTotHRPay.Visible = True
		Me.txtTotHRPay.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtTotHRPay.Name = "txtTotHRPay"
		Me.txtUIF.AutoSize = False
		Me.txtUIF.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtUIF.Size = New System.Drawing.Size(98, 19)
		Me.txtUIF.Location = New System.Drawing.Point(833, 384)
		Me.txtUIF.ReadOnly = True
		Me.txtUIF.TabIndex = 1
		Me.txtUIF.TabStop = False
		Me.txtUIF.AcceptsReturn = True
		Me.txtUIF.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtUIF.BackColor = System.Drawing.SystemColors.Window
		Me.txtUIF.CausesValidation = True
		Me.txtUIF.Enabled = True
		Me.txtUIF.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtUIF.HideSelection = True
		Me.txtUIF.MaxLength = 0
		Me.txtUIF.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtUIF.MultiLine = False
		Me.txtUIF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtUIF.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtUIF.Visible = True
		Me.txtUIF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtUIF.Name = "txtUIF"
		Me.txtTax.AutoSize = False
		Me.txtTax.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTax.Size = New System.Drawing.Size(98, 19)
		Me.txtTax.Location = New System.Drawing.Point(835, 406)
		Me.txtTax.ReadOnly = True
		Me.txtTax.TabIndex = 0
		Me.txtTax.AcceptsReturn = True
		Me.txtTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtTax.BackColor = System.Drawing.SystemColors.Window
		Me.txtTax.CausesValidation = True
		Me.txtTax.Enabled = True
		Me.txtTax.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTax.HideSelection = True
		Me.txtTax.MaxLength = 0
		Me.txtTax.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTax.MultiLine = False
		Me.txtTax.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTax.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtTax.TabStop = True
		Me.txtTax.Visible = True
		Me.txtTax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtTax.Name = "txtTax"
		Me.grdAdd.OcxState = CType(resources.GetObject("grdAdd.OcxState"), System.Windows.Forms.AxHost.State)
		Me.grdAdd.Size = New System.Drawing.Size(225, 209)
		Me.grdAdd.Location = New System.Drawing.Point(10, 376)
		Me.grdAdd.TabIndex = 26
		Me.grdAdd.Name = "grdAdd"
		Me.grdSub.OcxState = CType(resources.GetObject("grdSub.OcxState"), System.Windows.Forms.AxHost.State)
		Me.grdSub.Size = New System.Drawing.Size(225, 209)
		Me.grdSub.Location = New System.Drawing.Point(247, 377)
		Me.grdSub.TabIndex = 27
		Me.grdSub.Name = "grdSub"
		Me.grdCurrAdd.OcxState = CType(resources.GetObject("grdCurrAdd.OcxState"), System.Windows.Forms.AxHost.State)
		Me.grdCurrAdd.Size = New System.Drawing.Size(225, 187)
		Me.grdCurrAdd.Location = New System.Drawing.Point(252, 116)
		Me.grdCurrAdd.TabIndex = 28
		Me.grdCurrAdd.Name = "grdCurrAdd"
		Me.grdCurrSub.OcxState = CType(resources.GetObject("grdCurrSub.OcxState"), System.Windows.Forms.AxHost.State)
		Me.grdCurrSub.Size = New System.Drawing.Size(225, 187)
		Me.grdCurrSub.Location = New System.Drawing.Point(491, 116)
		Me.grdCurrSub.TabIndex = 29
		Me.grdCurrSub.Name = "grdCurrSub"
		Me.lblDeduction.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lblDeduction.Text = "Tot Deduction: "
		Me.lblDeduction.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDeduction.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.lblDeduction.Size = New System.Drawing.Size(218, 20)
		Me.lblDeduction.Location = New System.Drawing.Point(255, 595)
		Me.lblDeduction.TabIndex = 59
		Me.lblDeduction.BackColor = System.Drawing.Color.Transparent
		Me.lblDeduction.Enabled = True
		Me.lblDeduction.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDeduction.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDeduction.UseMnemonic = True
		Me.lblDeduction.Visible = True
		Me.lblDeduction.AutoSize = False
		Me.lblDeduction.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lblDeduction.Name = "lblDeduction"
		Me.lblAddition.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lblAddition.Text = "Tot Addition: "
		Me.lblAddition.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAddition.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.lblAddition.Size = New System.Drawing.Size(220, 20)
		Me.lblAddition.Location = New System.Drawing.Point(14, 593)
		Me.lblAddition.TabIndex = 58
		Me.lblAddition.BackColor = System.Drawing.Color.Transparent
		Me.lblAddition.Enabled = True
		Me.lblAddition.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAddition.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAddition.UseMnemonic = True
		Me.lblAddition.Visible = True
		Me.lblAddition.AutoSize = False
		Me.lblAddition.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lblAddition.Name = "lblAddition"
		Me.Label22.Text = "Net Pay"
		Me.Label22.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label22.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label22.Size = New System.Drawing.Size(81, 20)
		Me.Label22.Location = New System.Drawing.Point(744, 456)
		Me.Label22.TabIndex = 57
		Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label22.BackColor = System.Drawing.Color.Transparent
		Me.Label22.Enabled = True
		Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label22.UseMnemonic = True
		Me.Label22.Visible = True
		Me.Label22.AutoSize = False
		Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label22.Name = "Label22"
		Me.Label21.Text = "Tot Deduct"
		Me.Label21.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label21.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label21.Size = New System.Drawing.Size(78, 20)
		Me.Label21.Location = New System.Drawing.Point(745, 436)
		Me.Label21.TabIndex = 56
		Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label21.BackColor = System.Drawing.Color.Transparent
		Me.Label21.Enabled = True
		Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label21.UseMnemonic = True
		Me.Label21.Visible = True
		Me.Label21.AutoSize = False
		Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label21.Name = "Label21"
		Me.Label19.Text = "Tot Addition"
		Me.Label19.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label19.Size = New System.Drawing.Size(85, 20)
		Me.Label19.Location = New System.Drawing.Point(744, 319)
		Me.Label19.TabIndex = 55
		Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label19.BackColor = System.Drawing.Color.Transparent
		Me.Label19.Enabled = True
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label19.UseMnemonic = True
		Me.Label19.Visible = True
		Me.Label19.AutoSize = False
		Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label19.Name = "Label19"
		Me.Label16.Text = "Gross Pay"
		Me.Label16.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label16.Size = New System.Drawing.Size(77, 20)
		Me.Label16.Location = New System.Drawing.Point(743, 155)
		Me.Label16.TabIndex = 54
		Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label16.BackColor = System.Drawing.Color.Transparent
		Me.Label16.Enabled = True
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.UseMnemonic = True
		Me.Label16.Visible = True
		Me.Label16.AutoSize = False
		Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label16.Name = "Label16"
		Me.Shape15.Size = New System.Drawing.Size(200, 352)
		Me.Shape15.Location = New System.Drawing.Point(739, 150)
		Me.Shape15.BackColor = System.Drawing.Color.Transparent
		Me.Shape15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape15.Visible = True
		Me.Shape15.Name = "Shape15"
		Me.Shape14.Size = New System.Drawing.Size(111, 352)
		Me.Shape14.Location = New System.Drawing.Point(829, 150)
		Me.Shape14.BackColor = System.Drawing.Color.Transparent
		Me.Shape14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape14.Visible = True
		Me.Shape14.Name = "Shape14"
		Me.Line3.Visible = True
		Me.Line3.BackColor = System.Drawing.Color.Red
		Me.Line3.ForeColor = System.Drawing.Color.Black
		Me.Line3.Location = New System.Drawing.Point(727, 50)
		Me.Line3.Width = 2
		Me.Line3.Height = 566
		Me.Line3.Text = "Line3"
		Me.Line3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line3.Name = "Line3"
		Me.Shape7.Size = New System.Drawing.Size(113, 31)
		Me.Shape7.Location = New System.Drawing.Point(828, 76)
		Me.Shape7.BackColor = System.Drawing.Color.Transparent
		Me.Shape7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape7.Visible = True
		Me.Shape7.Name = "Shape7"
		Me.Shape6.Size = New System.Drawing.Size(204, 31)
		Me.Shape6.Location = New System.Drawing.Point(736, 76)
		Me.Shape6.BackColor = System.Drawing.Color.Transparent
		Me.Shape6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape6.Visible = True
		Me.Shape6.Name = "Shape6"
		Me.Label29.Text = "Employee Number"
		Me.Label29.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label29.Size = New System.Drawing.Size(128, 20)
		Me.Label29.Location = New System.Drawing.Point(587, 6)
		Me.Label29.TabIndex = 53
		Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label29.BackColor = System.Drawing.Color.Transparent
		Me.Label29.Enabled = True
		Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label29.UseMnemonic = True
		Me.Label29.Visible = True
		Me.Label29.AutoSize = False
		Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label29.Name = "Label29"
		Me.Label18.Text = "Current Loan"
		Me.Label18.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label18.Size = New System.Drawing.Size(85, 16)
		Me.Label18.Location = New System.Drawing.Point(742, 82)
		Me.Label18.TabIndex = 52
		Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label18.BackColor = System.Drawing.Color.Transparent
		Me.Label18.Enabled = True
		Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label18.UseMnemonic = True
		Me.Label18.Visible = True
		Me.Label18.AutoSize = False
		Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label18.Name = "Label18"
		Me.Line2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Line2.Visible = True
		Me.Line2.Location = New System.Drawing.Point(0, 317)
		Me.Line2.Width = 727
		Me.Line2.Height = 1
		Me.Line2.Name = "Line2"
		Me.lblname.Text = "Employee Details of: "
		Me.lblname.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblname.ForeColor = System.Drawing.Color.White
		Me.lblname.Size = New System.Drawing.Size(203, 23)
		Me.lblname.Location = New System.Drawing.Point(15, 18)
		Me.lblname.TabIndex = 51
		Me.lblname.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblname.BackColor = System.Drawing.Color.Transparent
		Me.lblname.Enabled = True
		Me.lblname.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblname.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblname.UseMnemonic = True
		Me.lblname.Visible = True
		Me.lblname.AutoSize = True
		Me.lblname.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lblname.Name = "lblname"
		Me.Image3.Size = New System.Drawing.Size(38, 38)
		Me.Image3.Location = New System.Drawing.Point(926, 16)
		Me.Image3.Image = CType(resources.GetObject("Image3.Image"), System.Drawing.Image)
		Me.Image3.Enabled = True
		Me.Image3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
		Me.Image3.Visible = True
		Me.Image3.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Image3.Name = "Image3"
		Me.Line6.Visible = True
		Me.Line6.BackColor = System.Drawing.Color.Red
		Me.Line6.ForeColor = System.Drawing.Color.Black
		Me.Line6.Location = New System.Drawing.Point(8, 617)
		Me.Line6.Width = 940
		Me.Line6.Height = 2
		Me.Line6.Text = "Line6"
		Me.Line6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line6.Name = "Line6"
		Me.Line4.Visible = True
		Me.Line4.BackColor = System.Drawing.Color.Red
		Me.Line4.ForeColor = System.Drawing.Color.Black
		Me.Line4.Location = New System.Drawing.Point(6, 50)
		Me.Line4.Width = 944
		Me.Line4.Height = 1
		Me.Line4.Text = "Line4"
		Me.Line4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line4.Name = "Line4"
		Me.Line1.Visible = True
		Me.Line1.BackColor = System.Drawing.Color.Red
		Me.Line1.ForeColor = System.Drawing.Color.Black
		Me.Line1.Location = New System.Drawing.Point(950, 50)
		Me.Line1.Width = 1
		Me.Line1.Height = 567
		Me.Line1.Text = "Line1"
		Me.Line1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line1.Name = "Line1"
		Me.Line5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Line5.Visible = True
		Me.Line5.Location = New System.Drawing.Point(490, 322)
		Me.Line5.Width = 1
		Me.Line5.Height = 296
		Me.Line5.Name = "Line5"
		Me.Shape1.Size = New System.Drawing.Size(237, 21)
		Me.Shape1.Location = New System.Drawing.Point(4, 321)
		Me.Shape1.BackColor = System.Drawing.Color.Transparent
		Me.Shape1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape1.Visible = True
		Me.Shape1.Name = "Shape1"
		Me.Label2.Text = "Extra Additions and Deductions"
		Me.Label2.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label2.Size = New System.Drawing.Size(219, 20)
		Me.Label2.Location = New System.Drawing.Point(14, 322)
		Me.Label2.TabIndex = 50
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Enabled = True
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.UseMnemonic = True
		Me.Label2.Visible = True
		Me.Label2.AutoSize = False
		Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label2.Name = "Label2"
		Me.Label3.Text = "Current Additions and Deductions"
		Me.Label3.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label3.Size = New System.Drawing.Size(219, 20)
		Me.Label3.Location = New System.Drawing.Point(356, 63)
		Me.Label3.TabIndex = 49
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Enabled = True
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.UseMnemonic = True
		Me.Label3.Visible = True
		Me.Label3.AutoSize = False
		Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label3.Name = "Label3"
		Me.Shape2.Size = New System.Drawing.Size(237, 21)
		Me.Shape2.Location = New System.Drawing.Point(354, 61)
		Me.Shape2.BackColor = System.Drawing.Color.Transparent
		Me.Shape2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape2.Visible = True
		Me.Shape2.Name = "Shape2"
		Me.Label1.Text = "Deductions"
		Me.Label1.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label1.Size = New System.Drawing.Size(97, 20)
		Me.Label1.Location = New System.Drawing.Point(250, 349)
		Me.Label1.TabIndex = 48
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
		Me.Label4.Text = "Addition"
		Me.Label4.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label4.Size = New System.Drawing.Size(104, 17)
		Me.Label4.Location = New System.Drawing.Point(15, 349)
		Me.Label4.TabIndex = 47
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Enabled = True
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.UseMnemonic = True
		Me.Label4.Visible = True
		Me.Label4.AutoSize = False
		Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label4.Name = "Label4"
		Me.Shape3.Size = New System.Drawing.Size(476, 26)
		Me.Shape3.Location = New System.Drawing.Point(4, 345)
		Me.Shape3.BackColor = System.Drawing.Color.Transparent
		Me.Shape3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape3.Visible = True
		Me.Shape3.Name = "Shape3"
		Me.Shape4.Size = New System.Drawing.Size(476, 247)
		Me.Shape4.Location = New System.Drawing.Point(5, 345)
		Me.Shape4.BackColor = System.Drawing.Color.Transparent
		Me.Shape4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape4.Visible = True
		Me.Shape4.Name = "Shape4"
		Me.Shape5.Size = New System.Drawing.Size(239, 247)
		Me.Shape5.Location = New System.Drawing.Point(241, 345)
		Me.Shape5.BackColor = System.Drawing.Color.Transparent
		Me.Shape5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape5.Visible = True
		Me.Shape5.Name = "Shape5"
		Me.Label5.Text = "Overtime 2.0ph"
		Me.Label5.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label5.Size = New System.Drawing.Size(120, 20)
		Me.Label5.Location = New System.Drawing.Point(11, 153)
		Me.Label5.TabIndex = 46
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Enabled = True
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.UseMnemonic = True
		Me.Label5.Visible = True
		Me.Label5.AutoSize = False
		Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label5.Name = "Label5"
		Me.Label6.Text = "Overtime 1.5ph"
		Me.Label6.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label6.Size = New System.Drawing.Size(118, 20)
		Me.Label6.Location = New System.Drawing.Point(12, 133)
		Me.Label6.TabIndex = 45
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Enabled = True
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.UseMnemonic = True
		Me.Label6.Visible = True
		Me.Label6.AutoSize = False
		Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label6.Name = "Label6"
		Me.Label7.Text = "Overtime 1.3ph"
		Me.Label7.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label7.Size = New System.Drawing.Size(118, 20)
		Me.Label7.Location = New System.Drawing.Point(11, 114)
		Me.Label7.TabIndex = 44
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label7.BackColor = System.Drawing.Color.Transparent
		Me.Label7.Enabled = True
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.UseMnemonic = True
		Me.Label7.Visible = True
		Me.Label7.AutoSize = False
		Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label7.Name = "Label7"
		Me.Label8.Text = "Hours Worked"
		Me.Label8.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label8.Size = New System.Drawing.Size(117, 20)
		Me.Label8.Location = New System.Drawing.Point(11, 94)
		Me.Label8.TabIndex = 43
		Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label8.BackColor = System.Drawing.Color.Transparent
		Me.Label8.Enabled = True
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.UseMnemonic = True
		Me.Label8.Visible = True
		Me.Label8.AutoSize = False
		Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label8.Name = "Label8"
		Me.Shape8.Size = New System.Drawing.Size(222, 144)
		Me.Shape8.Location = New System.Drawing.Point(8, 86)
		Me.Shape8.BackColor = System.Drawing.Color.Transparent
		Me.Shape8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape8.Visible = True
		Me.Shape8.Name = "Shape8"
		Me.Shape9.Size = New System.Drawing.Size(94, 144)
		Me.Shape9.Location = New System.Drawing.Point(136, 86)
		Me.Shape9.BackColor = System.Drawing.Color.Transparent
		Me.Shape9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape9.Visible = True
		Me.Shape9.Name = "Shape9"
		Me.Line7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Line7.Visible = True
		Me.Line7.Location = New System.Drawing.Point(239, 52)
		Me.Line7.Width = 1
		Me.Line7.Height = 261
		Me.Line7.Name = "Line7"
		Me.Shape10.Size = New System.Drawing.Size(235, 21)
		Me.Shape10.Location = New System.Drawing.Point(247, 87)
		Me.Shape10.BackColor = System.Drawing.Color.Transparent
		Me.Shape10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape10.Visible = True
		Me.Shape10.Name = "Shape10"
		Me.Shape11.Size = New System.Drawing.Size(234, 21)
		Me.Shape11.Location = New System.Drawing.Point(487, 87)
		Me.Shape11.BackColor = System.Drawing.Color.Transparent
		Me.Shape11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape11.Visible = True
		Me.Shape11.Name = "Shape11"
		Me.lblCurrAdd.Text = "Addition"
		Me.lblCurrAdd.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCurrAdd.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.lblCurrAdd.Size = New System.Drawing.Size(54, 17)
		Me.lblCurrAdd.Location = New System.Drawing.Point(252, 88)
		Me.lblCurrAdd.TabIndex = 42
		Me.lblCurrAdd.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblCurrAdd.BackColor = System.Drawing.Color.Transparent
		Me.lblCurrAdd.Enabled = True
		Me.lblCurrAdd.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCurrAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCurrAdd.UseMnemonic = True
		Me.lblCurrAdd.Visible = True
		Me.lblCurrAdd.AutoSize = True
		Me.lblCurrAdd.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lblCurrAdd.Name = "lblCurrAdd"
		Me.lblCurrSub.Text = "Deduction"
		Me.lblCurrSub.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCurrSub.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.lblCurrSub.Size = New System.Drawing.Size(66, 17)
		Me.lblCurrSub.Location = New System.Drawing.Point(492, 88)
		Me.lblCurrSub.TabIndex = 41
		Me.lblCurrSub.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblCurrSub.BackColor = System.Drawing.Color.Transparent
		Me.lblCurrSub.Enabled = True
		Me.lblCurrSub.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCurrSub.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCurrSub.UseMnemonic = True
		Me.lblCurrSub.Visible = True
		Me.lblCurrSub.AutoSize = True
		Me.lblCurrSub.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lblCurrSub.Name = "lblCurrSub"
		Me.Shape12.Size = New System.Drawing.Size(235, 196)
		Me.Shape12.Location = New System.Drawing.Point(247, 112)
		Me.Shape12.BackColor = System.Drawing.Color.Transparent
		Me.Shape12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape12.Visible = True
		Me.Shape12.Name = "Shape12"
		Me.Shape13.Size = New System.Drawing.Size(235, 196)
		Me.Shape13.Location = New System.Drawing.Point(486, 112)
		Me.Shape13.BackColor = System.Drawing.Color.Transparent
		Me.Shape13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape13.Visible = True
		Me.Shape13.Name = "Shape13"
		Me.Label9.Text = "Hours x1"
		Me.Label9.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label9.Size = New System.Drawing.Size(85, 20)
		Me.Label9.Location = New System.Drawing.Point(744, 186)
		Me.Label9.TabIndex = 40
		Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label9.BackColor = System.Drawing.Color.Transparent
		Me.Label9.Enabled = True
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.UseMnemonic = True
		Me.Label9.Visible = True
		Me.Label9.AutoSize = False
		Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label9.Name = "Label9"
		Me.Label10.Text = "Hours x1.3"
		Me.Label10.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label10.Size = New System.Drawing.Size(85, 20)
		Me.Label10.Location = New System.Drawing.Point(744, 207)
		Me.Label10.TabIndex = 39
		Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label10.BackColor = System.Drawing.Color.Transparent
		Me.Label10.Enabled = True
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.UseMnemonic = True
		Me.Label10.Visible = True
		Me.Label10.AutoSize = False
		Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label10.Name = "Label10"
		Me.Label11.Text = "Hours x1.5"
		Me.Label11.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label11.Size = New System.Drawing.Size(85, 20)
		Me.Label11.Location = New System.Drawing.Point(744, 228)
		Me.Label11.TabIndex = 38
		Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label11.BackColor = System.Drawing.Color.Transparent
		Me.Label11.Enabled = True
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.UseMnemonic = True
		Me.Label11.Visible = True
		Me.Label11.AutoSize = False
		Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label11.Name = "Label11"
		Me.Label12.Text = "Hours x2"
		Me.Label12.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label12.Size = New System.Drawing.Size(85, 20)
		Me.Label12.Location = New System.Drawing.Point(744, 249)
		Me.Label12.TabIndex = 37
		Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label12.BackColor = System.Drawing.Color.Transparent
		Me.Label12.Enabled = True
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.UseMnemonic = True
		Me.Label12.Visible = True
		Me.Label12.AutoSize = False
		Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label12.Name = "Label12"
		Me.Label13.Text = "Tot Gross"
		Me.Label13.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label13.Size = New System.Drawing.Size(85, 20)
		Me.Label13.Location = New System.Drawing.Point(744, 351)
		Me.Label13.TabIndex = 36
		Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label13.BackColor = System.Drawing.Color.Transparent
		Me.Label13.Enabled = True
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.UseMnemonic = True
		Me.Label13.Visible = True
		Me.Label13.AutoSize = False
		Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label13.Name = "Label13"
		Me.Label14.Text = "Night Shift"
		Me.Label14.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label14.Size = New System.Drawing.Size(120, 20)
		Me.Label14.Location = New System.Drawing.Point(12, 173)
		Me.Label14.TabIndex = 35
		Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label14.BackColor = System.Drawing.Color.Transparent
		Me.Label14.Enabled = True
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.UseMnemonic = True
		Me.Label14.Visible = True
		Me.Label14.AutoSize = False
		Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label14.Name = "Label14"
		Me.Label15.Text = "Night Shift"
		Me.Label15.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label15.Size = New System.Drawing.Size(85, 20)
		Me.Label15.Location = New System.Drawing.Point(743, 270)
		Me.Label15.TabIndex = 34
		Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label15.BackColor = System.Drawing.Color.Transparent
		Me.Label15.Enabled = True
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label15.UseMnemonic = True
		Me.Label15.Visible = True
		Me.Label15.AutoSize = False
		Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label15.Name = "Label15"
		Me.Label17.Text = "Hourly Pay"
		Me.Label17.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label17.Size = New System.Drawing.Size(85, 20)
		Me.Label17.Location = New System.Drawing.Point(743, 297)
		Me.Label17.TabIndex = 33
		Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label17.BackColor = System.Drawing.Color.Transparent
		Me.Label17.Enabled = True
		Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label17.UseMnemonic = True
		Me.Label17.Visible = True
		Me.Label17.AutoSize = False
		Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label17.Name = "Label17"
		Me.Label20.Text = "UIF"
		Me.Label20.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label20.Size = New System.Drawing.Size(78, 20)
		Me.Label20.Location = New System.Drawing.Point(744, 383)
		Me.Label20.TabIndex = 32
		Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label20.BackColor = System.Drawing.Color.Transparent
		Me.Label20.Enabled = True
		Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label20.UseMnemonic = True
		Me.Label20.Visible = True
		Me.Label20.AutoSize = False
		Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label20.Name = "Label20"
		Me.Label23.Text = "TAX"
		Me.Label23.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label23.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label23.Size = New System.Drawing.Size(78, 20)
		Me.Label23.Location = New System.Drawing.Point(745, 405)
		Me.Label23.TabIndex = 31
		Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label23.BackColor = System.Drawing.Color.Transparent
		Me.Label23.Enabled = True
		Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label23.UseMnemonic = True
		Me.Label23.Visible = True
		Me.Label23.AutoSize = False
		Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label23.Name = "Label23"
		Me.Image2.Size = New System.Drawing.Size(70, 70)
		Me.Image2.Location = New System.Drawing.Point(910, 0)
		Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
		Me.Image2.Enabled = True
		Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
		Me.Image2.Visible = True
		Me.Image2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Image2.Name = "Image2"
		Me.Image4.Size = New System.Drawing.Size(70, 70)
		Me.Image4.Location = New System.Drawing.Point(910, 1)
		Me.Image4.Image = CType(resources.GetObject("Image4.Image"), System.Drawing.Image)
		Me.Image4.Enabled = True
		Me.Image4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
		Me.Image4.Visible = True
		Me.Image4.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Image4.Name = "Image4"
		Me.Controls.Add(txtUIFTAX)
		Me.Controls.Add(txtNetPay)
		Me.Controls.Add(txtToTSub)
		Me.Controls.Add(txtToTAdd)
		Me.Controls.Add(txtGPay)
		Me.Controls.Add(Command1)
		Me.Controls.Add(cmdBM)
		Me.Controls.Add(cmdAdd_Subtraction)
		Me.Controls.Add(cmdAdd_Addition)
		Me.Controls.Add(txtPersonID)
		Me.Controls.Add(txtLoan)
		Me.Controls.Add(txtLastName)
		Me.Controls.Add(txtFirstName)
		Me.Controls.Add(txtHrs20)
		Me.Controls.Add(txtHrs15)
		Me.Controls.Add(txtHrs13)
		Me.Controls.Add(txtHrs)
		Me.Controls.Add(txtHrsIncome)
		Me.Controls.Add(txt13HrsIncpme)
		Me.Controls.Add(txt15HrsIncome)
		Me.Controls.Add(txt20HrsIncome)
		Me.Controls.Add(txtTotGIncome)
		Me.Controls.Add(txtHrsNS)
		Me.Controls.Add(txtNSHrsIncome)
		Me.Controls.Add(txtTotHRPay)
		Me.Controls.Add(txtUIF)
		Me.Controls.Add(txtTax)
		Me.Controls.Add(grdAdd)
		Me.Controls.Add(grdSub)
		Me.Controls.Add(grdCurrAdd)
		Me.Controls.Add(grdCurrSub)
		Me.Controls.Add(lblDeduction)
		Me.Controls.Add(lblAddition)
		Me.Controls.Add(Label22)
		Me.Controls.Add(Label21)
		Me.Controls.Add(Label19)
		Me.Controls.Add(Label16)
		Me.Controls.Add(Shape15)
		Me.Controls.Add(Shape14)
		Me.Controls.Add(Line3)
		Me.Controls.Add(Shape7)
		Me.Controls.Add(Shape6)
		Me.Controls.Add(Label29)
		Me.Controls.Add(Label18)
		Me.Controls.Add(Line2)
		Me.Controls.Add(lblname)
		Me.Controls.Add(Image3)
		Me.Controls.Add(Line6)
		Me.Controls.Add(Line4)
		Me.Controls.Add(Line1)
		Me.Controls.Add(Line5)
		Me.Controls.Add(Shape1)
		Me.Controls.Add(Label2)
		Me.Controls.Add(Label3)
		Me.Controls.Add(Shape2)
		Me.Controls.Add(Label1)
		Me.Controls.Add(Label4)
		Me.Controls.Add(Shape3)
		Me.Controls.Add(Shape4)
		Me.Controls.Add(Shape5)
		Me.Controls.Add(Label5)
		Me.Controls.Add(Label6)
		Me.Controls.Add(Label7)
		Me.Controls.Add(Label8)
		Me.Controls.Add(Shape8)
		Me.Controls.Add(Shape9)
		Me.Controls.Add(Line7)
		Me.Controls.Add(Shape10)
		Me.Controls.Add(Shape11)
		Me.Controls.Add(lblCurrAdd)
		Me.Controls.Add(lblCurrSub)
		Me.Controls.Add(Shape12)
		Me.Controls.Add(Shape13)
		Me.Controls.Add(Label9)
		Me.Controls.Add(Label10)
		Me.Controls.Add(Label11)
		Me.Controls.Add(Label12)
		Me.Controls.Add(Label13)
		Me.Controls.Add(Label14)
		Me.Controls.Add(Label15)
		Me.Controls.Add(Label17)
		Me.Controls.Add(Label20)
		Me.Controls.Add(Label23)
		Me.Controls.Add(Image2)
		Me.Controls.Add(Image4)
		CType(Me.grdCurrSub, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.grdCurrAdd, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.grdSub, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.grdAdd, System.ComponentModel.ISupportInitialize).EndInit()
	End Sub
End Class
