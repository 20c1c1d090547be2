Partial Class frmmainA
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
		Form_Initialize_Renamed()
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
	Public WithEvents comDisplay As AxMSCommLib.AxMSComm
	Public WithEvents Picture1 As System.Windows.Forms.PictureBox
	Public WithEvents Command3 As System.Windows.Forms.Button
	Public WithEvents Command5 As System.Windows.Forms.Button
	Public WithEvents cmdScan As System.Windows.Forms.Button
	Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents txtaccess As System.Windows.Forms.TextBox
	Public WithEvents cmdlogout As System.Windows.Forms.Button
	Public WithEvents cmdlogin As System.Windows.Forms.Button
	Public WithEvents cmdexit As System.Windows.Forms.Button
	Public WithEvents cmdok As System.Windows.Forms.Button
	Public WithEvents txtpword As System.Windows.Forms.TextBox
	Public WithEvents txtusername As System.Windows.Forms.TextBox
	Public WithEvents Command4 As System.Windows.Forms.Button
	Public WithEvents CDmaster As AxMSComDlg.AxCommonDialog
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblInfo As System.Windows.Forms.Label
	Public WithEvents Image5 As System.Windows.Forms.PictureBox
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents lblVer As System.Windows.Forms.Label
	Public WithEvents Image3 As System.Windows.Forms.PictureBox
	Public WithEvents Image2 As System.Windows.Forms.PictureBox
	Public WithEvents Line7 As System.Windows.Forms.Label
	Public WithEvents Line6 As System.Windows.Forms.Label
	Public WithEvents Image4 As System.Windows.Forms.PictureBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Line4 As System.Windows.Forms.Label
	Public WithEvents Line3 As System.Windows.Forms.Label
	Public WithEvents Line2 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Line1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label99 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmmainA))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.comDisplay = New AxMSCommLib.AxMSComm()
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.Command3 = New System.Windows.Forms.Button()
        Me.Command5 = New System.Windows.Forms.Button()
        Me.cmdScan = New System.Windows.Forms.Button()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.txtaccess = New System.Windows.Forms.TextBox()
        Me.cmdlogout = New System.Windows.Forms.Button()
        Me.cmdlogin = New System.Windows.Forms.Button()
        Me.cmdexit = New System.Windows.Forms.Button()
        Me.cmdok = New System.Windows.Forms.Button()
        Me.txtpword = New System.Windows.Forms.TextBox()
        Me.txtusername = New System.Windows.Forms.TextBox()
        Me.Command4 = New System.Windows.Forms.Button()
        Me.CDmaster = New AxMSComDlg.AxCommonDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.Image5 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblVer = New System.Windows.Forms.Label()
        Me.Image3 = New System.Windows.Forms.PictureBox()
        Me.Image2 = New System.Windows.Forms.PictureBox()
        Me.Line7 = New System.Windows.Forms.Label()
        Me.Line6 = New System.Windows.Forms.Label()
        Me.Image4 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Line4 = New System.Windows.Forms.Label()
        Me.Line3 = New System.Windows.Forms.Label()
        Me.Line2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Line1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        CType(Me.comDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CDmaster, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'ToolTip1
        '
        Me.ToolTip1.Active = True
        '
        'comDisplay
        '
        Me.comDisplay.OcxState = CType(resources.GetObject("comDisplay.OcxState"), System.Windows.Forms.AxHost.State)
        Me.comDisplay.Location = New System.Drawing.Point(757, 81)
        Me.comDisplay.Name = "comDisplay"
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.White
        Me.Picture1.ForeColor = System.Drawing.Color.Black
        Me.Picture1.Location = New System.Drawing.Point(622, 63)
        Me.Picture1.Size = New System.Drawing.Size(129, 177)
        Me.Picture1.TabIndex = 21
        Me.Picture1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.None
        Me.Picture1.CausesValidation = True
        Me.Picture1.Enabled = True
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.TabStop = True
        Me.Picture1.Visible = True
        Me.Picture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture1.Name = "Picture1"
        '
        'Command3
        '
        Me.Command3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Command3.BackColor = System.Drawing.Color.White
        Me.Command3.Text = "E&xit"
        Me.Command3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command3.Size = New System.Drawing.Size(105, 65)
        Me.Command3.Location = New System.Drawing.Point(511, 139)
        Me.Command3.Image = CType(resources.GetObject("Command3.Image"), System.Drawing.Image)
        Me.Command3.TabIndex = 19
        Me.Command3.CausesValidation = True
        Me.Command3.Enabled = True
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command3.TabStop = True
        Me.Command3.Name = "Command3"
        '
        'Command5
        '
        Me.Command5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Command5.BackColor = System.Drawing.Color.White
        Me.Command5.Text = "Lo&gout"
        Me.Command5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command5.Size = New System.Drawing.Size(98, 48)
        Me.Command5.Location = New System.Drawing.Point(247, 195)
        Me.Command5.Image = CType(resources.GetObject("Command5.Image"), System.Drawing.Image)
        Me.Command5.TabIndex = 3
        Me.Command5.CausesValidation = True
        Me.Command5.Enabled = True
        Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command5.TabStop = True
        Me.Command5.Name = "Command5"
        '
        'cmdScan
        '
        Me.cmdScan.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdScan.BackColor = System.Drawing.Color.White
        Me.cmdScan.Text = "&Scan Finger Print"
        Me.cmdScan.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdScan.Size = New System.Drawing.Size(97, 48)
        Me.cmdScan.Location = New System.Drawing.Point(243, 485)
        Me.cmdScan.Image = CType(resources.GetObject("cmdScan.Image"), System.Drawing.Image)
        Me.cmdScan.TabIndex = 2
        Me.cmdScan.Visible = False
        Me.cmdScan.CausesValidation = True
        Me.cmdScan.Enabled = True
        Me.cmdScan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdScan.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdScan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdScan.TabStop = True
        Me.cmdScan.Name = "cmdScan"
        '
        'Command2
        '
        Me.Command2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Command2.Text = "Command2"
        Me.Command2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command2.Size = New System.Drawing.Size(89, 57)
        Me.Command2.Location = New System.Drawing.Point(424, 328)
        Me.Command2.TabIndex = 16
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.CausesValidation = True
        Me.Command2.Enabled = True
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.TabStop = True
        Me.Command2.Name = "Command2"
        '
        'Command1
        '
        Me.Command1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Command1.BackColor = System.Drawing.Color.White
        Me.Command1.Text = "&Manager Login"
        Me.Command1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.Size = New System.Drawing.Size(100, 63)
        Me.Command1.Location = New System.Drawing.Point(383, 138)
        Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
        Me.Command1.TabIndex = 4
        Me.Command1.CausesValidation = True
        Me.Command1.Enabled = True
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.TabStop = True
        Me.Command1.Name = "Command1"
        '
        'txtaccess
        '
        Me.txtaccess.AutoSize = False
        Me.txtaccess.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtaccess.Size = New System.Drawing.Size(369, 44)
        Me.txtaccess.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtaccess.Location = New System.Drawing.Point(248, 62)
        Me.txtaccess.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtaccess.TabIndex = 0
        Me.txtaccess.AcceptsReturn = True
        Me.txtaccess.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtaccess.BackColor = System.Drawing.SystemColors.Window
        Me.txtaccess.CausesValidation = True
        Me.txtaccess.Enabled = True
        Me.txtaccess.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtaccess.HideSelection = True
        Me.txtaccess.ReadOnly = False
        Me.txtaccess.MaxLength = 0
        Me.txtaccess.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtaccess.Multiline = False
        Me.txtaccess.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtaccess.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtaccess.TabStop = True
        Me.txtaccess.Visible = True
        Me.txtaccess.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtaccess.Name = "txtaccess"
        '
        'cmdlogout
        '
        Me.cmdlogout.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdlogout.Text = "Lo&gout"
        Me.cmdlogout.Size = New System.Drawing.Size(73, 33)
        Me.cmdlogout.Location = New System.Drawing.Point(440, 488)
        Me.cmdlogout.TabIndex = 10
        Me.cmdlogout.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdlogout.BackColor = System.Drawing.SystemColors.Control
        Me.cmdlogout.CausesValidation = True
        Me.cmdlogout.Enabled = True
        Me.cmdlogout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdlogout.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdlogout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdlogout.TabStop = True
        Me.cmdlogout.Name = "cmdlogout"
        '
        'cmdlogin
        '
        Me.cmdlogin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdlogin.Text = "&Login"
        Me.cmdlogin.Size = New System.Drawing.Size(73, 33)
        Me.cmdlogin.Location = New System.Drawing.Point(360, 488)
        Me.cmdlogin.Image = CType(resources.GetObject("cmdlogin.Image"), System.Drawing.Image)
        Me.cmdlogin.TabIndex = 9
        Me.cmdlogin.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdlogin.BackColor = System.Drawing.SystemColors.Control
        Me.cmdlogin.CausesValidation = True
        Me.cmdlogin.Enabled = True
        Me.cmdlogin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdlogin.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdlogin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdlogin.TabStop = True
        Me.cmdlogin.Name = "cmdlogin"
        '
        'cmdexit
        '
        Me.cmdexit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdexit.Text = "E&xit"
        Me.cmdexit.Size = New System.Drawing.Size(73, 33)
        Me.cmdexit.Location = New System.Drawing.Point(104, 488)
        Me.cmdexit.TabIndex = 8
        Me.cmdexit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdexit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdexit.CausesValidation = True
        Me.cmdexit.Enabled = True
        Me.cmdexit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdexit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdexit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdexit.TabStop = True
        Me.cmdexit.Name = "cmdexit"
        '
        'cmdok
        '
        Me.cmdok.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdok.Text = "&OK"
        Me.cmdok.Size = New System.Drawing.Size(57, 33)
        Me.cmdok.Location = New System.Drawing.Point(40, 488)
        Me.cmdok.TabIndex = 7
        Me.cmdok.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdok.BackColor = System.Drawing.SystemColors.Control
        Me.cmdok.CausesValidation = True
        Me.cmdok.Enabled = True
        Me.cmdok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdok.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdok.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdok.TabStop = True
        Me.cmdok.Name = "cmdok"
        '
        'txtpword
        '
        Me.txtpword.AutoSize = False
        Me.txtpword.Size = New System.Drawing.Size(113, 33)
        Me.txtpword.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtpword.Location = New System.Drawing.Point(136, 440)
        Me.txtpword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtpword.TabIndex = 6
        Me.txtpword.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpword.AcceptsReturn = True
        Me.txtpword.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtpword.BackColor = System.Drawing.SystemColors.Window
        Me.txtpword.CausesValidation = True
        Me.txtpword.Enabled = True
        Me.txtpword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtpword.HideSelection = True
        Me.txtpword.ReadOnly = False
        Me.txtpword.MaxLength = 0
        Me.txtpword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtpword.Multiline = False
        Me.txtpword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtpword.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtpword.TabStop = True
        Me.txtpword.Visible = True
        Me.txtpword.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtpword.Name = "txtpword"
        '
        'txtusername
        '
        Me.txtusername.AutoSize = False
        Me.txtusername.Size = New System.Drawing.Size(113, 33)
        Me.txtusername.Location = New System.Drawing.Point(136, 400)
        Me.txtusername.TabIndex = 5
        Me.txtusername.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtusername.AcceptsReturn = True
        Me.txtusername.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtusername.BackColor = System.Drawing.SystemColors.Window
        Me.txtusername.CausesValidation = True
        Me.txtusername.Enabled = True
        Me.txtusername.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtusername.HideSelection = True
        Me.txtusername.ReadOnly = False
        Me.txtusername.MaxLength = 0
        Me.txtusername.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtusername.Multiline = False
        Me.txtusername.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtusername.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtusername.TabStop = True
        Me.txtusername.Visible = True
        Me.txtusername.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtusername.Name = "txtusername"
        '
        'Command4
        '
        Me.Command4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Command4.BackColor = System.Drawing.Color.White
        Me.Command4.Text = "&Login"
        Me.Command4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command4.Size = New System.Drawing.Size(99, 48)
        Me.Command4.Location = New System.Drawing.Point(246, 140)
        Me.Command4.Image = CType(resources.GetObject("Command4.Image"), System.Drawing.Image)
        Me.Command4.TabIndex = 1
        Me.Command4.CausesValidation = True
        Me.Command4.Enabled = True
        Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command4.TabStop = True
        Me.Command4.Name = "Command4"
        '
        'CDmaster
        '
        Me.CDmaster.OcxState = CType(resources.GetObject("CDmaster.OcxState"), System.Windows.Forms.AxHost.State)
        Me.CDmaster.Location = New System.Drawing.Point(16, 32)
        Me.CDmaster.Name = "CDmaster"
        '
        'Label1
        '
        Me.Label1.Text = "Put your finger on the sensor ..."
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Size = New System.Drawing.Size(129, 113)
        Me.Label1.Location = New System.Drawing.Point(704, 395)
        Me.Label1.TabIndex = 22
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
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblInfo.Size = New System.Drawing.Size(368, 33)
        Me.lblInfo.Location = New System.Drawing.Point(248, 110)
        Me.lblInfo.TabIndex = 20
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblInfo.Enabled = True
        Me.lblInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInfo.UseMnemonic = True
        Me.lblInfo.Visible = True
        Me.lblInfo.AutoSize = False
        Me.lblInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblInfo.Name = "lblInfo"
        '
        'Image5
        '
        Me.Image5.Size = New System.Drawing.Size(38, 38)
        Me.Image5.Location = New System.Drawing.Point(507, 407)
        Me.Image5.Image = CType(resources.GetObject("Image5.Image"), System.Drawing.Image)
        Me.Image5.Enabled = True
        Me.Image5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Image5.Visible = True
        Me.Image5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Image5.Name = "Image5"
        '
        'Label7
        '
        Me.Label7.Text = " Manager     Login"
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Size = New System.Drawing.Size(103, 66)
        Me.Label7.Location = New System.Drawing.Point(575, 420)
        Me.Label7.TabIndex = 18
        Me.Label7.Visible = False
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Enabled = True
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.UseMnemonic = True
        Me.Label7.AutoSize = False
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Name = "Label7"
        '
        'lblVer
        '
        Me.lblVer.Text = "version: 8.5.1024"
        Me.lblVer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVer.ForeColor = System.Drawing.Color.White
        Me.lblVer.Size = New System.Drawing.Size(96, 13)
        Me.lblVer.Location = New System.Drawing.Point(249, 254)
        Me.lblVer.TabIndex = 17
        Me.lblVer.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblVer.BackColor = System.Drawing.Color.Transparent
        Me.lblVer.Enabled = True
        Me.lblVer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVer.UseMnemonic = True
        Me.lblVer.Visible = True
        Me.lblVer.AutoSize = True
        Me.lblVer.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblVer.Name = "lblVer"
        '
        'Image3
        '
        Me.Image3.Size = New System.Drawing.Size(38, 38)
        Me.Image3.Location = New System.Drawing.Point(788, 24)
        Me.Image3.Image = CType(resources.GetObject("Image3.Image"), System.Drawing.Image)
        Me.Image3.Enabled = True
        Me.Image3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Image3.Visible = True
        Me.Image3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Image3.Name = "Image3"
        '
        'Image2
        '
        Me.Image2.Size = New System.Drawing.Size(70, 70)
        Me.Image2.Location = New System.Drawing.Point(773, 9)
        Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
        Me.Image2.Enabled = True
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Image2.Visible = True
        Me.Image2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Image2.Name = "Image2"
        '
        'Line7
        '
        Me.Line7.Visible = True
        Me.Line7.BackColor = System.Drawing.Color.Red
        Me.Line7.ForeColor = System.Drawing.Color.Black
        Me.Line7.Location = New System.Drawing.Point(806, 72)
        Me.Line7.Width = 1
        Me.Line7.Height = 174
        Me.Line7.Text = "Line7"
        Me.Line7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Line7.Name = "Line7"
        '
        'Line6
        '
        Me.Line6.BackColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me.Line6.Visible = True
        Me.Line6.Location = New System.Drawing.Point(248, 248)
        Me.Line6.Width = 557
        Me.Line6.Height = 1
        Me.Line6.Name = "Line6"
        '
        'Image4
        '
        Me.Image4.Size = New System.Drawing.Size(88, 88)
        Me.Image4.Location = New System.Drawing.Point(616, 336)
        Me.Image4.Image = CType(resources.GetObject("Image4.Image"), System.Drawing.Image)
        Me.Image4.Enabled = True
        Me.Image4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Image4.Visible = True
        Me.Image4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Image4.Name = "Image4"
        '
        'Label4
        '
        Me.Label4.Text = "Please type in your Access Scan ID Or Use Scan Finger Print to LOGIN"
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Size = New System.Drawing.Size(377, 33)
        Me.Label4.Location = New System.Drawing.Point(248, 46)
        Me.Label4.TabIndex = 14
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
        '
        'Label5
        '
        Me.Label5.Text = "Staff Login"
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Size = New System.Drawing.Size(145, 25)
        Me.Label5.Location = New System.Drawing.Point(248, 8)
        Me.Label5.TabIndex = 15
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
        '
        'Line4
        '
        Me.Line4.BackColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me.Line4.Visible = True
        Me.Line4.Location = New System.Drawing.Point(248, 40)
        Me.Line4.Width = 547
        Me.Line4.Height = 1
        Me.Line4.Name = "Line4"
        '
        'Line3
        '
        Me.Line3.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line3.Visible = True
        Me.Line3.Location = New System.Drawing.Point(32, 536)
        Me.Line3.Width = 608
        Me.Line3.Height = 1
        Me.Line3.Name = "Line3"
        '
        'Line2
        '
        Me.Line2.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.Visible = True
        Me.Line2.Location = New System.Drawing.Point(344, 384)
        Me.Line2.Width = 1
        Me.Line2.Height = 152
        Me.Line2.Name = "Line2"
        '
        'Label3
        '
        Me.Label3.Text = "Password:"
        Me.Label3.Size = New System.Drawing.Size(81, 33)
        Me.Label3.Location = New System.Drawing.Point(40, 440)
        Me.Label3.TabIndex = 13
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Enabled = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.UseMnemonic = True
        Me.Label3.Visible = True
        Me.Label3.AutoSize = False
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label3.Name = "Label3"
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.Visible = True
        Me.Line1.Location = New System.Drawing.Point(32, 384)
        Me.Line1.Width = 606
        Me.Line1.Height = 1
        Me.Line1.Name = "Line1"
        '
        'Label2
        '
        Me.Label2.Text = "UserID:"
        Me.Label2.Size = New System.Drawing.Size(81, 33)
        Me.Label2.Location = New System.Drawing.Point(40, 400)
        Me.Label2.TabIndex = 12
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Enabled = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.UseMnemonic = True
        Me.Label2.Visible = True
        Me.Label2.AutoSize = False
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label2.Name = "Label2"
        '
        'Label99
        '
        Me.Label99.Text = "Manager Login"
        Me.Label99.Size = New System.Drawing.Size(145, 25)
        Me.Label99.Location = New System.Drawing.Point(40, 352)
        Me.Label99.TabIndex = 11
        Me.Label99.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label99.BackColor = System.Drawing.SystemColors.Control
        Me.Label99.Enabled = True
        Me.Label99.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label99.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label99.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label99.UseMnemonic = True
        Me.Label99.Visible = True
        Me.Label99.AutoSize = False
        Me.Label99.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label99.Name = "Label99"
        '
        'frmmainA
        '
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Text = " 4CLOCK WAGES"
        Me.ClientSize = New System.Drawing.Size(839, 276)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.Icon = CType(resources.GetObject("frmmainA.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.BackgroundImage = CType(resources.GetObject("frmmainA.BackgroundImage"), System.Drawing.Image)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ControlBox = True
        Me.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = True
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "frmmainA"
        Me.Controls.Add(comDisplay)
        Me.Controls.Add(Picture1)
        Me.Controls.Add(Command3)
        Me.Controls.Add(Command5)
        Me.Controls.Add(cmdScan)
        Me.Controls.Add(Command2)
        Me.Controls.Add(Command1)
        Me.Controls.Add(txtaccess)
        Me.Controls.Add(cmdlogout)
        Me.Controls.Add(cmdlogin)
        Me.Controls.Add(cmdexit)
        Me.Controls.Add(cmdok)
        Me.Controls.Add(txtpword)
        Me.Controls.Add(txtusername)
        Me.Controls.Add(Command4)
        Me.Controls.Add(CDmaster)
        Me.Controls.Add(Label1)
        Me.Controls.Add(lblInfo)
        Me.Controls.Add(Image5)
        Me.Controls.Add(Label7)
        Me.Controls.Add(lblVer)
        Me.Controls.Add(Image3)
        Me.Controls.Add(Image2)
        Me.Controls.Add(Line7)
        Me.Controls.Add(Line6)
        Me.Controls.Add(Image4)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Line4)
        Me.Controls.Add(Line3)
        Me.Controls.Add(Line2)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Line1)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Label99)
        CType(Me.CDmaster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comDisplay, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
#End Region
End Class
