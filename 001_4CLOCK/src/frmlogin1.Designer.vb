<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmLogin1
#Region "Windows Form Designer generated code "
	Public Sub New()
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
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin1))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdmaintaindb = New System.Windows.Forms.Button()
        Me.cmdmonthend = New System.Windows.Forms.Button()
        Me.chkenable = New System.Windows.Forms.CheckBox()
        Me.cmdshow = New System.Windows.Forms.Button()
        Me.cmdview = New System.Windows.Forms.Button()
        Me.cmdmaintain = New System.Windows.Forms.Button()
        Me.Command3 = New System.Windows.Forms.Button()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Command4 = New System.Windows.Forms.Button()
        Me.Command5 = New System.Windows.Forms.Button()
        Me.cmdexport = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.cmdsel = New System.Windows.Forms.Button()
        Me.cmdback = New System.Windows.Forms.Button()
        Me.cmdexit = New System.Windows.Forms.Button()
        Me.cmdall = New System.Windows.Forms.Button()
        Me.DataList1 = New System.Windows.Forms.ListBox()
        Me.PicTable = New System.Windows.Forms.PictureBox()
        Me.tmrrefresh = New System.Windows.Forms.Timer(Me.components)
        Me.cmdSummaryReport = New System.Windows.Forms.Button()
        Me.cmddetail = New System.Windows.Forms.Button()
        Me.cmdlogin = New System.Windows.Forms.Button()
        Me.cmdlogout = New System.Windows.Forms.Button()
        Me.txtaccesscode = New System.Windows.Forms.TextBox()
        Me.lblname = New System.Windows.Forms.Label()
        Me.Image3 = New System.Windows.Forms.PictureBox()
        Me.Image2 = New System.Windows.Forms.PictureBox()
        Me.Line1 = New System.Windows.Forms.Label()
        Me._lblLabels_0 = New System.Windows.Forms.Label()
        Me.Line4 = New System.Windows.Forms.Label()
        Me.Line6 = New System.Windows.Forms.Label()
        Me.Line7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me._lblLabels_1 = New System.Windows.Forms.Label()
        Me.lblLabels = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.PicTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLabels, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdmaintaindb
        '
        Me.cmdmaintaindb.BackColor = System.Drawing.Color.White
        Me.cmdmaintaindb.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdmaintaindb.Enabled = False
        Me.cmdmaintaindb.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdmaintaindb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdmaintaindb.Location = New System.Drawing.Point(304, 328)
        Me.cmdmaintaindb.Name = "cmdmaintaindb"
        Me.cmdmaintaindb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdmaintaindb.Size = New System.Drawing.Size(81, 57)
        Me.cmdmaintaindb.TabIndex = 27
        Me.cmdmaintaindb.Text = "&Manual Clocking"
        Me.cmdmaintaindb.UseVisualStyleBackColor = False
        '
        'cmdmonthend
        '
        Me.cmdmonthend.BackColor = System.Drawing.Color.White
        Me.cmdmonthend.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdmonthend.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdmonthend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdmonthend.Image = CType(resources.GetObject("cmdmonthend.Image"), System.Drawing.Image)
        Me.cmdmonthend.Location = New System.Drawing.Point(416, 454)
        Me.cmdmonthend.Name = "cmdmonthend"
        Me.cmdmonthend.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdmonthend.Size = New System.Drawing.Size(143, 57)
        Me.cmdmonthend.TabIndex = 26
        Me.cmdmonthend.Text = "&Run Month End"
        Me.cmdmonthend.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdmonthend.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdmonthend.UseVisualStyleBackColor = False
        '
        'chkenable
        '
        Me.chkenable.BackColor = System.Drawing.SystemColors.Control
        Me.chkenable.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkenable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkenable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkenable.Location = New System.Drawing.Point(304, 216)
        Me.chkenable.Name = "chkenable"
        Me.chkenable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkenable.Size = New System.Drawing.Size(81, 41)
        Me.chkenable.TabIndex = 25
        Me.chkenable.Text = "&Only Show Logged In Employees"
        Me.chkenable.UseVisualStyleBackColor = False
        '
        'cmdshow
        '
        Me.cmdshow.BackColor = System.Drawing.Color.White
        Me.cmdshow.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdshow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdshow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdshow.Image = CType(resources.GetObject("cmdshow.Image"), System.Drawing.Image)
        Me.cmdshow.Location = New System.Drawing.Point(416, 67)
        Me.cmdshow.Name = "cmdshow"
        Me.cmdshow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdshow.Size = New System.Drawing.Size(145, 57)
        Me.cmdshow.TabIndex = 24
        Me.cmdshow.Text = "&Check Staff Status"
        Me.cmdshow.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdshow.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdshow.UseVisualStyleBackColor = False
        '
        'cmdview
        '
        Me.cmdview.BackColor = System.Drawing.Color.White
        Me.cmdview.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdview.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdview.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdview.Image = CType(resources.GetObject("cmdview.Image"), System.Drawing.Image)
        Me.cmdview.Location = New System.Drawing.Point(304, 152)
        Me.cmdview.Name = "cmdview"
        Me.cmdview.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdview.Size = New System.Drawing.Size(81, 57)
        Me.cmdview.TabIndex = 23
        Me.cmdview.Text = "&View List"
        Me.cmdview.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdview.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdview.UseVisualStyleBackColor = False
        '
        'cmdmaintain
        '
        Me.cmdmaintain.BackColor = System.Drawing.SystemColors.Control
        Me.cmdmaintain.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdmaintain.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdmaintain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdmaintain.Location = New System.Drawing.Point(336, 632)
        Me.cmdmaintain.Name = "cmdmaintain"
        Me.cmdmaintain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdmaintain.Size = New System.Drawing.Size(81, 57)
        Me.cmdmaintain.TabIndex = 20
        Me.cmdmaintain.Text = "&Maintain Logout Reason"
        Me.cmdmaintain.UseVisualStyleBackColor = False
        Me.cmdmaintain.Visible = False
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.Color.White
        Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Image = Global._4CLOCK.My.Resources.Resources.Command3_Image
        Me.Command3.Location = New System.Drawing.Point(304, 456)
        Me.Command3.Name = "Command3"
        Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command3.Size = New System.Drawing.Size(81, 57)
        Me.Command3.TabIndex = 10
        Me.Command3.Text = "E&xit"
        Me.Command3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Command3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Command3.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.Color.White
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Image = CType(resources.GetObject("Command2.Image"), System.Drawing.Image)
        Me.Command2.Location = New System.Drawing.Point(304, 392)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(81, 57)
        Me.Command2.TabIndex = 9
        Me.Command2.Text = "&Back To Main"
        Me.Command2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Command2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Command4
        '
        Me.Command4.BackColor = System.Drawing.Color.White
        Me.Command4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command4.Image = CType(resources.GetObject("Command4.Image"), System.Drawing.Image)
        Me.Command4.Location = New System.Drawing.Point(304, 67)
        Me.Command4.Name = "Command4"
        Me.Command4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command4.Size = New System.Drawing.Size(81, 57)
        Me.Command4.TabIndex = 2
        Me.Command4.Text = "&Login"
        Me.Command4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Command4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Command4.UseVisualStyleBackColor = False
        '
        'Command5
        '
        Me.Command5.BackColor = System.Drawing.Color.White
        Me.Command5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command5.Image = Global._4CLOCK.My.Resources.Resources._1
        Me.Command5.Location = New System.Drawing.Point(216, 67)
        Me.Command5.Name = "Command5"
        Me.Command5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command5.Size = New System.Drawing.Size(81, 57)
        Me.Command5.TabIndex = 3
        Me.Command5.Text = "Lo&gout"
        Me.Command5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Command5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Command5.UseVisualStyleBackColor = False
        '
        'cmdexport
        '
        Me.cmdexport.BackColor = System.Drawing.Color.White
        Me.cmdexport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdexport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdexport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdexport.Image = CType(resources.GetObject("cmdexport.Image"), System.Drawing.Image)
        Me.cmdexport.Location = New System.Drawing.Point(416, 393)
        Me.cmdexport.Name = "cmdexport"
        Me.cmdexport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdexport.Size = New System.Drawing.Size(143, 57)
        Me.cmdexport.TabIndex = 8
        Me.cmdexport.Text = "&Export File"
        Me.cmdexport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdexport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdexport.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(568, 624)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(81, 33)
        Me.Command1.TabIndex = 17
        Me.Command1.Text = "Command1"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'cmdsel
        '
        Me.cmdsel.BackColor = System.Drawing.Color.White
        Me.cmdsel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdsel.Enabled = False
        Me.cmdsel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdsel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdsel.Image = CType(resources.GetObject("cmdsel.Image"), System.Drawing.Image)
        Me.cmdsel.Location = New System.Drawing.Point(416, 128)
        Me.cmdsel.Name = "cmdsel"
        Me.cmdsel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdsel.Size = New System.Drawing.Size(143, 63)
        Me.cmdsel.TabIndex = 6
        Me.cmdsel.Text = "&Summary Report for Selected Employee"
        Me.cmdsel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdsel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdsel.UseVisualStyleBackColor = False
        '
        'cmdback
        '
        Me.cmdback.BackColor = System.Drawing.SystemColors.Control
        Me.cmdback.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdback.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdback.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdback.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdback.Location = New System.Drawing.Point(56, 624)
        Me.cmdback.Name = "cmdback"
        Me.cmdback.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdback.Size = New System.Drawing.Size(80, 26)
        Me.cmdback.TabIndex = 13
        Me.cmdback.Text = "&Back"
        Me.cmdback.UseVisualStyleBackColor = False
        '
        'cmdexit
        '
        Me.cmdexit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdexit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdexit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdexit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdexit.Location = New System.Drawing.Point(256, 624)
        Me.cmdexit.Name = "cmdexit"
        Me.cmdexit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdexit.Size = New System.Drawing.Size(80, 26)
        Me.cmdexit.TabIndex = 14
        Me.cmdexit.Text = "E&xit"
        Me.cmdexit.UseVisualStyleBackColor = False
        '
        'cmdall
        '
        Me.cmdall.BackColor = System.Drawing.Color.White
        Me.cmdall.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdall.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdall.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdall.Image = CType(resources.GetObject("cmdall.Image"), System.Drawing.Image)
        Me.cmdall.Location = New System.Drawing.Point(416, 332)
        Me.cmdall.Name = "cmdall"
        Me.cmdall.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdall.Size = New System.Drawing.Size(143, 57)
        Me.cmdall.TabIndex = 5
        Me.cmdall.Text = "Detail Report for &All   "
        Me.cmdall.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdall.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdall.UseVisualStyleBackColor = False
        '
        'DataList1
        '
        Me.DataList1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataList1.ItemHeight = 16
        Me.DataList1.Location = New System.Drawing.Point(16, 152)
        Me.DataList1.Name = "DataList1"
        Me.DataList1.Size = New System.Drawing.Size(281, 292)
        Me.DataList1.TabIndex = 1
        '
        'PicTable
        '
        Me.PicTable.BackColor = System.Drawing.SystemColors.Control
        Me.PicTable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicTable.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicTable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PicTable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PicTable.Location = New System.Drawing.Point(124, 618)
        Me.PicTable.Name = "PicTable"
        Me.PicTable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PicTable.Size = New System.Drawing.Size(63, 57)
        Me.PicTable.TabIndex = 15
        Me.PicTable.TabStop = False
        Me.PicTable.Visible = False
        '
        'tmrrefresh
        '
        Me.tmrrefresh.Enabled = True
        Me.tmrrefresh.Interval = 10000
        '
        'cmdSummaryReport
        '
        Me.cmdSummaryReport.BackColor = System.Drawing.Color.White
        Me.cmdSummaryReport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSummaryReport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSummaryReport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSummaryReport.Image = CType(resources.GetObject("cmdSummaryReport.Image"), System.Drawing.Image)
        Me.cmdSummaryReport.Location = New System.Drawing.Point(416, 266)
        Me.cmdSummaryReport.Name = "cmdSummaryReport"
        Me.cmdSummaryReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSummaryReport.Size = New System.Drawing.Size(143, 62)
        Me.cmdSummaryReport.TabIndex = 7
        Me.cmdSummaryReport.Text = "S&ummary Report for All"
        Me.cmdSummaryReport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdSummaryReport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdSummaryReport.UseVisualStyleBackColor = False
        '
        'cmddetail
        '
        Me.cmddetail.BackColor = System.Drawing.Color.White
        Me.cmddetail.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmddetail.Enabled = False
        Me.cmddetail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmddetail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmddetail.Image = CType(resources.GetObject("cmddetail.Image"), System.Drawing.Image)
        Me.cmddetail.Location = New System.Drawing.Point(416, 195)
        Me.cmddetail.Name = "cmddetail"
        Me.cmddetail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmddetail.Size = New System.Drawing.Size(143, 67)
        Me.cmddetail.TabIndex = 4
        Me.cmddetail.Text = "&Detail Report for Selected Employee"
        Me.cmddetail.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmddetail.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmddetail.UseVisualStyleBackColor = False
        '
        'cmdlogin
        '
        Me.cmdlogin.BackColor = System.Drawing.SystemColors.Control
        Me.cmdlogin.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdlogin.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdlogin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdlogin.Location = New System.Drawing.Point(480, 624)
        Me.cmdlogin.Name = "cmdlogin"
        Me.cmdlogin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdlogin.Size = New System.Drawing.Size(82, 26)
        Me.cmdlogin.TabIndex = 11
        Me.cmdlogin.Text = "&Login"
        Me.cmdlogin.UseVisualStyleBackColor = False
        '
        'cmdlogout
        '
        Me.cmdlogout.BackColor = System.Drawing.SystemColors.Control
        Me.cmdlogout.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdlogout.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdlogout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdlogout.Location = New System.Drawing.Point(-40, 624)
        Me.cmdlogout.Name = "cmdlogout"
        Me.cmdlogout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdlogout.Size = New System.Drawing.Size(80, 26)
        Me.cmdlogout.TabIndex = 12
        Me.cmdlogout.Text = "L&ogout"
        Me.cmdlogout.UseVisualStyleBackColor = False
        '
        'txtaccesscode
        '
        Me.txtaccesscode.AcceptsReturn = True
        Me.txtaccesscode.BackColor = System.Drawing.SystemColors.Window
        Me.txtaccesscode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtaccesscode.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtaccesscode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtaccesscode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtaccesscode.Location = New System.Drawing.Point(16, 78)
        Me.txtaccesscode.MaxLength = 0
        Me.txtaccesscode.Name = "txtaccesscode"
        Me.txtaccesscode.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtaccesscode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtaccesscode.Size = New System.Drawing.Size(193, 46)
        Me.txtaccesscode.TabIndex = 0
        '
        'lblname
        '
        Me.lblname.BackColor = System.Drawing.Color.Transparent
        Me.lblname.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblname.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblname.ForeColor = System.Drawing.Color.White
        Me.lblname.Location = New System.Drawing.Point(16, 16)
        Me.lblname.Name = "lblname"
        Me.lblname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblname.Size = New System.Drawing.Size(475, 25)
        Me.lblname.TabIndex = 19
        '
        'Image3
        '
        Me.Image3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image3.Image = Global._4CLOCK.My.Resources.Resources.Image3_Image
        Me.Image3.Location = New System.Drawing.Point(560, 24)
        Me.Image3.Name = "Image3"
        Me.Image3.Size = New System.Drawing.Size(38, 38)
        Me.Image3.TabIndex = 28
        Me.Image3.TabStop = False
        '
        'Image2
        '
        Me.Image2.BackColor = System.Drawing.Color.Transparent
        Me.Image2.BackgroundImage = CType(resources.GetObject("Image2.BackgroundImage"), System.Drawing.Image)
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.Location = New System.Drawing.Point(542, 8)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(70, 70)
        Me.Image2.TabIndex = 29
        Me.Image2.TabStop = False
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line1.Location = New System.Drawing.Point(567, 25)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(7, 508)
        Me.Line1.TabIndex = 30
        '
        '_lblLabels_0
        '
        Me._lblLabels_0.BackColor = System.Drawing.Color.Transparent
        Me._lblLabels_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_0.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabels_0.ForeColor = System.Drawing.Color.White
        Me.lblLabels.SetIndex(Me._lblLabels_0, CType(0, Short))
        Me._lblLabels_0.Location = New System.Drawing.Point(16, 128)
        Me._lblLabels_0.Name = "_lblLabels_0"
        Me._lblLabels_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabels_0.Size = New System.Drawing.Size(129, 25)
        Me._lblLabels_0.TabIndex = 22
        Me._lblLabels_0.Text = "Staff List :"
        '
        'Line4
        '
        Me.Line4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line4.Location = New System.Drawing.Point(8, 41)
        Me.Line4.Name = "Line4"
        Me.Line4.Size = New System.Drawing.Size(569, 7)
        Me.Line4.TabIndex = 31
        '
        'Line6
        '
        Me.Line6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line6.Location = New System.Drawing.Point(8, 526)
        Me.Line6.Name = "Line6"
        Me.Line6.Size = New System.Drawing.Size(560, 7)
        Me.Line6.TabIndex = 32
        '
        'Line7
        '
        Me.Line7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line7.Location = New System.Drawing.Point(396, 19)
        Me.Line7.Name = "Line7"
        Me.Line7.Size = New System.Drawing.Size(7, 514)
        Me.Line7.TabIndex = 33
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(368, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(337, 25)
        Me.Label1.TabIndex = 21
        '
        '_lblLabels_1
        '
        Me._lblLabels_1.BackColor = System.Drawing.Color.Transparent
        Me._lblLabels_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabels_1.ForeColor = System.Drawing.Color.White
        Me.lblLabels.SetIndex(Me._lblLabels_1, CType(1, Short))
        Me._lblLabels_1.Location = New System.Drawing.Point(16, 56)
        Me._lblLabels_1.Name = "_lblLabels_1"
        Me._lblLabels_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabels_1.Size = New System.Drawing.Size(129, 25)
        Me._lblLabels_1.TabIndex = 18
        Me._lblLabels_1.Text = "Access Scan ID :"
        '
        'frmLogin1
        '
        Me.AcceptButton = Me.cmdlogin
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = Global._4CLOCK.My.Resources.Resources.Image1_image
        Me.CancelButton = Me.cmdback
        Me.ClientSize = New System.Drawing.Size(615, 540)
        Me.Controls.Add(Me.cmdmaintaindb)
        Me.Controls.Add(Me.cmdmonthend)
        Me.Controls.Add(Me.chkenable)
        Me.Controls.Add(Me.cmdshow)
        Me.Controls.Add(Me.cmdview)
        Me.Controls.Add(Me.cmdmaintain)
        Me.Controls.Add(Me.Command3)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.Command4)
        Me.Controls.Add(Me.Command5)
        Me.Controls.Add(Me.cmdexport)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.cmdsel)
        Me.Controls.Add(Me.cmdback)
        Me.Controls.Add(Me.cmdexit)
        Me.Controls.Add(Me.cmdall)
        Me.Controls.Add(Me.DataList1)
        Me.Controls.Add(Me.PicTable)
        Me.Controls.Add(Me.cmdSummaryReport)
        Me.Controls.Add(Me.cmddetail)
        Me.Controls.Add(Me.cmdlogin)
        Me.Controls.Add(Me.cmdlogout)
        Me.Controls.Add(Me.txtaccesscode)
        Me.Controls.Add(Me.lblname)
        Me.Controls.Add(Me.Image3)
        Me.Controls.Add(Me.Image2)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me._lblLabels_0)
        Me.Controls.Add(Me.Line4)
        Me.Controls.Add(Me.Line6)
        Me.Controls.Add(Me.Line7)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me._lblLabels_1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(189, 232)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogin1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manager - 4CLOCK - Time and Attendance System"
        CType(Me.PicTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLabels, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

	End Sub
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdmaintaindb As System.Windows.Forms.Button
    Public WithEvents cmdmonthend As System.Windows.Forms.Button
    Public WithEvents chkenable As System.Windows.Forms.CheckBox
    Public WithEvents cmdshow As System.Windows.Forms.Button
    Public WithEvents cmdview As System.Windows.Forms.Button
    Public WithEvents cmdmaintain As System.Windows.Forms.Button
    Public WithEvents Command3 As System.Windows.Forms.Button
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Command4 As System.Windows.Forms.Button
    Public WithEvents Command5 As System.Windows.Forms.Button
    Public WithEvents cmdexport As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents cmdsel As System.Windows.Forms.Button
    Public WithEvents cmdback As System.Windows.Forms.Button
    Public WithEvents cmdexit As System.Windows.Forms.Button
    Public WithEvents cmdall As System.Windows.Forms.Button
    Public WithEvents DataList1 As System.Windows.Forms.ListBox
    Public WithEvents PicTable As System.Windows.Forms.PictureBox
    Public WithEvents tmrrefresh As System.Windows.Forms.Timer
    Public WithEvents cmdSummaryReport As System.Windows.Forms.Button
    Public WithEvents cmddetail As System.Windows.Forms.Button
    Public WithEvents cmdlogin As System.Windows.Forms.Button
    Public WithEvents cmdlogout As System.Windows.Forms.Button
    Public WithEvents txtaccesscode As System.Windows.Forms.TextBox
    Public WithEvents lblname As System.Windows.Forms.Label
    Public WithEvents Image3 As System.Windows.Forms.PictureBox
    Public WithEvents Image2 As System.Windows.Forms.PictureBox
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents _lblLabels_0 As System.Windows.Forms.Label
    Public WithEvents Line4 As System.Windows.Forms.Label
    Public WithEvents Line6 As System.Windows.Forms.Label
    Public WithEvents Line7 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents _lblLabels_1 As System.Windows.Forms.Label
    Public WithEvents lblLabels As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
#End Region
End Class
