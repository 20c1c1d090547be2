<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmLogOutReason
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
		Call InitializeComponent()
	End Sub
	'Windows Form overrides dispose to clean up the component list.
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
    Public WithEvents cmdexport As System.Windows.Forms.Button
    Public WithEvents txtLogOutReason As System.Windows.Forms.TextBox
    Public WithEvents Image3 As System.Windows.Forms.PictureBox
    Public WithEvents Line2 As System.Windows.Forms.Label
    Public WithEvents Line4 As System.Windows.Forms.Label
    Public WithEvents Line7 As System.Windows.Forms.Label
    Public WithEvents Image2 As System.Windows.Forms.PictureBox
    Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmLogOutReason))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.ToolTip1.Active = True
        Me.cmdexport = New System.Windows.Forms.Button
        Me.txtLogOutReason = New System.Windows.Forms.TextBox
        Me.Image3 = New System.Windows.Forms.PictureBox
        Me.Line2 = New System.Windows.Forms.Label
        Me.Line4 = New System.Windows.Forms.Label
        Me.Line7 = New System.Windows.Forms.Label
        Me.Image2 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Text = "Log Out Reason"
        Me.ClientSize = New System.Drawing.Size(443, 208)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.Icon = CType(resources.GetObject("frmLogOutReason.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.BackgroundImage = CType(resources.GetObject("frmLogOutReason.BackgroundImage"), System.Drawing.Image)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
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
        Me.Name = "frmLogOutReason"
        Me.cmdexport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdexport.BackColor = System.Drawing.Color.White
        Me.cmdexport.Text = "&Save Reason"
        Me.cmdexport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdexport.Size = New System.Drawing.Size(145, 42)
        Me.cmdexport.Location = New System.Drawing.Point(120, 125)
        Me.cmdexport.Image = CType(resources.GetObject("cmdexport.Image"), System.Drawing.Image)
        Me.cmdexport.TabIndex = 1
        Me.cmdexport.CausesValidation = True
        Me.cmdexport.Enabled = True
        Me.cmdexport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdexport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdexport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdexport.TabStop = True
        Me.cmdexport.Name = "cmdexport"
        Me.txtLogOutReason.AutoSize = False
        Me.txtLogOutReason.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogOutReason.Size = New System.Drawing.Size(331, 29)
        Me.txtLogOutReason.Location = New System.Drawing.Point(8, 86)
        Me.txtLogOutReason.TabIndex = 0
        Me.txtLogOutReason.AcceptsReturn = True
        Me.txtLogOutReason.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtLogOutReason.BackColor = System.Drawing.SystemColors.Window
        Me.txtLogOutReason.CausesValidation = True
        Me.txtLogOutReason.Enabled = True
        Me.txtLogOutReason.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLogOutReason.HideSelection = True
        Me.txtLogOutReason.ReadOnly = False
        Me.txtLogOutReason.MaxLength = 0
        Me.txtLogOutReason.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLogOutReason.MultiLine = False
        Me.txtLogOutReason.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLogOutReason.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtLogOutReason.TabStop = True
        Me.txtLogOutReason.Visible = True
        Me.txtLogOutReason.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtLogOutReason.Name = "txtLogOutReason"
        Me.Image3.Size = New System.Drawing.Size(38, 38)
        Me.Image3.Location = New System.Drawing.Point(381, 36)
        Me.Image3.Image = CType(resources.GetObject("Image3.Image"), System.Drawing.Image)
        Me.Image3.Enabled = True
        Me.Image3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Image3.Visible = True
        Me.Image3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Image3.Name = "Image3"
        Me.Line2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line2.Visible = True
        Me.Line2.Location = New System.Drawing.Point(10, 48)
        Me.Line2.Width = 392
        Me.Line2.Height = 1
        Me.Line2.Name = "Line2"
        Me.Line4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line4.Visible = True
        Me.Line4.Location = New System.Drawing.Point(9, 190)
        Me.Line4.Width = 392
        Me.Line4.Height = 1
        Me.Line4.Name = "Line4"
        Me.Line7.Visible = True
        Me.Line7.BackColor = System.Drawing.Color.Red
        Me.Line7.ForeColor = System.Drawing.Color.Black
        Me.Line7.Location = New System.Drawing.Point(402, 59)
        Me.Line7.Width = 1
        Me.Line7.Height = 129
        Me.Line7.Text = "Line7"
        Me.Line7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Line7.Name = "Line7"
        Me.Image2.Size = New System.Drawing.Size(70, 70)
        Me.Image2.Location = New System.Drawing.Point(366, 21)
        Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
        Me.Image2.Enabled = True
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Image2.Visible = True
        Me.Image2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Image2.Name = "Image2"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label1.Text = "Logout reason:"
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Size = New System.Drawing.Size(103, 25)
        Me.Label1.Location = New System.Drawing.Point(6, 58)
        Me.Label1.TabIndex = 2
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Enabled = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.UseMnemonic = True
        Me.Label1.Visible = True
        Me.Label1.AutoSize = False
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label1.Name = "Label1"
        Me.Controls.Add(cmdexport)
        Me.Controls.Add(txtLogOutReason)
        Me.Controls.Add(Image3)
        Me.Controls.Add(Line2)
        Me.Controls.Add(Line4)
        Me.Controls.Add(Line7)
        Me.Controls.Add(Image2)
        Me.Controls.Add(Label1)
    End Sub
#End Region 
End Class
