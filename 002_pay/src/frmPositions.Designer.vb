<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPositions
#Region "Windows Form Designer generated code "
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
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents cmdUndo2 As System.Windows.Forms.Button
	Public WithEvents cmdSave1 As System.Windows.Forms.Button
	Public WithEvents txtPosition As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPositions))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdUndo = New System.Windows.Forms.Button()
		Me.cmdSave = New System.Windows.Forms.Button()
		Me.cmdUndo2 = New System.Windows.Forms.Button()
		Me.cmdSave1 = New System.Windows.Forms.Button()
		Me.txtPosition = New System.Windows.Forms.TextBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.SuspendLayout()
		'
		'cmdUndo
		'
		Me.cmdUndo.BackColor = System.Drawing.Color.White
		Me.cmdUndo.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdUndo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdUndo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdUndo.Location = New System.Drawing.Point(38, 107)
		Me.cmdUndo.Name = "cmdUndo"
		Me.cmdUndo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdUndo.Size = New System.Drawing.Size(121, 40)
		Me.cmdUndo.TabIndex = 5
		Me.cmdUndo.Text = "&Undo"
		Me.cmdUndo.UseVisualStyleBackColor = False
		'
		'cmdSave
		'
		Me.cmdSave.BackColor = System.Drawing.Color.White
		Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSave.Location = New System.Drawing.Point(200, 107)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSave.Size = New System.Drawing.Size(114, 42)
		Me.cmdSave.TabIndex = 4
		Me.cmdSave.Text = "&Exit"
		Me.cmdSave.UseVisualStyleBackColor = False
		'
		'cmdUndo2
		'
		Me.cmdUndo2.BackColor = System.Drawing.SystemColors.ActiveCaptionText
		Me.cmdUndo2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdUndo2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdUndo2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdUndo2.Location = New System.Drawing.Point(241, 232)
		Me.cmdUndo2.Name = "cmdUndo2"
		Me.cmdUndo2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdUndo2.Size = New System.Drawing.Size(117, 42)
		Me.cmdUndo2.TabIndex = 3
		Me.cmdUndo2.Text = "&Undo"
		Me.cmdUndo2.UseVisualStyleBackColor = False
		'
		'cmdSave1
		'
		Me.cmdSave1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
		Me.cmdSave1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSave1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSave1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSave1.Location = New System.Drawing.Point(278, 204)
		Me.cmdSave1.Name = "cmdSave1"
		Me.cmdSave1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSave1.Size = New System.Drawing.Size(87, 40)
		Me.cmdSave1.TabIndex = 1
		Me.cmdSave1.Text = "&Exit"
		Me.cmdSave1.UseVisualStyleBackColor = False
		'
		'txtPosition
		'
		Me.txtPosition.AcceptsReturn = True
		Me.txtPosition.BackColor = System.Drawing.SystemColors.Window
		Me.txtPosition.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPosition.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPosition.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPosition.Location = New System.Drawing.Point(38, 51)
		Me.txtPosition.MaxLength = 0
		Me.txtPosition.Name = "txtPosition"
		Me.txtPosition.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPosition.Size = New System.Drawing.Size(278, 20)
		Me.txtPosition.TabIndex = 0
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.White
		Me.Label1.Location = New System.Drawing.Point(37, 26)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(253, 19)
		Me.Label1.TabIndex = 2
		Me.Label1.Text = "Please Enter the position below :"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'frmPositions
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
		Me.ClientSize = New System.Drawing.Size(378, 180)
		Me.ControlBox = False
		Me.Controls.Add(Me.cmdUndo)
		Me.Controls.Add(Me.cmdSave)
		Me.Controls.Add(Me.cmdUndo2)
		Me.Controls.Add(Me.cmdSave1)
		Me.Controls.Add(Me.txtPosition)
		Me.Controls.Add(Me.Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmPositions"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Position"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
