Partial Class frmStaffList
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdCreateNew As System.Windows.Forms.Button
	Public WithEvents cmdLoadAll As System.Windows.Forms.Button
	Public WithEvents cmdSearch As System.Windows.Forms.Button
	Public WithEvents txtSearchString As System.Windows.Forms.TextBox
	Public WithEvents chkActiveOnly As System.Windows.Forms.CheckBox
	Public WithEvents cmdCreateNew1 As System.Windows.Forms.Button
	Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents _lblLabels_2 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_1 As System.Windows.Forms.Label
	Public WithEvents _lblLabels_0 As System.Windows.Forms.Label
	Public WithEvents Line6 As System.Windows.Forms.Label
	Public WithEvents Line4 As System.Windows.Forms.Label
	Public WithEvents Line1 As System.Windows.Forms.Label
	Friend WithEvents DataList3 As System.Windows.Forms.DataGridView
	Public WithEvents lblLabels As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStaffList))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdCreateNew = New System.Windows.Forms.Button()
		Me.cmdLoadAll = New System.Windows.Forms.Button()
		Me.cmdSearch = New System.Windows.Forms.Button()
		Me.txtSearchString = New System.Windows.Forms.TextBox()
		Me.chkActiveOnly = New System.Windows.Forms.CheckBox()
		Me.cmdCreateNew1 = New System.Windows.Forms.Button()
		Me.Command2 = New System.Windows.Forms.Button()
		Me._lblLabels_2 = New System.Windows.Forms.Label()
		Me._lblLabels_1 = New System.Windows.Forms.Label()
		Me._lblLabels_0 = New System.Windows.Forms.Label()
		Me.Line6 = New System.Windows.Forms.Label()
		Me.Line4 = New System.Windows.Forms.Label()
		Me.Line1 = New System.Windows.Forms.Label()
		Me.lblLabels = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.DataList3 = New System.Windows.Forms.DataGridView()
		CType(Me.lblLabels, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DataList3, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdCreateNew
		'
		Me.cmdCreateNew.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCreateNew.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCreateNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCreateNew.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCreateNew.Location = New System.Drawing.Point(25, 615)
		Me.cmdCreateNew.Name = "cmdCreateNew"
		Me.cmdCreateNew.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCreateNew.Size = New System.Drawing.Size(87, 44)
		Me.cmdCreateNew.TabIndex = 10
		Me.cmdCreateNew.Text = "&New"
		Me.cmdCreateNew.UseVisualStyleBackColor = False
		'
		'cmdLoadAll
		'
		Me.cmdLoadAll.BackColor = System.Drawing.SystemColors.Control
		Me.cmdLoadAll.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdLoadAll.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdLoadAll.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdLoadAll.Location = New System.Drawing.Point(352, 702)
		Me.cmdLoadAll.Name = "cmdLoadAll"
		Me.cmdLoadAll.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdLoadAll.Size = New System.Drawing.Size(217, 25)
		Me.cmdLoadAll.TabIndex = 9
		Me.cmdLoadAll.Text = "Load All Records to the form"
		Me.cmdLoadAll.UseVisualStyleBackColor = False
		Me.cmdLoadAll.Visible = False
		'
		'cmdSearch
		'
		Me.cmdSearch.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSearch.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSearch.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSearch.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSearch.Location = New System.Drawing.Point(374, 39)
		Me.cmdSearch.Name = "cmdSearch"
		Me.cmdSearch.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSearch.Size = New System.Drawing.Size(54, 20)
		Me.cmdSearch.TabIndex = 8
		Me.cmdSearch.Text = "Search"
		Me.cmdSearch.UseVisualStyleBackColor = False
		'
		'txtSearchString
		'
		Me.txtSearchString.AcceptsReturn = True
		Me.txtSearchString.BackColor = System.Drawing.SystemColors.Window
		Me.txtSearchString.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSearchString.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSearchString.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSearchString.Location = New System.Drawing.Point(82, 38)
		Me.txtSearchString.MaxLength = 0
		Me.txtSearchString.Name = "txtSearchString"
		Me.txtSearchString.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSearchString.Size = New System.Drawing.Size(290, 20)
		Me.txtSearchString.TabIndex = 0
		'
		'chkActiveOnly
		'
		Me.chkActiveOnly.BackColor = System.Drawing.SystemColors.Control
		Me.chkActiveOnly.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkActiveOnly.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkActiveOnly.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkActiveOnly.Location = New System.Drawing.Point(24, 583)
		Me.chkActiveOnly.Name = "chkActiveOnly"
		Me.chkActiveOnly.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkActiveOnly.Size = New System.Drawing.Size(13, 12)
		Me.chkActiveOnly.TabIndex = 5
		Me.chkActiveOnly.Text = "Check1"
		Me.chkActiveOnly.UseVisualStyleBackColor = False
		'
		'cmdCreateNew1
		'
		Me.cmdCreateNew1.BackColor = System.Drawing.Color.White
		Me.cmdCreateNew1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCreateNew1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCreateNew1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCreateNew1.Location = New System.Drawing.Point(209, 671)
		Me.cmdCreateNew1.Name = "cmdCreateNew1"
		Me.cmdCreateNew1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCreateNew1.Size = New System.Drawing.Size(100, 42)
		Me.cmdCreateNew1.TabIndex = 4
		Me.cmdCreateNew1.Text = "New"
		Me.cmdCreateNew1.UseVisualStyleBackColor = False
		'
		'Command2
		'
		Me.Command2.BackColor = System.Drawing.Color.White
		Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command2.Location = New System.Drawing.Point(417, 616)
		Me.Command2.Name = "Command2"
		Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command2.Size = New System.Drawing.Size(87, 44)
		Me.Command2.TabIndex = 3
		Me.Command2.Text = "&Exit"
		Me.Command2.UseVisualStyleBackColor = False
		'
		'_lblLabels_2
		'
		Me._lblLabels_2.BackColor = System.Drawing.Color.Transparent
		Me._lblLabels_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabels_2.ForeColor = System.Drawing.Color.White
		Me.lblLabels.SetIndex(Me._lblLabels_2, CType(2, Short))
		Me._lblLabels_2.Location = New System.Drawing.Point(24, 38)
		Me._lblLabels_2.Name = "_lblLabels_2"
		Me._lblLabels_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_2.Size = New System.Drawing.Size(56, 18)
		Me._lblLabels_2.TabIndex = 7
		Me._lblLabels_2.Text = "Search :"
		'
		'_lblLabels_1
		'
		Me._lblLabels_1.BackColor = System.Drawing.Color.Transparent
		Me._lblLabels_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabels_1.ForeColor = System.Drawing.Color.White
		Me.lblLabels.SetIndex(Me._lblLabels_1, CType(1, Short))
		Me._lblLabels_1.Location = New System.Drawing.Point(38, 581)
		Me._lblLabels_1.Name = "_lblLabels_1"
		Me._lblLabels_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_1.Size = New System.Drawing.Size(77, 15)
		Me._lblLabels_1.TabIndex = 6
		Me._lblLabels_1.Text = "Active Only"
		'
		'_lblLabels_0
		'
		Me._lblLabels_0.BackColor = System.Drawing.Color.Transparent
		Me._lblLabels_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabels_0.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabels_0.ForeColor = System.Drawing.Color.White
		Me.lblLabels.SetIndex(Me._lblLabels_0, CType(0, Short))
		Me._lblLabels_0.Location = New System.Drawing.Point(12, 80)
		Me._lblLabels_0.Name = "_lblLabels_0"
		Me._lblLabels_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_0.Size = New System.Drawing.Size(73, 18)
		Me._lblLabels_0.TabIndex = 2
		Me._lblLabels_0.Text = "Staff List :"
		'
		'Line6
		'
		Me.Line6.BackColor = System.Drawing.Color.Red
		Me.Line6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line6.ForeColor = System.Drawing.Color.Black
		Me.Line6.Location = New System.Drawing.Point(12, 607)
		Me.Line6.Name = "Line6"
		Me.Line6.Size = New System.Drawing.Size(504, 1)
		Me.Line6.TabIndex = 13
		Me.Line6.Text = "Line6"
		'
		'Line4
		'
		Me.Line4.BackColor = System.Drawing.Color.Red
		Me.Line4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line4.ForeColor = System.Drawing.Color.Black
		Me.Line4.Location = New System.Drawing.Point(-8, 26)
		Me.Line4.Name = "Line4"
		Me.Line4.Size = New System.Drawing.Size(513, 1)
		Me.Line4.TabIndex = 14
		Me.Line4.Text = "Line4"
		'
		'Line1
		'
		Me.Line1.BackColor = System.Drawing.Color.Red
		Me.Line1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Line1.ForeColor = System.Drawing.Color.Black
		Me.Line1.Location = New System.Drawing.Point(516, 32)
		Me.Line1.Name = "Line1"
		Me.Line1.Size = New System.Drawing.Size(1, 572)
		Me.Line1.TabIndex = 15
		Me.Line1.Text = "Line1"
		'
		'DataList3
		'
		Me.DataList3.AllowUserToAddRows = False
		Me.DataList3.AllowUserToDeleteRows = False
		Me.DataList3.AllowUserToResizeColumns = False
		Me.DataList3.AllowUserToResizeRows = False
		Me.DataList3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.DataList3.Location = New System.Drawing.Point(8, 101)
		Me.DataList3.MultiSelect = False
		Me.DataList3.Name = "DataList3"
		Me.DataList3.ReadOnly = True
		Me.DataList3.RowTemplate.Height = 18 ' not 16: lower, Mono's DataGridView draws no text in Arial 8
		Me.DataList3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.DataList3.ShowCellToolTips = False
		Me.DataList3.Size = New System.Drawing.Size(500, 476)
		Me.DataList3.TabIndex = 4
		'
		'frmStaffList
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.ActiveBorder
		Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
		Me.ClientSize = New System.Drawing.Size(529, 672)
		Me.Controls.Add(Me.DataList3)
		Me.Controls.Add(Me.cmdCreateNew)
		Me.Controls.Add(Me.cmdLoadAll)
		Me.Controls.Add(Me.cmdSearch)
		Me.Controls.Add(Me.txtSearchString)
		Me.Controls.Add(Me.chkActiveOnly)
		Me.Controls.Add(Me.cmdCreateNew1)
		Me.Controls.Add(Me.Command2)
		Me.Controls.Add(Me._lblLabels_2)
		Me.Controls.Add(Me._lblLabels_1)
		Me.Controls.Add(Me._lblLabels_0)
		Me.Controls.Add(Me.Line6)
		Me.Controls.Add(Me.Line4)
		Me.Controls.Add(Me.Line1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmStaffList"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		CType(Me.lblLabels, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DataList3, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
