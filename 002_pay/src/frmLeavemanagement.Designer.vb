Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmLeavemanagement
#Region "Windows Form Designer generated code"
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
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
    Public WithEvents cmdUndo As System.Windows.Forms.Button
    Public WithEvents cmdClose As System.Windows.Forms.Button
   	Public WithEvents cmdDelete As System.Windows.Forms.Button
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents cmdUndo1 As System.Windows.Forms.Button
    Public WithEvents txtDaysCarriedOver As System.Windows.Forms.TextBox
    Public WithEvents txtLastDateLeaveTaken As System.Windows.Forms.TextBox
    Public WithEvents txtLeaveDaysTaken As System.Windows.Forms.TextBox
    Public WithEvents txtLeaveDaysEarned As System.Windows.Forms.TextBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdClose1 As System.Windows.Forms.Button
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents txtDays As System.Windows.Forms.TextBox
    Public WithEvents txtDaysDue As System.Windows.Forms.TextBox
    Public WithEvents txtStartDate As System.Windows.Forms.TextBox
    Public WithEvents txtEndDate As System.Windows.Forms.TextBox
    Public WithEvents DTPicker1 As AxMSComCtl2.AxDTPicker
    Public WithEvents cboLeaveTypes As AxMSDataListLib.AxDataCombo
    Public WithEvents DTPicker2 As AxMSComCtl2.AxDTPicker
    Public WithEvents DTPicker3 As AxMSComCtl2.AxDTPicker
    Public WithEvents lblLeavePerson As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lvwLeavemenagement As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents Label5 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLeavemanagement))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdUndo = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.lvwLeavemenagement = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdUndo1 = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.txtDaysCarriedOver = New System.Windows.Forms.TextBox()
        Me.txtLastDateLeaveTaken = New System.Windows.Forms.TextBox()
        Me.txtLeaveDaysTaken = New System.Windows.Forms.TextBox()
        Me.txtLeaveDaysEarned = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdClose1 = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.txtDays = New System.Windows.Forms.TextBox()
        Me.txtDaysDue = New System.Windows.Forms.TextBox()
        Me.txtStartDate = New System.Windows.Forms.TextBox()
        Me.txtEndDate = New System.Windows.Forms.TextBox()
        Me.DTPicker1 = New AxMSComCtl2.AxDTPicker()
        Me.cboLeaveTypes = New AxMSDataListLib.AxDataCombo()
        Me.DTPicker2 = New AxMSComCtl2.AxDTPicker()
        Me.DTPicker3 = New AxMSComCtl2.AxDTPicker()
        Me.lblLeavePerson = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Frame2.SuspendLayout()
        CType(Me.lvwLeavemenagement, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.DTPicker1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboLeaveTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTPicker2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTPicker3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdUndo
        '
        Me.cmdUndo.BackColor = System.Drawing.Color.White
        Me.cmdUndo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUndo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUndo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUndo.Location = New System.Drawing.Point(423, 376)
        Me.cmdUndo.Name = "cmdUndo"
        Me.cmdUndo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUndo.Size = New System.Drawing.Size(103, 44)
        Me.cmdUndo.TabIndex = 30
        Me.cmdUndo.Text = "&Undo"
        Me.cmdUndo.UseVisualStyleBackColor = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.Color.White
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(538, 377)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(107, 44)
        Me.cmdClose.TabIndex = 29
        Me.cmdClose.Text = "&Exit"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.lvwLeavemenagement)
        Me.Frame2.Controls.Add(Me.cmdDelete)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.Color.White
        Me.Frame2.Location = New System.Drawing.Point(272, 163)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(376, 207)
        Me.Frame2.TabIndex = 26
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "History"
        '
        'lvwLeavemenagement
        '
        Me.lvwLeavemenagement.AllowUserToAddRows = False
        Me.lvwLeavemenagement.AllowUserToDeleteRows = False
        Me.lvwLeavemenagement.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.lvwLeavemenagement.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.lvwLeavemenagement.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7})
        Me.lvwLeavemenagement.Location = New System.Drawing.Point(3, 16)
        Me.lvwLeavemenagement.MultiSelect = False
        Me.lvwLeavemenagement.Name = "lvwLeavemenagement"
        Me.lvwLeavemenagement.ReadOnly = True
        Me.lvwLeavemenagement.RowHeadersVisible = False
        Me.lvwLeavemenagement.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.lvwLeavemenagement.Size = New System.Drawing.Size(369, 155)
        Me.lvwLeavemenagement.TabIndex = 29
        '
        'Column1
        '
        Me.Column1.HeaderText = "ID"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        '
        'Column2
        '
        Me.Column2.HeaderText = "Leave Type"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.HeaderText = "Days Taken"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.HeaderText = "Start Date"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.HeaderText = "End Date"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'Column6
        '
        Me.Column6.HeaderText = "Processed"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Visible = False
        '
        'Column7
        '
        Me.Column7.HeaderText = "WageId"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Visible = False
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDelete.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelete.Location = New System.Drawing.Point(8, 176)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDelete.Size = New System.Drawing.Size(71, 26)
        Me.cmdDelete.TabIndex = 28
        Me.cmdDelete.Text = "&Remove"
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'cmdUndo1
        '
        Me.cmdUndo1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUndo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUndo1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUndo1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUndo1.Location = New System.Drawing.Point(263, 444)
        Me.cmdUndo1.Name = "cmdUndo1"
        Me.cmdUndo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUndo1.Size = New System.Drawing.Size(76, 23)
        Me.cmdUndo1.TabIndex = 23
        Me.cmdUndo1.Text = "&Undo"
        Me.cmdUndo1.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.txtDaysCarriedOver)
        Me.Frame1.Controls.Add(Me.txtLastDateLeaveTaken)
        Me.Frame1.Controls.Add(Me.txtLeaveDaysTaken)
        Me.Frame1.Controls.Add(Me.txtLeaveDaysEarned)
        Me.Frame1.Controls.Add(Me.Label10)
        Me.Frame1.Controls.Add(Me.Label9)
        Me.Frame1.Controls.Add(Me.Label8)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.Color.White
        Me.Frame1.Location = New System.Drawing.Point(274, 44)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(375, 115)
        Me.Frame1.TabIndex = 16
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Annual Leave"
        '
        'txtDaysCarriedOver
        '
        Me.txtDaysCarriedOver.AcceptsReturn = True
        Me.txtDaysCarriedOver.BackColor = System.Drawing.Color.White
        Me.txtDaysCarriedOver.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDaysCarriedOver.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysCarriedOver.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDaysCarriedOver.Location = New System.Drawing.Point(261, 79)
        Me.txtDaysCarriedOver.MaxLength = 0
        Me.txtDaysCarriedOver.Name = "txtDaysCarriedOver"
        Me.txtDaysCarriedOver.ReadOnly = True
        Me.txtDaysCarriedOver.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDaysCarriedOver.Size = New System.Drawing.Size(98, 20)
        Me.txtDaysCarriedOver.TabIndex = 24
        Me.txtDaysCarriedOver.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLastDateLeaveTaken
        '
        Me.txtLastDateLeaveTaken.AcceptsReturn = True
        Me.txtLastDateLeaveTaken.BackColor = System.Drawing.Color.White
        Me.txtLastDateLeaveTaken.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLastDateLeaveTaken.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastDateLeaveTaken.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLastDateLeaveTaken.Location = New System.Drawing.Point(261, 56)
        Me.txtLastDateLeaveTaken.MaxLength = 0
        Me.txtLastDateLeaveTaken.Name = "txtLastDateLeaveTaken"
        Me.txtLastDateLeaveTaken.ReadOnly = True
        Me.txtLastDateLeaveTaken.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLastDateLeaveTaken.Size = New System.Drawing.Size(98, 20)
        Me.txtLastDateLeaveTaken.TabIndex = 22
        Me.txtLastDateLeaveTaken.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLeaveDaysTaken
        '
        Me.txtLeaveDaysTaken.AcceptsReturn = True
        Me.txtLeaveDaysTaken.BackColor = System.Drawing.Color.White
        Me.txtLeaveDaysTaken.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLeaveDaysTaken.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLeaveDaysTaken.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLeaveDaysTaken.Location = New System.Drawing.Point(261, 32)
        Me.txtLeaveDaysTaken.MaxLength = 0
        Me.txtLeaveDaysTaken.Name = "txtLeaveDaysTaken"
        Me.txtLeaveDaysTaken.ReadOnly = True
        Me.txtLeaveDaysTaken.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLeaveDaysTaken.Size = New System.Drawing.Size(98, 20)
        Me.txtLeaveDaysTaken.TabIndex = 18
        Me.txtLeaveDaysTaken.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLeaveDaysEarned
        '
        Me.txtLeaveDaysEarned.AcceptsReturn = True
        Me.txtLeaveDaysEarned.BackColor = System.Drawing.Color.White
        Me.txtLeaveDaysEarned.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLeaveDaysEarned.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLeaveDaysEarned.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLeaveDaysEarned.Location = New System.Drawing.Point(261, 9)
        Me.txtLeaveDaysEarned.MaxLength = 0
        Me.txtLeaveDaysEarned.Name = "txtLeaveDaysEarned"
        Me.txtLeaveDaysEarned.ReadOnly = True
        Me.txtLeaveDaysEarned.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLeaveDaysEarned.Size = New System.Drawing.Size(98, 20)
        Me.txtLeaveDaysEarned.TabIndex = 17
        Me.txtLeaveDaysEarned.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(34, 83)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(222, 17)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "Days Carried Over From Previous Year(s):"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(121, 59)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(134, 17)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Last Date Leave Taken:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(154, 34)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(100, 17)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Leave Days taken:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(93, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(163, 16)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Leave Days Earned:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdClose1
        '
        Me.cmdClose1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose1.Location = New System.Drawing.Point(574, 441)
        Me.cmdClose1.Name = "cmdClose1"
        Me.cmdClose1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose1.Size = New System.Drawing.Size(81, 23)
        Me.cmdClose1.TabIndex = 13
        Me.cmdClose1.Text = "&Exit"
        Me.cmdClose1.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(280, 455)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(87, 23)
        Me.cmdSave.TabIndex = 12
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        Me.cmdSave.Visible = False
        '
        'txtDays
        '
        Me.txtDays.AcceptsReturn = True
        Me.txtDays.BackColor = System.Drawing.Color.White
        Me.txtDays.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDays.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDays.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDays.Location = New System.Drawing.Point(95, 189)
        Me.txtDays.MaxLength = 0
        Me.txtDays.Name = "txtDays"
        Me.txtDays.ReadOnly = True
        Me.txtDays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDays.Size = New System.Drawing.Size(147, 20)
        Me.txtDays.TabIndex = 5
        '
        'txtDaysDue
        '
        Me.txtDaysDue.AcceptsReturn = True
        Me.txtDaysDue.BackColor = System.Drawing.Color.White
        Me.txtDaysDue.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDaysDue.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysDue.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDaysDue.Location = New System.Drawing.Point(97, 85)
        Me.txtDaysDue.MaxLength = 0
        Me.txtDaysDue.Name = "txtDaysDue"
        Me.txtDaysDue.ReadOnly = True
        Me.txtDaysDue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDaysDue.Size = New System.Drawing.Size(145, 20)
        Me.txtDaysDue.TabIndex = 3
        '
        'txtStartDate
        '
        Me.txtStartDate.AcceptsReturn = True
        Me.txtStartDate.BackColor = System.Drawing.SystemColors.Window
        Me.txtStartDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStartDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStartDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStartDate.Location = New System.Drawing.Point(96, 122)
        Me.txtStartDate.MaxLength = 0
        Me.txtStartDate.Name = "txtStartDate"
        Me.txtStartDate.ReadOnly = True
        Me.txtStartDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStartDate.Size = New System.Drawing.Size(128, 20)
        Me.txtStartDate.TabIndex = 1
        '
        'txtEndDate
        '
        Me.txtEndDate.AcceptsReturn = True
        Me.txtEndDate.BackColor = System.Drawing.SystemColors.Window
        Me.txtEndDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEndDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEndDate.Location = New System.Drawing.Point(96, 155)
        Me.txtEndDate.MaxLength = 0
        Me.txtEndDate.Name = "txtEndDate"
        Me.txtEndDate.ReadOnly = True
        Me.txtEndDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEndDate.Size = New System.Drawing.Size(127, 20)
        Me.txtEndDate.TabIndex = 0
        '
        'DTPicker1
        '
        Me.DTPicker1.Location = New System.Drawing.Point(223, 122)
        Me.DTPicker1.Name = "DTPicker1"
        Me.DTPicker1.OcxState = CType(resources.GetObject("DTPicker1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.DTPicker1.Size = New System.Drawing.Size(19, 20)
        Me.DTPicker1.TabIndex = 2
        '
        'cboLeaveTypes
        '
        Me.cboLeaveTypes.Location = New System.Drawing.Point(95, 50)
        Me.cboLeaveTypes.Name = "cboLeaveTypes"
        Me.cboLeaveTypes.OcxState = CType(resources.GetObject("cboLeaveTypes.OcxState"), System.Windows.Forms.AxHost.State)
        Me.cboLeaveTypes.RowSource = Nothing
        Me.cboLeaveTypes.Size = New System.Drawing.Size(172, 21)
        Me.cboLeaveTypes.TabIndex = 4
        '
        'DTPicker2
        '
        Me.DTPicker2.Location = New System.Drawing.Point(222, 154)
        Me.DTPicker2.Name = "DTPicker2"
        Me.DTPicker2.OcxState = CType(resources.GetObject("DTPicker2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.DTPicker2.Size = New System.Drawing.Size(20, 21)
        Me.DTPicker2.TabIndex = 6
        '
        'DTPicker3
        '
        Me.DTPicker3.Location = New System.Drawing.Point(365, 489)
        Me.DTPicker3.Name = "DTPicker3"
        Me.DTPicker3.OcxState = CType(resources.GetObject("DTPicker3.OcxState"), System.Windows.Forms.AxHost.State)
        Me.DTPicker3.Size = New System.Drawing.Size(20, 20)
        Me.DTPicker3.TabIndex = 15
        '
        'lblLeavePerson
        '
        Me.lblLeavePerson.BackColor = System.Drawing.Color.Transparent
        Me.lblLeavePerson.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLeavePerson.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeavePerson.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblLeavePerson.Location = New System.Drawing.Point(8, 8)
        Me.lblLeavePerson.Name = "lblLeavePerson"
        Me.lblLeavePerson.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLeavePerson.Size = New System.Drawing.Size(644, 31)
        Me.lblLeavePerson.TabIndex = 14
        Me.lblLeavePerson.Text = "Leave Type"
        Me.lblLeavePerson.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label4.Location = New System.Drawing.Point(4, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(81, 20)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Start Date:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label1.Location = New System.Drawing.Point(4, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(82, 20)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Leave Type:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label2.Location = New System.Drawing.Point(4, 183)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(81, 34)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Working Days Taken:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label3.Location = New System.Drawing.Point(4, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(77, 20)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Days Avail.:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label5.Location = New System.Drawing.Point(4, 170)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(72, 17)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "End Date:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmLeavemanagement
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(651, 425)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdUndo)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.cmdUndo1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdClose1)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.txtDays)
        Me.Controls.Add(Me.txtDaysDue)
        Me.Controls.Add(Me.txtStartDate)
        Me.Controls.Add(Me.txtEndDate)
        Me.Controls.Add(Me.DTPicker1)
        Me.Controls.Add(Me.cboLeaveTypes)
        Me.Controls.Add(Me.DTPicker2)
        Me.Controls.Add(Me.DTPicker3)
        Me.Controls.Add(Me.lblLeavePerson)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label5)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLeavemanagement"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Leave Inputs"
        Me.Frame2.ResumeLayout(False)
        CType(Me.lvwLeavemenagement, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.DTPicker1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboLeaveTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTPicker2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTPicker3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
