Imports Microsoft.VisualBasic.Compatibility
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmWageUpdateProgress
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()>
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
	Public WithEvents cmdRun As System.Windows.Forms.Button
	Public WithEvents optWeekly As System.Windows.Forms.RadioButton
	Public WithEvents optMonthly As System.Windows.Forms.RadioButton
	Public WithEvents optAll As System.Windows.Forms.RadioButton
	Public WithEvents ProgressBar1 As AxMSComctlLib.AxProgressBar
	Public WithEvents _Label6_2 As System.Windows.Forms.Label
	Public WithEvents _Label6_0 As System.Windows.Forms.Label
	Public WithEvents _Label6_1 As System.Windows.Forms.Label
	Public WithEvents Label6 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWageUpdateProgress))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdRun = New System.Windows.Forms.Button()
        Me.optWeekly = New System.Windows.Forms.RadioButton()
        Me.optMonthly = New System.Windows.Forms.RadioButton()
        Me.optAll = New System.Windows.Forms.RadioButton()
        Me.ProgressBar1 = New AxMSComctlLib.AxProgressBar()
        Me._Label6_2 = New System.Windows.Forms.Label()
        Me.Label6 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me._Label6_0 = New System.Windows.Forms.Label()
        Me._Label6_1 = New System.Windows.Forms.Label()
        CType(Me.ProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdRun
        '
        Me.cmdRun.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRun.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRun.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRun.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRun.Location = New System.Drawing.Point(151, 93)
        Me.cmdRun.Name = "cmdRun"
        Me.cmdRun.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRun.Size = New System.Drawing.Size(100, 44)
        Me.cmdRun.TabIndex = 6
        Me.cmdRun.Text = "&Run"
        Me.cmdRun.UseVisualStyleBackColor = False
        '
        'optWeekly
        '
        Me.optWeekly.BackColor = System.Drawing.SystemColors.Window
        Me.optWeekly.Cursor = System.Windows.Forms.Cursors.Default
        Me.optWeekly.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optWeekly.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWeekly.ForeColor = System.Drawing.SystemColors.WindowText
        Me.optWeekly.Location = New System.Drawing.Point(271, 16)
        Me.optWeekly.Name = "optWeekly"
        Me.optWeekly.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optWeekly.Size = New System.Drawing.Size(13, 12)
        Me.optWeekly.TabIndex = 2
        Me.optWeekly.TabStop = True
        Me.optWeekly.Text = "Option1"
        Me.optWeekly.UseVisualStyleBackColor = False
        '
        'optMonthly
        '
        Me.optMonthly.BackColor = System.Drawing.SystemColors.Window
        Me.optMonthly.Checked = True
        Me.optMonthly.Cursor = System.Windows.Forms.Cursors.Default
        Me.optMonthly.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optMonthly.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMonthly.ForeColor = System.Drawing.SystemColors.WindowText
        Me.optMonthly.Location = New System.Drawing.Point(69, 16)
        Me.optMonthly.Name = "optMonthly"
        Me.optMonthly.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optMonthly.Size = New System.Drawing.Size(14, 14)
        Me.optMonthly.TabIndex = 1
        Me.optMonthly.TabStop = True
        Me.optMonthly.Text = "Option1"
        Me.optMonthly.UseVisualStyleBackColor = False
        '
        'optAll
        '
        Me.optAll.BackColor = System.Drawing.SystemColors.Control
        Me.optAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.optAll.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optAll.Location = New System.Drawing.Point(458, 25)
        Me.optAll.Name = "optAll"
        Me.optAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optAll.Size = New System.Drawing.Size(15, 15)
        Me.optAll.TabIndex = 0
        Me.optAll.TabStop = True
        Me.optAll.UseVisualStyleBackColor = False
        Me.optAll.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(4, 51)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.OcxState = CType(resources.GetObject("ProgressBar1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ProgressBar1.Size = New System.Drawing.Size(405, 24)
        Me.ProgressBar1.TabIndex = 7
        '
        '_Label6_2
        '
        Me._Label6_2.BackColor = System.Drawing.Color.Transparent
        Me._Label6_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label6_2.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label6.SetIndex(Me._Label6_2, CType(2, Short))
        Me._Label6_2.Location = New System.Drawing.Point(450, 24)
        Me._Label6_2.Name = "_Label6_2"
        Me._Label6_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label6_2.Size = New System.Drawing.Size(35, 16)
        Me._Label6_2.TabIndex = 5
        Me._Label6_2.Text = "All"
        Me._Label6_2.Visible = False
        '
        '_Label6_0
        '
        Me._Label6_0.BackColor = System.Drawing.Color.Transparent
        Me._Label6_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_0.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label6_0.ForeColor = System.Drawing.SystemColors.HighlightText
        Me._Label6_0.Location = New System.Drawing.Point(81, 16)
        Me._Label6_0.Name = "_Label6_0"
        Me._Label6_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label6_0.Size = New System.Drawing.Size(63, 16)
        Me._Label6_0.TabIndex = 3
        Me._Label6_0.Text = "Monthly"
        '
        '_Label6_1
        '
        Me._Label6_1.BackColor = System.Drawing.Color.Transparent
        Me._Label6_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label6_1.ForeColor = System.Drawing.SystemColors.HighlightText
        Me._Label6_1.Location = New System.Drawing.Point(283, 15)
        Me._Label6_1.Name = "_Label6_1"
        Me._Label6_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label6_1.Size = New System.Drawing.Size(66, 16)
        Me._Label6_1.TabIndex = 4
        Me._Label6_1.Text = "Weekly"
        '
        'frmWageUpdateProgress
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(416, 143)
        Me.Controls.Add(Me.cmdRun)
        Me.Controls.Add(Me.optWeekly)
        Me.Controls.Add(Me.optMonthly)
        Me.Controls.Add(Me.optAll)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me._Label6_2)
        Me.Controls.Add(Me._Label6_1)
        Me.Controls.Add(Me._Label6_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWageUpdateProgress"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Wage Update"
        CType(Me.ProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
