Partial Class frmDetailClock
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
	Public WithEvents optWeekly As System.Windows.Forms.RadioButton
	Public WithEvents optMonthly As System.Windows.Forms.RadioButton
	Public WithEvents CheckAll As System.Windows.Forms.CheckBox
	Public WithEvents cmdUpdate As System.Windows.Forms.Button
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Shape2 As System.Windows.Forms.Label
    Public WithEvents lbllogout As System.Windows.Forms.Label
    Public WithEvents Line6 As System.Windows.Forms.Label
    Public WithEvents Line1 As System.Windows.Forms.Label
    Friend WithEvents grdDetail As System.Windows.Forms.DataGridView
    Friend WithEvents ColId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNormalHr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col15Hr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col2Hr As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents Line4 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDetailClock))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.optWeekly = New System.Windows.Forms.RadioButton()
        Me.optMonthly = New System.Windows.Forms.RadioButton()
        Me.CheckAll = New System.Windows.Forms.CheckBox()
        Me.cmdUpdate = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Shape2 = New System.Windows.Forms.Label()
        Me.lbllogout = New System.Windows.Forms.Label()
        Me.Line6 = New System.Windows.Forms.Label()
        Me.Line1 = New System.Windows.Forms.Label()
        Me.Line4 = New System.Windows.Forms.Label()
        Me.grdDetail = New System.Windows.Forms.DataGridView()
        Me.ColId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNormalHr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col15Hr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col2Hr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.grdDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'optWeekly
        '
        Me.optWeekly.BackColor = System.Drawing.Color.Transparent
        Me.optWeekly.Cursor = System.Windows.Forms.Cursors.Default
        Me.optWeekly.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWeekly.ForeColor = System.Drawing.Color.White
        Me.optWeekly.Location = New System.Drawing.Point(405, 34)
        Me.optWeekly.Name = "optWeekly"
        Me.optWeekly.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optWeekly.Size = New System.Drawing.Size(14, 18)
        Me.optWeekly.TabIndex = 7
        Me.optWeekly.UseVisualStyleBackColor = False
        Me.optWeekly.Visible = False
        '
        'optMonthly
        '
        Me.optMonthly.BackColor = System.Drawing.Color.Transparent
        Me.optMonthly.Cursor = System.Windows.Forms.Cursors.Default
        Me.optMonthly.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMonthly.ForeColor = System.Drawing.Color.White
        Me.optMonthly.Location = New System.Drawing.Point(105, 35)
        Me.optMonthly.Name = "optMonthly"
        Me.optMonthly.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optMonthly.Size = New System.Drawing.Size(14, 18)
        Me.optMonthly.TabIndex = 5
        Me.optMonthly.Text = "Monthly"
        Me.optMonthly.UseVisualStyleBackColor = False
        Me.optMonthly.Visible = False
        '
        'CheckAll
        '
        Me.CheckAll.BackColor = System.Drawing.Color.Transparent
        Me.CheckAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckAll.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckAll.ForeColor = System.Drawing.Color.White
        Me.CheckAll.Location = New System.Drawing.Point(9, 549)
        Me.CheckAll.Name = "CheckAll"
        Me.CheckAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckAll.Size = New System.Drawing.Size(14, 16)
        Me.CheckAll.TabIndex = 3
        Me.CheckAll.Text = "Check1"
        Me.CheckAll.UseVisualStyleBackColor = False
        '
        'cmdUpdate
        '
        Me.cmdUpdate.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUpdate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUpdate.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUpdate.Location = New System.Drawing.Point(464, 542)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUpdate.Size = New System.Drawing.Size(89, 31)
        Me.cmdUpdate.TabIndex = 2
        Me.cmdUpdate.Text = "Update"
        Me.cmdUpdate.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Window
        Me.Label2.Location = New System.Drawing.Point(422, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(74, 15)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Weekly"
        Me.Label2.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Window
        Me.Label1.Location = New System.Drawing.Point(123, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(74, 15)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Monthly"
        Me.Label1.Visible = False
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.Transparent
        Me.Shape2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape2.Location = New System.Drawing.Point(12, 27)
        Me.Shape2.Name = "Shape2"
        Me.Shape2.Size = New System.Drawing.Size(540, 37)
        Me.Shape2.TabIndex = 10
        Me.Shape2.Visible = False
        '
        'lbllogout
        '
        Me.lbllogout.BackColor = System.Drawing.Color.Transparent
        Me.lbllogout.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbllogout.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllogout.ForeColor = System.Drawing.Color.White
        Me.lbllogout.Location = New System.Drawing.Point(27, 548)
        Me.lbllogout.Name = "lbllogout"
        Me.lbllogout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbllogout.Size = New System.Drawing.Size(64, 16)
        Me.lbllogout.TabIndex = 4
        Me.lbllogout.Text = "Show All"
        '
        'Line6
        '
        Me.Line6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line6.Location = New System.Drawing.Point(-1, 579)
        Me.Line6.Name = "Line6"
        Me.Line6.Size = New System.Drawing.Size(568, 1)
        Me.Line6.TabIndex = 11
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.Color.Red
        Me.Line1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Line1.ForeColor = System.Drawing.Color.Black
        Me.Line1.Location = New System.Drawing.Point(0, 0)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(1, 472)
        Me.Line1.TabIndex = 13
        Me.Line1.Text = "Line1"
        '
        'Line4
        '
        Me.Line4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line4.Location = New System.Drawing.Point(-1, 23)
        Me.Line4.Name = "Line4"
        Me.Line4.Size = New System.Drawing.Size(568, 1)
        Me.Line4.TabIndex = 14
        '
        'grdDetail
        '
        Me.grdDetail.AllowUserToAddRows = False
        Me.grdDetail.AllowUserToDeleteRows = False
        Me.grdDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDetail.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColId, Me.ColName, Me.ColNormalHr, Me.Col15Hr, Me.Col2Hr})
        Me.grdDetail.Location = New System.Drawing.Point(12, 27)
        Me.grdDetail.Name = "grdDetail"
        Me.grdDetail.RowHeadersVisible = False
        Me.grdDetail.Size = New System.Drawing.Size(540, 513)
        Me.grdDetail.TabIndex = 16
        '
        'ColId
        '
        Me.ColId.HeaderText = "Id"
        Me.ColId.Name = "ColId"
        Me.ColId.Visible = False
        '
        'ColName
        '
        Me.ColName.HeaderText = "Person Name"
        Me.ColName.Name = "ColName"
        Me.ColName.ReadOnly = True
        Me.ColName.Width = 210
        '
        'ColNormalHr
        '
        Me.ColNormalHr.HeaderText = "Normal Hours"
        Me.ColNormalHr.Name = "ColNormalHr"
        Me.ColNormalHr.Width = 120
        '
        'Col15Hr
        '
        Me.Col15Hr.HeaderText = "1.5* Hours"
        Me.Col15Hr.Name = "Col15Hr"
        '
        'Col2Hr
        '
        Me.Col2Hr.HeaderText = "2* Hours"
        Me.Col2Hr.Name = "Col2Hr"
        '
        'frmDetailClock
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(565, 588)
        Me.Controls.Add(Me.grdDetail)
        Me.Controls.Add(Me.optWeekly)
        Me.Controls.Add(Me.optMonthly)
        Me.Controls.Add(Me.CheckAll)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Shape2)
        Me.Controls.Add(Me.lbllogout)
        Me.Controls.Add(Me.Line6)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.Line4)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDetailClock"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Summary Clock Details"
        CType(Me.grdDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
