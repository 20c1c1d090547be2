Partial Class frmEmployDet
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmployDet))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdDelete_subtraction = New System.Windows.Forms.Button()
		Me.cmdDelete_Addition = New System.Windows.Forms.Button()
		Me.cmdLinkEmpCust = New System.Windows.Forms.Button()
		Me.txtStockVal = New System.Windows.Forms.TextBox()
		Me.txtDepartment = New System.Windows.Forms.TextBox()
		Me.txtNetPay = New System.Windows.Forms.TextBox()
		Me.txtToTSub = New System.Windows.Forms.TextBox()
		Me.txtToTAdd = New System.Windows.Forms.TextBox()
		Me.txtGPay = New System.Windows.Forms.TextBox()
		Me.Command1 = New System.Windows.Forms.Button()
		Me.cmdBM = New System.Windows.Forms.Button()
		Me.cmdAdd_Subtraction = New System.Windows.Forms.Button()
		Me.cmdAdd_Addition = New System.Windows.Forms.Button()
		Me.grdAdd = New AxMSFlexGridLib.AxMSFlexGrid()
		Me.txtPay = New System.Windows.Forms.TextBox()
		Me.txtInterval = New System.Windows.Forms.TextBox()
		Me.txtLeave = New System.Windows.Forms.TextBox()
		Me.txtSLeave = New System.Windows.Forms.TextBox()
		Me.txtAccNo = New System.Windows.Forms.TextBox()
		Me.txtAccName = New System.Windows.Forms.TextBox()
		Me.txtBankCode = New System.Windows.Forms.TextBox()
		Me.txtDateResigned = New System.Windows.Forms.TextBox()
		Me.txtPersonID = New System.Windows.Forms.TextBox()
		Me.dtpDateEmployed = New AxMSComCtl2.AxDTPicker()
		Me.txtAddrCode = New System.Windows.Forms.TextBox()
		Me.txtAddress03 = New System.Windows.Forms.TextBox()
		Me.txtAddress02 = New System.Windows.Forms.TextBox()
		Me.txtLoan = New System.Windows.Forms.TextBox()
		Me.txtAddress01 = New System.Windows.Forms.TextBox()
		Me.txtChildren = New System.Windows.Forms.TextBox()
		Me.txtRace = New System.Windows.Forms.TextBox()
		Me.txtBankName = New System.Windows.Forms.TextBox()
		Me.txtSex = New System.Windows.Forms.TextBox()
		Me.txtMStatus = New System.Windows.Forms.TextBox()
		Me.txtDateEmployed = New System.Windows.Forms.TextBox()
		Me.chkStatus = New System.Windows.Forms.CheckBox()
		Me.txtTel = New System.Windows.Forms.TextBox()
		Me.txtIDNO = New System.Windows.Forms.TextBox()
		Me.txtLastName = New System.Windows.Forms.TextBox()
		Me.txtCell = New System.Windows.Forms.TextBox()
		Me.txtPosition = New System.Windows.Forms.TextBox()
		Me.txtFirstName = New System.Windows.Forms.TextBox()
		Me.dtpDateResigned = New AxMSComCtl2.AxDTPicker()
		Me.cboSex = New System.Windows.Forms.ComboBox()
		Me.cboRace = New System.Windows.Forms.ComboBox()
		Me.cboMStatus = New System.Windows.Forms.ComboBox()
		Me.cboChildren = New System.Windows.Forms.ComboBox()
		Me.cboInterval = New System.Windows.Forms.ComboBox()
		Me.grdSub = New AxMSFlexGridLib.AxMSFlexGrid()
		Me.cboDepartment = New System.Windows.Forms.ComboBox()
		Me.grdWages = New AxMSFlexGridLib.AxMSFlexGrid()
		Me.Label27 = New System.Windows.Forms.Label()
		Me.Label25 = New System.Windows.Forms.Label()
		Me.Shape18 = New System.Windows.Forms.Label()
		Me.Shape17 = New System.Windows.Forms.Label()
		Me.Label24 = New System.Windows.Forms.Label()
		Me.Shape16 = New System.Windows.Forms.Label()
		Me.lblDeduction = New System.Windows.Forms.Label()
		Me.lblAddition = New System.Windows.Forms.Label()
		Me.Label22 = New System.Windows.Forms.Label()
		Me.Label21 = New System.Windows.Forms.Label()
		Me.Label19 = New System.Windows.Forms.Label()
		Me.Label16 = New System.Windows.Forms.Label()
		Me.Shape15 = New System.Windows.Forms.Label()
		Me.Shape14 = New System.Windows.Forms.Label()
		Me.Line3 = New System.Windows.Forms.Label()
		Me.Shape13 = New System.Windows.Forms.Label()
		Me.Label13 = New System.Windows.Forms.Label()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.Shape12 = New System.Windows.Forms.Label()
		Me.Shape11 = New System.Windows.Forms.Label()
		Me.Shape10 = New System.Windows.Forms.Label()
		Me.Label35 = New System.Windows.Forms.Label()
		Me.Label34 = New System.Windows.Forms.Label()
		Me.Label26 = New System.Windows.Forms.Label()
		Me.Label23 = New System.Windows.Forms.Label()
		Me.Shape9 = New System.Windows.Forms.Label()
		Me.Shape8 = New System.Windows.Forms.Label()
		Me.Shape7 = New System.Windows.Forms.Label()
		Me.Shape6 = New System.Windows.Forms.Label()
		Me.Shape5 = New System.Windows.Forms.Label()
		Me.Shape4 = New System.Windows.Forms.Label()
		Me.Shape3 = New System.Windows.Forms.Label()
		Me.Shape2 = New System.Windows.Forms.Label()
		Me.Shape1 = New System.Windows.Forms.Label()
		Me.Label33 = New System.Windows.Forms.Label()
		Me.Label32 = New System.Windows.Forms.Label()
		Me.Label31 = New System.Windows.Forms.Label()
		Me.Label30 = New System.Windows.Forms.Label()
		Me.Label29 = New System.Windows.Forms.Label()
		Me.Label20 = New System.Windows.Forms.Label()
		Me.Label18 = New System.Windows.Forms.Label()
		Me.Label17 = New System.Windows.Forms.Label()
		Me.Label15 = New System.Windows.Forms.Label()
		Me.Label14 = New System.Windows.Forms.Label()
		Me.Label12 = New System.Windows.Forms.Label()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.Line2 = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.lblname = New System.Windows.Forms.Label()
		Me.Image3 = New System.Windows.Forms.PictureBox()
		Me.Image2 = New System.Windows.Forms.PictureBox()
		Me.Image4 = New System.Windows.Forms.PictureBox()
		Me.Line6 = New System.Windows.Forms.Label()
		Me.Line4 = New System.Windows.Forms.Label()
		Me.Line1 = New System.Windows.Forms.Label()
		Me.Line5 = New System.Windows.Forms.Label()
		CType(Me.grdAdd, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.dtpDateEmployed, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.dtpDateResigned, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.grdSub, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.grdWages, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Image3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Image4, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdDelete_subtraction
		'
		Me.cmdDelete_subtraction.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDelete_subtraction.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDelete_subtraction.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdDelete_subtraction.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDelete_subtraction.Location = New System.Drawing.Point(427, 311)
		Me.cmdDelete_subtraction.Name = "cmdDelete_subtraction"
		Me.cmdDelete_subtraction.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDelete_subtraction.Size = New System.Drawing.Size(37, 19)
		Me.cmdDelete_subtraction.TabIndex = 87
		Me.cmdDelete_subtraction.Text = "Del"
		Me.cmdDelete_subtraction.UseVisualStyleBackColor = False
		'
		'cmdDelete_Addition
		'
		Me.cmdDelete_Addition.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDelete_Addition.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDelete_Addition.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdDelete_Addition.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDelete_Addition.Location = New System.Drawing.Point(190, 311)
		Me.cmdDelete_Addition.Name = "cmdDelete_Addition"
		Me.cmdDelete_Addition.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDelete_Addition.Size = New System.Drawing.Size(37, 19)
		Me.cmdDelete_Addition.TabIndex = 86
		Me.cmdDelete_Addition.Text = "Del"
		Me.cmdDelete_Addition.UseVisualStyleBackColor = False
		'
		'cmdLinkEmpCust
		'
		Me.cmdLinkEmpCust.BackColor = System.Drawing.SystemColors.Control
		Me.cmdLinkEmpCust.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdLinkEmpCust.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdLinkEmpCust.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdLinkEmpCust.Location = New System.Drawing.Point(727, 352)
		Me.cmdLinkEmpCust.Name = "cmdLinkEmpCust"
		Me.cmdLinkEmpCust.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdLinkEmpCust.Size = New System.Drawing.Size(170, 24)
		Me.cmdLinkEmpCust.TabIndex = 83
		Me.cmdLinkEmpCust.Text = "Link Employee to Debtor on 4POS"
		Me.cmdLinkEmpCust.UseVisualStyleBackColor = False
		'
		'txtStockVal
		'
		Me.txtStockVal.AcceptsReturn = True
		Me.txtStockVal.BackColor = System.Drawing.SystemColors.Window
		Me.txtStockVal.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtStockVal.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtStockVal.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtStockVal.Location = New System.Drawing.Point(585, 351)
		Me.txtStockVal.MaxLength = 0
		Me.txtStockVal.Name = "txtStockVal"
		Me.txtStockVal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtStockVal.Size = New System.Drawing.Size(121, 19)
		Me.txtStockVal.TabIndex = 81
		'
		'txtDepartment
		'
		Me.txtDepartment.AcceptsReturn = True
		Me.txtDepartment.BackColor = System.Drawing.SystemColors.Window
		Me.txtDepartment.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDepartment.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDepartment.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDepartment.Location = New System.Drawing.Point(107, 268)
		Me.txtDepartment.MaxLength = 0
		Me.txtDepartment.Name = "txtDepartment"
		Me.txtDepartment.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDepartment.Size = New System.Drawing.Size(245, 19)
		Me.txtDepartment.TabIndex = 79
		'
		'txtNetPay
		'
		Me.txtNetPay.AcceptsReturn = True
		Me.txtNetPay.BackColor = System.Drawing.SystemColors.Window
		Me.txtNetPay.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNetPay.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNetPay.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNetPay.Location = New System.Drawing.Point(585, 545)
		Me.txtNetPay.MaxLength = 0
		Me.txtNetPay.Name = "txtNetPay"
		Me.txtNetPay.ReadOnly = True
		Me.txtNetPay.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNetPay.Size = New System.Drawing.Size(121, 19)
		Me.txtNetPay.TabIndex = 75
		'
		'txtToTSub
		'
		Me.txtToTSub.AcceptsReturn = True
		Me.txtToTSub.BackColor = System.Drawing.SystemColors.Window
		Me.txtToTSub.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtToTSub.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtToTSub.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtToTSub.Location = New System.Drawing.Point(586, 525)
		Me.txtToTSub.MaxLength = 0
		Me.txtToTSub.Name = "txtToTSub"
		Me.txtToTSub.ReadOnly = True
		Me.txtToTSub.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtToTSub.Size = New System.Drawing.Size(121, 19)
		Me.txtToTSub.TabIndex = 74
		'
		'txtToTAdd
		'
		Me.txtToTAdd.AcceptsReturn = True
		Me.txtToTAdd.BackColor = System.Drawing.SystemColors.Window
		Me.txtToTAdd.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtToTAdd.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtToTAdd.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtToTAdd.Location = New System.Drawing.Point(585, 505)
		Me.txtToTAdd.MaxLength = 0
		Me.txtToTAdd.Name = "txtToTAdd"
		Me.txtToTAdd.ReadOnly = True
		Me.txtToTAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtToTAdd.Size = New System.Drawing.Size(121, 19)
		Me.txtToTAdd.TabIndex = 73
		'
		'txtGPay
		'
		Me.txtGPay.AcceptsReturn = True
		Me.txtGPay.BackColor = System.Drawing.SystemColors.Window
		Me.txtGPay.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtGPay.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtGPay.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtGPay.Location = New System.Drawing.Point(585, 485)
		Me.txtGPay.MaxLength = 0
		Me.txtGPay.Name = "txtGPay"
		Me.txtGPay.ReadOnly = True
		Me.txtGPay.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtGPay.Size = New System.Drawing.Size(121, 19)
		Me.txtGPay.TabIndex = 72
		'
		'Command1
		'
		Me.Command1.BackColor = System.Drawing.Color.White
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
		Me.Command1.Location = New System.Drawing.Point(881, 509)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(81, 62)
		Me.Command1.TabIndex = 67
		Me.Command1.Text = "&Calcutate Renumiration"
		Me.Command1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.Command1.UseVisualStyleBackColor = False
		'
		'cmdBM
		'
		Me.cmdBM.BackColor = System.Drawing.Color.White
		Me.cmdBM.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdBM.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdBM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdBM.Image = CType(resources.GetObject("cmdBM.Image"), System.Drawing.Image)
		Me.cmdBM.Location = New System.Drawing.Point(727, 514)
		Me.cmdBM.Name = "cmdBM"
		Me.cmdBM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdBM.Size = New System.Drawing.Size(80, 57)
		Me.cmdBM.TabIndex = 66
		Me.cmdBM.Text = "&Back To Main"
		Me.cmdBM.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmdBM.UseVisualStyleBackColor = False
		'
		'cmdAdd_Subtraction
		'
		Me.cmdAdd_Subtraction.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAdd_Subtraction.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAdd_Subtraction.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAdd_Subtraction.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAdd_Subtraction.Location = New System.Drawing.Point(387, 311)
		Me.cmdAdd_Subtraction.Name = "cmdAdd_Subtraction"
		Me.cmdAdd_Subtraction.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAdd_Subtraction.Size = New System.Drawing.Size(37, 19)
		Me.cmdAdd_Subtraction.TabIndex = 65
		Me.cmdAdd_Subtraction.Text = "Add"
		Me.cmdAdd_Subtraction.UseVisualStyleBackColor = False
		'
		'cmdAdd_Addition
		'
		Me.cmdAdd_Addition.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAdd_Addition.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAdd_Addition.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAdd_Addition.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAdd_Addition.Location = New System.Drawing.Point(148, 311)
		Me.cmdAdd_Addition.Name = "cmdAdd_Addition"
		Me.cmdAdd_Addition.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAdd_Addition.Size = New System.Drawing.Size(37, 19)
		Me.cmdAdd_Addition.TabIndex = 64
		Me.cmdAdd_Addition.Text = "Add"
		Me.cmdAdd_Addition.UseVisualStyleBackColor = False
		'
		'grdAdd
		'
		Me.grdAdd.Location = New System.Drawing.Point(6, 339)
		Me.grdAdd.Name = "grdAdd"
		Me.grdAdd.OcxState = CType(resources.GetObject("grdAdd.OcxState"), System.Windows.Forms.AxHost.State)
		Me.grdAdd.Size = New System.Drawing.Size(225, 209)
		Me.grdAdd.TabIndex = 62
		'
		'txtPay
		'
		Me.txtPay.AcceptsReturn = True
		Me.txtPay.BackColor = System.Drawing.SystemColors.Window
		Me.txtPay.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPay.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPay.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPay.Location = New System.Drawing.Point(585, 385)
		Me.txtPay.MaxLength = 0
		Me.txtPay.Name = "txtPay"
		Me.txtPay.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPay.Size = New System.Drawing.Size(121, 19)
		Me.txtPay.TabIndex = 23
		'
		'txtInterval
		'
		Me.txtInterval.AcceptsReturn = True
		Me.txtInterval.BackColor = System.Drawing.SystemColors.Window
		Me.txtInterval.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInterval.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInterval.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInterval.Location = New System.Drawing.Point(585, 407)
		Me.txtInterval.MaxLength = 0
		Me.txtInterval.Name = "txtInterval"
		Me.txtInterval.ReadOnly = True
		Me.txtInterval.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInterval.Size = New System.Drawing.Size(102, 19)
		Me.txtInterval.TabIndex = 27
		Me.txtInterval.TabStop = False
		'
		'txtLeave
		'
		Me.txtLeave.AcceptsReturn = True
		Me.txtLeave.BackColor = System.Drawing.SystemColors.Window
		Me.txtLeave.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLeave.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLeave.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLeave.Location = New System.Drawing.Point(585, 428)
		Me.txtLeave.MaxLength = 0
		Me.txtLeave.Name = "txtLeave"
		Me.txtLeave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLeave.Size = New System.Drawing.Size(121, 19)
		Me.txtLeave.TabIndex = 25
		'
		'txtSLeave
		'
		Me.txtSLeave.AcceptsReturn = True
		Me.txtSLeave.BackColor = System.Drawing.SystemColors.Window
		Me.txtSLeave.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSLeave.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSLeave.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSLeave.Location = New System.Drawing.Point(585, 449)
		Me.txtSLeave.MaxLength = 0
		Me.txtSLeave.Name = "txtSLeave"
		Me.txtSLeave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSLeave.Size = New System.Drawing.Size(121, 19)
		Me.txtSLeave.TabIndex = 26
		'
		'txtAccNo
		'
		Me.txtAccNo.AcceptsReturn = True
		Me.txtAccNo.BackColor = System.Drawing.SystemColors.Window
		Me.txtAccNo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtAccNo.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAccNo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAccNo.Location = New System.Drawing.Point(584, 136)
		Me.txtAccNo.MaxLength = 0
		Me.txtAccNo.Name = "txtAccNo"
		Me.txtAccNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAccNo.Size = New System.Drawing.Size(121, 19)
		Me.txtAccNo.TabIndex = 14
		'
		'txtAccName
		'
		Me.txtAccName.AcceptsReturn = True
		Me.txtAccName.BackColor = System.Drawing.SystemColors.Window
		Me.txtAccName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtAccName.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAccName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAccName.Location = New System.Drawing.Point(584, 114)
		Me.txtAccName.MaxLength = 0
		Me.txtAccName.Name = "txtAccName"
		Me.txtAccName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAccName.Size = New System.Drawing.Size(121, 19)
		Me.txtAccName.TabIndex = 13
		'
		'txtBankCode
		'
		Me.txtBankCode.AcceptsReturn = True
		Me.txtBankCode.BackColor = System.Drawing.SystemColors.Window
		Me.txtBankCode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtBankCode.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBankCode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBankCode.Location = New System.Drawing.Point(584, 93)
		Me.txtBankCode.MaxLength = 0
		Me.txtBankCode.Name = "txtBankCode"
		Me.txtBankCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtBankCode.Size = New System.Drawing.Size(121, 19)
		Me.txtBankCode.TabIndex = 12
		'
		'txtDateResigned
		'
		Me.txtDateResigned.AcceptsReturn = True
		Me.txtDateResigned.BackColor = System.Drawing.SystemColors.Window
		Me.txtDateResigned.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDateResigned.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDateResigned.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDateResigned.Location = New System.Drawing.Point(148, 231)
		Me.txtDateResigned.MaxLength = 0
		Me.txtDateResigned.Name = "txtDateResigned"
		Me.txtDateResigned.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDateResigned.Size = New System.Drawing.Size(91, 19)
		Me.txtDateResigned.TabIndex = 51
		'
		'txtPersonID
		'
		Me.txtPersonID.AcceptsReturn = True
		Me.txtPersonID.BackColor = System.Drawing.SystemColors.Window
		Me.txtPersonID.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPersonID.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPersonID.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPersonID.Location = New System.Drawing.Point(578, 30)
		Me.txtPersonID.MaxLength = 0
		Me.txtPersonID.Name = "txtPersonID"
		Me.txtPersonID.ReadOnly = True
		Me.txtPersonID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPersonID.Size = New System.Drawing.Size(105, 19)
		Me.txtPersonID.TabIndex = 0
		'
		'dtpDateEmployed
		'
		Me.dtpDateEmployed.Location = New System.Drawing.Point(112, 231)
		Me.dtpDateEmployed.Name = "dtpDateEmployed"
		Me.dtpDateEmployed.OcxState = CType(resources.GetObject("dtpDateEmployed.OcxState"), System.Windows.Forms.AxHost.State)
		Me.dtpDateEmployed.Size = New System.Drawing.Size(20, 19)
		Me.dtpDateEmployed.TabIndex = 19
		'
		'txtAddrCode
		'
		Me.txtAddrCode.AcceptsReturn = True
		Me.txtAddrCode.BackColor = System.Drawing.SystemColors.Window
		Me.txtAddrCode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtAddrCode.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAddrCode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAddrCode.Location = New System.Drawing.Point(583, 234)
		Me.txtAddrCode.MaxLength = 0
		Me.txtAddrCode.Name = "txtAddrCode"
		Me.txtAddrCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAddrCode.Size = New System.Drawing.Size(65, 19)
		Me.txtAddrCode.TabIndex = 18
		'
		'txtAddress03
		'
		Me.txtAddress03.AcceptsReturn = True
		Me.txtAddress03.BackColor = System.Drawing.SystemColors.Window
		Me.txtAddress03.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtAddress03.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAddress03.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAddress03.Location = New System.Drawing.Point(583, 214)
		Me.txtAddress03.MaxLength = 0
		Me.txtAddress03.Name = "txtAddress03"
		Me.txtAddress03.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAddress03.Size = New System.Drawing.Size(121, 19)
		Me.txtAddress03.TabIndex = 17
		'
		'txtAddress02
		'
		Me.txtAddress02.AcceptsReturn = True
		Me.txtAddress02.BackColor = System.Drawing.SystemColors.Window
		Me.txtAddress02.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtAddress02.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAddress02.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAddress02.Location = New System.Drawing.Point(583, 192)
		Me.txtAddress02.MaxLength = 0
		Me.txtAddress02.Name = "txtAddress02"
		Me.txtAddress02.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAddress02.Size = New System.Drawing.Size(121, 19)
		Me.txtAddress02.TabIndex = 16
		'
		'txtLoan
		'
		Me.txtLoan.AcceptsReturn = True
		Me.txtLoan.BackColor = System.Drawing.SystemColors.Window
		Me.txtLoan.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLoan.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLoan.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLoan.Location = New System.Drawing.Point(584, 315)
		Me.txtLoan.MaxLength = 0
		Me.txtLoan.Name = "txtLoan"
		Me.txtLoan.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLoan.Size = New System.Drawing.Size(121, 19)
		Me.txtLoan.TabIndex = 22
		'
		'txtAddress01
		'
		Me.txtAddress01.AcceptsReturn = True
		Me.txtAddress01.BackColor = System.Drawing.SystemColors.Window
		Me.txtAddress01.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtAddress01.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAddress01.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAddress01.Location = New System.Drawing.Point(583, 171)
		Me.txtAddress01.MaxLength = 0
		Me.txtAddress01.Name = "txtAddress01"
		Me.txtAddress01.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAddress01.Size = New System.Drawing.Size(121, 19)
		Me.txtAddress01.TabIndex = 15
		'
		'txtChildren
		'
		Me.txtChildren.AcceptsReturn = True
		Me.txtChildren.BackColor = System.Drawing.SystemColors.Window
		Me.txtChildren.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtChildren.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtChildren.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtChildren.Location = New System.Drawing.Point(348, 167)
		Me.txtChildren.MaxLength = 0
		Me.txtChildren.Name = "txtChildren"
		Me.txtChildren.ReadOnly = True
		Me.txtChildren.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtChildren.Size = New System.Drawing.Size(59, 19)
		Me.txtChildren.TabIndex = 45
		Me.txtChildren.TabStop = False
		'
		'txtRace
		'
		Me.txtRace.AcceptsReturn = True
		Me.txtRace.BackColor = System.Drawing.SystemColors.Window
		Me.txtRace.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRace.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRace.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRace.Location = New System.Drawing.Point(116, 167)
		Me.txtRace.MaxLength = 0
		Me.txtRace.Name = "txtRace"
		Me.txtRace.ReadOnly = True
		Me.txtRace.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRace.Size = New System.Drawing.Size(80, 19)
		Me.txtRace.TabIndex = 43
		Me.txtRace.TabStop = False
		'
		'txtBankName
		'
		Me.txtBankName.AcceptsReturn = True
		Me.txtBankName.BackColor = System.Drawing.SystemColors.Window
		Me.txtBankName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtBankName.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBankName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBankName.Location = New System.Drawing.Point(584, 72)
		Me.txtBankName.MaxLength = 0
		Me.txtBankName.Name = "txtBankName"
		Me.txtBankName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtBankName.Size = New System.Drawing.Size(121, 19)
		Me.txtBankName.TabIndex = 11
		'
		'txtSex
		'
		Me.txtSex.AcceptsReturn = True
		Me.txtSex.BackColor = System.Drawing.SystemColors.Window
		Me.txtSex.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSex.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSex.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSex.Location = New System.Drawing.Point(18, 167)
		Me.txtSex.MaxLength = 0
		Me.txtSex.Name = "txtSex"
		Me.txtSex.ReadOnly = True
		Me.txtSex.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSex.Size = New System.Drawing.Size(58, 19)
		Me.txtSex.TabIndex = 40
		Me.txtSex.TabStop = False
		'
		'txtMStatus
		'
		Me.txtMStatus.AcceptsReturn = True
		Me.txtMStatus.BackColor = System.Drawing.SystemColors.Window
		Me.txtMStatus.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtMStatus.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtMStatus.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtMStatus.Location = New System.Drawing.Point(236, 167)
		Me.txtMStatus.MaxLength = 0
		Me.txtMStatus.Name = "txtMStatus"
		Me.txtMStatus.ReadOnly = True
		Me.txtMStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtMStatus.Size = New System.Drawing.Size(79, 19)
		Me.txtMStatus.TabIndex = 38
		Me.txtMStatus.TabStop = False
		'
		'txtDateEmployed
		'
		Me.txtDateEmployed.AcceptsReturn = True
		Me.txtDateEmployed.BackColor = System.Drawing.SystemColors.Window
		Me.txtDateEmployed.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDateEmployed.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDateEmployed.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDateEmployed.Location = New System.Drawing.Point(21, 231)
		Me.txtDateEmployed.MaxLength = 0
		Me.txtDateEmployed.Name = "txtDateEmployed"
		Me.txtDateEmployed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDateEmployed.Size = New System.Drawing.Size(91, 19)
		Me.txtDateEmployed.TabIndex = 36
		'
		'chkStatus
		'
		Me.chkStatus.BackColor = System.Drawing.SystemColors.Control
		Me.chkStatus.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkStatus.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkStatus.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkStatus.Location = New System.Drawing.Point(274, 233)
		Me.chkStatus.Name = "chkStatus"
		Me.chkStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkStatus.Size = New System.Drawing.Size(15, 13)
		Me.chkStatus.TabIndex = 21
		Me.chkStatus.Text = "Check1"
		Me.chkStatus.UseVisualStyleBackColor = False
		'
		'txtTel
		'
		Me.txtTel.AcceptsReturn = True
		Me.txtTel.BackColor = System.Drawing.SystemColors.Window
		Me.txtTel.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTel.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTel.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTel.Location = New System.Drawing.Point(321, 116)
		Me.txtTel.MaxLength = 0
		Me.txtTel.Name = "txtTel"
		Me.txtTel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTel.Size = New System.Drawing.Size(121, 19)
		Me.txtTel.TabIndex = 6
		'
		'txtIDNO
		'
		Me.txtIDNO.AcceptsReturn = True
		Me.txtIDNO.BackColor = System.Drawing.SystemColors.Window
		Me.txtIDNO.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtIDNO.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtIDNO.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtIDNO.Location = New System.Drawing.Point(321, 92)
		Me.txtIDNO.MaxLength = 0
		Me.txtIDNO.Name = "txtIDNO"
		Me.txtIDNO.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtIDNO.Size = New System.Drawing.Size(121, 19)
		Me.txtIDNO.TabIndex = 4
		'
		'txtLastName
		'
		Me.txtLastName.AcceptsReturn = True
		Me.txtLastName.BackColor = System.Drawing.SystemColors.Window
		Me.txtLastName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLastName.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLastName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLastName.Location = New System.Drawing.Point(321, 68)
		Me.txtLastName.MaxLength = 0
		Me.txtLastName.Name = "txtLastName"
		Me.txtLastName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLastName.Size = New System.Drawing.Size(121, 19)
		Me.txtLastName.TabIndex = 2
		'
		'txtCell
		'
		Me.txtCell.AcceptsReturn = True
		Me.txtCell.BackColor = System.Drawing.SystemColors.Window
		Me.txtCell.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCell.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCell.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCell.Location = New System.Drawing.Point(87, 117)
		Me.txtCell.MaxLength = 0
		Me.txtCell.Name = "txtCell"
		Me.txtCell.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCell.Size = New System.Drawing.Size(121, 19)
		Me.txtCell.TabIndex = 5
		'
		'txtPosition
		'
		Me.txtPosition.AcceptsReturn = True
		Me.txtPosition.BackColor = System.Drawing.SystemColors.Window
		Me.txtPosition.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPosition.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPosition.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPosition.Location = New System.Drawing.Point(87, 93)
		Me.txtPosition.MaxLength = 0
		Me.txtPosition.Name = "txtPosition"
		Me.txtPosition.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPosition.Size = New System.Drawing.Size(121, 19)
		Me.txtPosition.TabIndex = 3
		'
		'txtFirstName
		'
		Me.txtFirstName.AcceptsReturn = True
		Me.txtFirstName.BackColor = System.Drawing.SystemColors.Window
		Me.txtFirstName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFirstName.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFirstName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFirstName.Location = New System.Drawing.Point(87, 68)
		Me.txtFirstName.MaxLength = 0
		Me.txtFirstName.Name = "txtFirstName"
		Me.txtFirstName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFirstName.Size = New System.Drawing.Size(121, 19)
		Me.txtFirstName.TabIndex = 1
		'
		'dtpDateResigned
		'
		Me.dtpDateResigned.Location = New System.Drawing.Point(239, 231)
		Me.dtpDateResigned.Name = "dtpDateResigned"
		Me.dtpDateResigned.OcxState = CType(resources.GetObject("dtpDateResigned.OcxState"), System.Windows.Forms.AxHost.State)
		Me.dtpDateResigned.Size = New System.Drawing.Size(22, 19)
		Me.dtpDateResigned.TabIndex = 20
		'
		'cboSex
		'
		Me.cboSex.BackColor = System.Drawing.SystemColors.Window
		Me.cboSex.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboSex.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboSex.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboSex.Items.AddRange(New Object() {"Male", "Female"})
		Me.cboSex.Location = New System.Drawing.Point(18, 166)
		Me.cboSex.Name = "cboSex"
		Me.cboSex.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboSex.Size = New System.Drawing.Size(78, 22)
		Me.cboSex.TabIndex = 7
		Me.cboSex.Text = "Combo1"
		'
		'cboRace
		'
		Me.cboRace.BackColor = System.Drawing.SystemColors.Window
		Me.cboRace.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboRace.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboRace.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboRace.Location = New System.Drawing.Point(116, 166)
		Me.cboRace.Name = "cboRace"
		Me.cboRace.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboRace.Size = New System.Drawing.Size(99, 22)
		Me.cboRace.TabIndex = 8
		'
		'cboMStatus
		'
		Me.cboMStatus.BackColor = System.Drawing.SystemColors.Window
		Me.cboMStatus.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboMStatus.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboMStatus.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboMStatus.Location = New System.Drawing.Point(233, 166)
		Me.cboMStatus.Name = "cboMStatus"
		Me.cboMStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboMStatus.Size = New System.Drawing.Size(100, 22)
		Me.cboMStatus.TabIndex = 9
		'
		'cboChildren
		'
		Me.cboChildren.BackColor = System.Drawing.SystemColors.Window
		Me.cboChildren.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboChildren.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboChildren.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboChildren.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13"})
		Me.cboChildren.Location = New System.Drawing.Point(348, 166)
		Me.cboChildren.Name = "cboChildren"
		Me.cboChildren.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboChildren.Size = New System.Drawing.Size(79, 22)
		Me.cboChildren.TabIndex = 10
		Me.cboChildren.Text = "Combo1"
		'
		'cboInterval
		'
		Me.cboInterval.BackColor = System.Drawing.SystemColors.Window
		Me.cboInterval.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboInterval.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboInterval.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboInterval.Items.AddRange(New Object() {"Weekly", "Monthly"})
		Me.cboInterval.Location = New System.Drawing.Point(585, 406)
		Me.cboInterval.Name = "cboInterval"
		Me.cboInterval.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboInterval.Size = New System.Drawing.Size(121, 22)
		Me.cboInterval.TabIndex = 24
		Me.cboInterval.Text = "Combo1"
		'
		'grdSub
		'
		Me.grdSub.Location = New System.Drawing.Point(243, 340)
		Me.grdSub.Name = "grdSub"
		Me.grdSub.OcxState = CType(resources.GetObject("grdSub.OcxState"), System.Windows.Forms.AxHost.State)
		Me.grdSub.Size = New System.Drawing.Size(225, 209)
		Me.grdSub.TabIndex = 63
		'
		'cboDepartment
		'
		Me.cboDepartment.BackColor = System.Drawing.SystemColors.Window
		Me.cboDepartment.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboDepartment.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboDepartment.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboDepartment.Location = New System.Drawing.Point(107, 267)
		Me.cboDepartment.Name = "cboDepartment"
		Me.cboDepartment.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboDepartment.Size = New System.Drawing.Size(264, 22)
		Me.cboDepartment.TabIndex = 80
		Me.cboDepartment.Text = "Combo1"
		'
		'grdWages
		'
		Me.grdWages.Location = New System.Drawing.Point(727, 87)
		Me.grdWages.Name = "grdWages"
		Me.grdWages.OcxState = CType(resources.GetObject("grdWages.OcxState"), System.Windows.Forms.AxHost.State)
		Me.grdWages.Size = New System.Drawing.Size(240, 164)
		Me.grdWages.TabIndex = 84
		'
		'Label27
		'
		Me.Label27.BackColor = System.Drawing.Color.Transparent
		Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label27.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label27.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label27.Location = New System.Drawing.Point(728, 68)
		Me.Label27.Name = "Label27"
		Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label27.Size = New System.Drawing.Size(115, 20)
		Me.Label27.TabIndex = 85
		Me.Label27.Text = "Wage History"
		'
		'Label25
		'
		Me.Label25.BackColor = System.Drawing.Color.Transparent
		Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label25.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label25.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label25.Location = New System.Drawing.Point(494, 352)
		Me.Label25.Name = "Label25"
		Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label25.Size = New System.Drawing.Size(85, 16)
		Me.Label25.TabIndex = 82
		Me.Label25.Text = "Stock Owe"
		'
		'Shape18
		'
		Me.Shape18.BackColor = System.Drawing.Color.Transparent
		Me.Shape18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape18.Location = New System.Drawing.Point(490, 346)
		Me.Shape18.Name = "Shape18"
		Me.Shape18.Size = New System.Drawing.Size(222, 30)
		Me.Shape18.TabIndex = 88
		'
		'Shape17
		'
		Me.Shape17.BackColor = System.Drawing.Color.Transparent
		Me.Shape17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape17.Location = New System.Drawing.Point(579, 346)
		Me.Shape17.Name = "Shape17"
		Me.Shape17.Size = New System.Drawing.Size(132, 30)
		Me.Shape17.TabIndex = 89
		'
		'Label24
		'
		Me.Label24.BackColor = System.Drawing.Color.Transparent
		Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label24.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label24.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label24.Location = New System.Drawing.Point(22, 267)
		Me.Label24.Name = "Label24"
		Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label24.Size = New System.Drawing.Size(104, 20)
		Me.Label24.TabIndex = 78
		Me.Label24.Text = "Department"
		'
		'Shape16
		'
		Me.Shape16.BackColor = System.Drawing.Color.Transparent
		Me.Shape16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape16.Location = New System.Drawing.Point(12, 262)
		Me.Shape16.Name = "Shape16"
		Me.Shape16.Size = New System.Drawing.Size(430, 31)
		Me.Shape16.TabIndex = 90
		'
		'lblDeduction
		'
		Me.lblDeduction.BackColor = System.Drawing.Color.Transparent
		Me.lblDeduction.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDeduction.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDeduction.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.lblDeduction.Location = New System.Drawing.Point(248, 558)
		Me.lblDeduction.Name = "lblDeduction"
		Me.lblDeduction.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDeduction.Size = New System.Drawing.Size(218, 20)
		Me.lblDeduction.TabIndex = 77
		Me.lblDeduction.Text = "Tot Deduction: "
		Me.lblDeduction.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblAddition
		'
		Me.lblAddition.BackColor = System.Drawing.Color.Transparent
		Me.lblAddition.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAddition.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAddition.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.lblAddition.Location = New System.Drawing.Point(7, 556)
		Me.lblAddition.Name = "lblAddition"
		Me.lblAddition.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAddition.Size = New System.Drawing.Size(220, 20)
		Me.lblAddition.TabIndex = 76
		Me.lblAddition.Text = "Tot Addition: "
		Me.lblAddition.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label22
		'
		Me.Label22.BackColor = System.Drawing.Color.Transparent
		Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label22.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label22.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label22.Location = New System.Drawing.Point(495, 545)
		Me.Label22.Name = "Label22"
		Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label22.Size = New System.Drawing.Size(81, 20)
		Me.Label22.TabIndex = 71
		Me.Label22.Text = "Net Pay"
		'
		'Label21
		'
		Me.Label21.BackColor = System.Drawing.Color.Transparent
		Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label21.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label21.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label21.Location = New System.Drawing.Point(496, 525)
		Me.Label21.Name = "Label21"
		Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label21.Size = New System.Drawing.Size(78, 20)
		Me.Label21.TabIndex = 70
		Me.Label21.Text = "Tot Deduct"
		'
		'Label19
		'
		Me.Label19.BackColor = System.Drawing.Color.Transparent
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label19.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label19.Location = New System.Drawing.Point(495, 506)
		Me.Label19.Name = "Label19"
		Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label19.Size = New System.Drawing.Size(85, 20)
		Me.Label19.TabIndex = 69
		Me.Label19.Text = "Tot Addition"
		'
		'Label16
		'
		Me.Label16.BackColor = System.Drawing.Color.Transparent
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label16.Location = New System.Drawing.Point(495, 486)
		Me.Label16.Name = "Label16"
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.Size = New System.Drawing.Size(77, 20)
		Me.Label16.TabIndex = 68
		Me.Label16.Text = "Gross Pay"
		'
		'Shape15
		'
		Me.Shape15.BackColor = System.Drawing.Color.Transparent
		Me.Shape15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape15.Location = New System.Drawing.Point(490, 480)
		Me.Shape15.Name = "Shape15"
		Me.Shape15.Size = New System.Drawing.Size(222, 92)
		Me.Shape15.TabIndex = 91
		'
		'Shape14
		'
		Me.Shape14.BackColor = System.Drawing.Color.Transparent
		Me.Shape14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape14.Location = New System.Drawing.Point(580, 480)
		Me.Shape14.Name = "Shape14"
		Me.Shape14.Size = New System.Drawing.Size(132, 92)
		Me.Shape14.TabIndex = 92
		'
		'Line3
		'
		Me.Line3.BackColor = System.Drawing.Color.Red
		Me.Line3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line3.ForeColor = System.Drawing.Color.Black
		Me.Line3.Location = New System.Drawing.Point(719, 56)
		Me.Line3.Name = "Line3"
		Me.Line3.Size = New System.Drawing.Size(2, 524)
		Me.Line3.TabIndex = 93
		Me.Line3.Text = "Line3"
		'
		'Shape13
		'
		Me.Shape13.BackColor = System.Drawing.Color.Transparent
		Me.Shape13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape13.Location = New System.Drawing.Point(12, 202)
		Me.Shape13.Name = "Shape13"
		Me.Shape13.Size = New System.Drawing.Size(430, 55)
		Me.Shape13.TabIndex = 94
		'
		'Label13
		'
		Me.Label13.BackColor = System.Drawing.Color.Transparent
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label13.Location = New System.Drawing.Point(244, 312)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(78, 20)
		Me.Label13.TabIndex = 61
		Me.Label13.Text = "Deductions"
		'
		'Label10
		'
		Me.Label10.BackColor = System.Drawing.Color.Transparent
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label10.Location = New System.Drawing.Point(11, 312)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(83, 17)
		Me.Label10.TabIndex = 60
		Me.Label10.Text = "Addition"
		'
		'Shape12
		'
		Me.Shape12.BackColor = System.Drawing.Color.Transparent
		Me.Shape12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape12.Location = New System.Drawing.Point(0, 308)
		Me.Shape12.Name = "Shape12"
		Me.Shape12.Size = New System.Drawing.Size(476, 26)
		Me.Shape12.TabIndex = 95
		'
		'Shape11
		'
		Me.Shape11.BackColor = System.Drawing.Color.Transparent
		Me.Shape11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape11.Location = New System.Drawing.Point(1, 308)
		Me.Shape11.Name = "Shape11"
		Me.Shape11.Size = New System.Drawing.Size(476, 247)
		Me.Shape11.TabIndex = 96
		'
		'Shape10
		'
		Me.Shape10.BackColor = System.Drawing.Color.Transparent
		Me.Shape10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape10.Location = New System.Drawing.Point(237, 308)
		Me.Shape10.Name = "Shape10"
		Me.Shape10.Size = New System.Drawing.Size(239, 247)
		Me.Shape10.TabIndex = 97
		'
		'Label35
		'
		Me.Label35.BackColor = System.Drawing.Color.Transparent
		Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label35.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label35.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label35.Location = New System.Drawing.Point(494, 387)
		Me.Label35.Name = "Label35"
		Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label35.Size = New System.Drawing.Size(77, 20)
		Me.Label35.TabIndex = 59
		Me.Label35.Text = "Pay"
		'
		'Label34
		'
		Me.Label34.BackColor = System.Drawing.Color.Transparent
		Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label34.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label34.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label34.Location = New System.Drawing.Point(494, 407)
		Me.Label34.Name = "Label34"
		Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label34.Size = New System.Drawing.Size(85, 20)
		Me.Label34.TabIndex = 58
		Me.Label34.Text = "Pay Interval"
		'
		'Label26
		'
		Me.Label26.BackColor = System.Drawing.Color.Transparent
		Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label26.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label26.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label26.Location = New System.Drawing.Point(495, 427)
		Me.Label26.Name = "Label26"
		Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label26.Size = New System.Drawing.Size(78, 20)
		Me.Label26.TabIndex = 57
		Me.Label26.Text = "Leave"
		'
		'Label23
		'
		Me.Label23.BackColor = System.Drawing.Color.Transparent
		Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label23.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label23.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label23.Location = New System.Drawing.Point(494, 450)
		Me.Label23.Name = "Label23"
		Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label23.Size = New System.Drawing.Size(81, 20)
		Me.Label23.TabIndex = 56
		Me.Label23.Text = "Sick Leave"
		'
		'Shape9
		'
		Me.Shape9.BackColor = System.Drawing.Color.Transparent
		Me.Shape9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape9.Location = New System.Drawing.Point(580, 383)
		Me.Shape9.Name = "Shape9"
		Me.Shape9.Size = New System.Drawing.Size(132, 92)
		Me.Shape9.TabIndex = 98
		'
		'Shape8
		'
		Me.Shape8.BackColor = System.Drawing.Color.Transparent
		Me.Shape8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape8.Location = New System.Drawing.Point(490, 383)
		Me.Shape8.Name = "Shape8"
		Me.Shape8.Size = New System.Drawing.Size(222, 92)
		Me.Shape8.TabIndex = 99
		'
		'Shape7
		'
		Me.Shape7.BackColor = System.Drawing.Color.Transparent
		Me.Shape7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape7.Location = New System.Drawing.Point(579, 310)
		Me.Shape7.Name = "Shape7"
		Me.Shape7.Size = New System.Drawing.Size(132, 30)
		Me.Shape7.TabIndex = 100
		'
		'Shape6
		'
		Me.Shape6.BackColor = System.Drawing.Color.Transparent
		Me.Shape6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape6.Location = New System.Drawing.Point(490, 310)
		Me.Shape6.Name = "Shape6"
		Me.Shape6.Size = New System.Drawing.Size(222, 30)
		Me.Shape6.TabIndex = 101
		'
		'Shape5
		'
		Me.Shape5.BackColor = System.Drawing.Color.Transparent
		Me.Shape5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape5.Location = New System.Drawing.Point(12, 143)
		Me.Shape5.Name = "Shape5"
		Me.Shape5.Size = New System.Drawing.Size(430, 55)
		Me.Shape5.TabIndex = 102
		'
		'Shape4
		'
		Me.Shape4.BackColor = System.Drawing.Color.Transparent
		Me.Shape4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape4.Location = New System.Drawing.Point(488, 167)
		Me.Shape4.Name = "Shape4"
		Me.Shape4.Size = New System.Drawing.Size(222, 92)
		Me.Shape4.TabIndex = 103
		'
		'Shape3
		'
		Me.Shape3.BackColor = System.Drawing.Color.Transparent
		Me.Shape3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape3.Location = New System.Drawing.Point(488, 68)
		Me.Shape3.Name = "Shape3"
		Me.Shape3.Size = New System.Drawing.Size(222, 92)
		Me.Shape3.TabIndex = 104
		'
		'Shape2
		'
		Me.Shape2.BackColor = System.Drawing.Color.Transparent
		Me.Shape2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape2.Location = New System.Drawing.Point(579, 68)
		Me.Shape2.Name = "Shape2"
		Me.Shape2.Size = New System.Drawing.Size(132, 92)
		Me.Shape2.TabIndex = 105
		'
		'Shape1
		'
		Me.Shape1.BackColor = System.Drawing.Color.Transparent
		Me.Shape1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape1.Location = New System.Drawing.Point(578, 167)
		Me.Shape1.Name = "Shape1"
		Me.Shape1.Size = New System.Drawing.Size(132, 92)
		Me.Shape1.TabIndex = 106
		'
		'Label33
		'
		Me.Label33.BackColor = System.Drawing.Color.Transparent
		Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label33.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label33.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label33.Location = New System.Drawing.Point(493, 136)
		Me.Label33.Name = "Label33"
		Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label33.Size = New System.Drawing.Size(63, 20)
		Me.Label33.TabIndex = 55
		Me.Label33.Text = "Acc: No:"
		'
		'Label32
		'
		Me.Label32.BackColor = System.Drawing.Color.Transparent
		Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label32.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label32.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label32.Location = New System.Drawing.Point(494, 113)
		Me.Label32.Name = "Label32"
		Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label32.Size = New System.Drawing.Size(78, 20)
		Me.Label32.TabIndex = 54
		Me.Label32.Text = "Acc: Name"
		'
		'Label31
		'
		Me.Label31.BackColor = System.Drawing.Color.Transparent
		Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label31.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label31.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label31.Location = New System.Drawing.Point(493, 93)
		Me.Label31.Name = "Label31"
		Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label31.Size = New System.Drawing.Size(85, 20)
		Me.Label31.TabIndex = 53
		Me.Label31.Text = "Branch Code"
		'
		'Label30
		'
		Me.Label30.BackColor = System.Drawing.Color.Transparent
		Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label30.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label30.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label30.Location = New System.Drawing.Point(149, 208)
		Me.Label30.Name = "Label30"
		Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label30.Size = New System.Drawing.Size(104, 20)
		Me.Label30.TabIndex = 52
		Me.Label30.Text = "Date Resigned"
		'
		'Label29
		'
		Me.Label29.BackColor = System.Drawing.Color.Transparent
		Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label29.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label29.Location = New System.Drawing.Point(578, 12)
		Me.Label29.Name = "Label29"
		Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label29.Size = New System.Drawing.Size(128, 20)
		Me.Label29.TabIndex = 50
		Me.Label29.Text = "Employee Number"
		'
		'Label20
		'
		Me.Label20.BackColor = System.Drawing.Color.Transparent
		Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label20.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label20.Location = New System.Drawing.Point(651, 236)
		Me.Label20.Name = "Label20"
		Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label20.Size = New System.Drawing.Size(40, 20)
		Me.Label20.TabIndex = 49
		Me.Label20.Text = "Code"
		'
		'Label18
		'
		Me.Label18.BackColor = System.Drawing.Color.Transparent
		Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label18.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label18.Location = New System.Drawing.Point(494, 316)
		Me.Label18.Name = "Label18"
		Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label18.Size = New System.Drawing.Size(85, 16)
		Me.Label18.TabIndex = 48
		Me.Label18.Text = "Current Loan"
		'
		'Label17
		'
		Me.Label17.BackColor = System.Drawing.Color.Transparent
		Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label17.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label17.Location = New System.Drawing.Point(496, 171)
		Me.Label17.Name = "Label17"
		Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label17.Size = New System.Drawing.Size(59, 47)
		Me.Label17.TabIndex = 47
		Me.Label17.Text = "Address Details"
		'
		'Label15
		'
		Me.Label15.BackColor = System.Drawing.Color.Transparent
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label15.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label15.Location = New System.Drawing.Point(349, 149)
		Me.Label15.Name = "Label15"
		Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label15.Size = New System.Drawing.Size(73, 20)
		Me.Label15.TabIndex = 46
		Me.Label15.Text = "Children"
		'
		'Label14
		'
		Me.Label14.BackColor = System.Drawing.Color.Transparent
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label14.Location = New System.Drawing.Point(118, 149)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(57, 20)
		Me.Label14.TabIndex = 44
		Me.Label14.Text = "Race"
		'
		'Label12
		'
		Me.Label12.BackColor = System.Drawing.Color.Transparent
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label12.Location = New System.Drawing.Point(493, 73)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(77, 20)
		Me.Label12.TabIndex = 42
		Me.Label12.Text = "Bank Name"
		'
		'Label11
		'
		Me.Label11.BackColor = System.Drawing.Color.Transparent
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label11.Location = New System.Drawing.Point(17, 148)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(36, 20)
		Me.Label11.TabIndex = 41
		Me.Label11.Text = "Sex"
		'
		'Label9
		'
		Me.Label9.BackColor = System.Drawing.Color.Transparent
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label9.Location = New System.Drawing.Point(234, 149)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(119, 22)
		Me.Label9.TabIndex = 39
		Me.Label9.Text = "Marital Status"
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.Color.Transparent
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label8.Location = New System.Drawing.Point(21, 207)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(104, 20)
		Me.Label8.TabIndex = 37
		Me.Label8.Text = "Date Employed"
		'
		'Line2
		'
		Me.Line2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Line2.Location = New System.Drawing.Point(-8, 300)
		Me.Line2.Name = "Line2"
		Me.Line2.Size = New System.Drawing.Size(727, 1)
		Me.Line2.TabIndex = 107
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.Color.Transparent
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label7.Location = New System.Drawing.Point(229, 119)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(104, 20)
		Me.Label7.TabIndex = 35
		Me.Label7.Text = "Telephone"
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label6.Location = New System.Drawing.Point(229, 94)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(104, 20)
		Me.Label6.TabIndex = 34
		Me.Label6.Text = "ID Number"
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label5.Location = New System.Drawing.Point(229, 69)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(104, 20)
		Me.Label5.TabIndex = 33
		Me.Label5.Text = "Lastname"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label4.Location = New System.Drawing.Point(272, 209)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(132, 20)
		Me.Label4.TabIndex = 32
		Me.Label4.Text = "Employee Status"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label3.Location = New System.Drawing.Point(12, 116)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(104, 20)
		Me.Label3.TabIndex = 31
		Me.Label3.Text = "Cell"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label2.Location = New System.Drawing.Point(12, 92)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(104, 20)
		Me.Label2.TabIndex = 30
		Me.Label2.Text = "Position"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label1.Location = New System.Drawing.Point(12, 69)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(104, 20)
		Me.Label1.TabIndex = 29
		Me.Label1.Text = "Firstname"
		'
		'lblname
		'
		Me.lblname.AutoSize = True
		Me.lblname.BackColor = System.Drawing.Color.Transparent
		Me.lblname.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblname.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblname.ForeColor = System.Drawing.Color.White
		Me.lblname.Location = New System.Drawing.Point(7, 24)
		Me.lblname.Name = "lblname"
		Me.lblname.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblname.Size = New System.Drawing.Size(213, 23)
		Me.lblname.TabIndex = 28
		Me.lblname.Text = "Employee Details of: "
		'
		'Image3
		'
		Me.Image3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image3.Image = CType(resources.GetObject("Image3.Image"), System.Drawing.Image)
		Me.Image3.Location = New System.Drawing.Point(942, 20)
		Me.Image3.Name = "Image3"
		Me.Image3.Size = New System.Drawing.Size(38, 38)
		Me.Image3.TabIndex = 108
		Me.Image3.TabStop = False
		'
		'Image2
		'
		Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
		Me.Image2.Location = New System.Drawing.Point(926, 4)
		Me.Image2.Name = "Image2"
		Me.Image2.Size = New System.Drawing.Size(70, 70)
		Me.Image2.TabIndex = 109
		Me.Image2.TabStop = False
		'
		'Image4
		'
		Me.Image4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image4.Image = CType(resources.GetObject("Image4.Image"), System.Drawing.Image)
		Me.Image4.Location = New System.Drawing.Point(926, 5)
		Me.Image4.Name = "Image4"
		Me.Image4.Size = New System.Drawing.Size(70, 70)
		Me.Image4.TabIndex = 110
		Me.Image4.TabStop = False
		'
		'Line6
		'
		Me.Line6.BackColor = System.Drawing.Color.Red
		Me.Line6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line6.ForeColor = System.Drawing.Color.Black
		Me.Line6.Location = New System.Drawing.Point(0, 581)
		Me.Line6.Name = "Line6"
		Me.Line6.Size = New System.Drawing.Size(972, 2)
		Me.Line6.TabIndex = 111
		Me.Line6.Text = "Line6"
		'
		'Line4
		'
		Me.Line4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Line4.Location = New System.Drawing.Point(0, 57)
		Me.Line4.Name = "Line4"
		Me.Line4.Size = New System.Drawing.Size(970, 1)
		Me.Line4.TabIndex = 112
		'
		'Line1
		'
		Me.Line1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Line1.Location = New System.Drawing.Point(973, 56)
		Me.Line1.Name = "Line1"
		Me.Line1.Size = New System.Drawing.Size(1, 526)
		Me.Line1.TabIndex = 113
		'
		'Line5
		'
		Me.Line5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Line5.Location = New System.Drawing.Point(482, 56)
		Me.Line5.Name = "Line5"
		Me.Line5.Size = New System.Drawing.Size(1, 524)
		Me.Line5.TabIndex = 114
		'
		'frmEmployDet
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
		Me.ClientSize = New System.Drawing.Size(998, 642)
		Me.Controls.Add(Me.cmdDelete_subtraction)
		Me.Controls.Add(Me.cmdDelete_Addition)
		Me.Controls.Add(Me.cmdLinkEmpCust)
		Me.Controls.Add(Me.txtStockVal)
		Me.Controls.Add(Me.txtDepartment)
		Me.Controls.Add(Me.txtNetPay)
		Me.Controls.Add(Me.txtToTSub)
		Me.Controls.Add(Me.txtToTAdd)
		Me.Controls.Add(Me.txtGPay)
		Me.Controls.Add(Me.Command1)
		Me.Controls.Add(Me.cmdBM)
		Me.Controls.Add(Me.cmdAdd_Subtraction)
		Me.Controls.Add(Me.cmdAdd_Addition)
		Me.Controls.Add(Me.grdAdd)
		Me.Controls.Add(Me.txtPay)
		Me.Controls.Add(Me.txtInterval)
		Me.Controls.Add(Me.txtLeave)
		Me.Controls.Add(Me.txtSLeave)
		Me.Controls.Add(Me.txtAccNo)
		Me.Controls.Add(Me.txtAccName)
		Me.Controls.Add(Me.txtBankCode)
		Me.Controls.Add(Me.txtDateResigned)
		Me.Controls.Add(Me.txtPersonID)
		Me.Controls.Add(Me.dtpDateEmployed)
		Me.Controls.Add(Me.txtAddrCode)
		Me.Controls.Add(Me.txtAddress03)
		Me.Controls.Add(Me.txtAddress02)
		Me.Controls.Add(Me.txtLoan)
		Me.Controls.Add(Me.txtAddress01)
		Me.Controls.Add(Me.txtChildren)
		Me.Controls.Add(Me.txtRace)
		Me.Controls.Add(Me.txtBankName)
		Me.Controls.Add(Me.txtSex)
		Me.Controls.Add(Me.txtMStatus)
		Me.Controls.Add(Me.txtDateEmployed)
		Me.Controls.Add(Me.chkStatus)
		Me.Controls.Add(Me.txtTel)
		Me.Controls.Add(Me.txtIDNO)
		Me.Controls.Add(Me.txtLastName)
		Me.Controls.Add(Me.txtCell)
		Me.Controls.Add(Me.txtPosition)
		Me.Controls.Add(Me.txtFirstName)
		Me.Controls.Add(Me.dtpDateResigned)
		Me.Controls.Add(Me.cboSex)
		Me.Controls.Add(Me.cboRace)
		Me.Controls.Add(Me.cboMStatus)
		Me.Controls.Add(Me.cboChildren)
		Me.Controls.Add(Me.cboInterval)
		Me.Controls.Add(Me.grdSub)
		Me.Controls.Add(Me.cboDepartment)
		Me.Controls.Add(Me.grdWages)
		Me.Controls.Add(Me.Label27)
		Me.Controls.Add(Me.Label25)
		Me.Controls.Add(Me.Shape18)
		Me.Controls.Add(Me.Shape17)
		Me.Controls.Add(Me.Label24)
		Me.Controls.Add(Me.Shape16)
		Me.Controls.Add(Me.lblDeduction)
		Me.Controls.Add(Me.lblAddition)
		Me.Controls.Add(Me.Label22)
		Me.Controls.Add(Me.Label21)
		Me.Controls.Add(Me.Label19)
		Me.Controls.Add(Me.Label16)
		Me.Controls.Add(Me.Shape15)
		Me.Controls.Add(Me.Shape14)
		Me.Controls.Add(Me.Line3)
		Me.Controls.Add(Me.Shape13)
		Me.Controls.Add(Me.Label13)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.Shape12)
		Me.Controls.Add(Me.Shape11)
		Me.Controls.Add(Me.Shape10)
		Me.Controls.Add(Me.Label35)
		Me.Controls.Add(Me.Label34)
		Me.Controls.Add(Me.Label26)
		Me.Controls.Add(Me.Label23)
		Me.Controls.Add(Me.Shape9)
		Me.Controls.Add(Me.Shape8)
		Me.Controls.Add(Me.Shape7)
		Me.Controls.Add(Me.Shape6)
		Me.Controls.Add(Me.Shape5)
		Me.Controls.Add(Me.Shape4)
		Me.Controls.Add(Me.Shape3)
		Me.Controls.Add(Me.Shape2)
		Me.Controls.Add(Me.Shape1)
		Me.Controls.Add(Me.Label33)
		Me.Controls.Add(Me.Label32)
		Me.Controls.Add(Me.Label31)
		Me.Controls.Add(Me.Label30)
		Me.Controls.Add(Me.Label29)
		Me.Controls.Add(Me.Label20)
		Me.Controls.Add(Me.Label18)
		Me.Controls.Add(Me.Label17)
		Me.Controls.Add(Me.Label15)
		Me.Controls.Add(Me.Label14)
		Me.Controls.Add(Me.Label12)
		Me.Controls.Add(Me.Label11)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.Line2)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.lblname)
		Me.Controls.Add(Me.Image3)
		Me.Controls.Add(Me.Image2)
		Me.Controls.Add(Me.Image4)
		Me.Controls.Add(Me.Line6)
		Me.Controls.Add(Me.Line4)
		Me.Controls.Add(Me.Line1)
		Me.Controls.Add(Me.Line5)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 29)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmEmployDet"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Employee Details"
		CType(Me.grdAdd, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.dtpDateEmployed, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.dtpDateResigned, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.grdSub, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.grdWages, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Image3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Image4, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
