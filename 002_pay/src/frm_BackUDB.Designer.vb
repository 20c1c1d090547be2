Partial Class frm_BackUDB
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
	Public WithEvents cmdBackUpDB As System.Windows.Forms.Button
    '**NOTE: The following procedure is required by the Windows Form Designer
    '**It can be modified using the Windows Form Designer.
    '**Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_BackUDB))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdBackUpDB = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cmdBackUpDB
        '
        Me.cmdBackUpDB.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBackUpDB.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBackUpDB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBackUpDB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBackUpDB.Location = New System.Drawing.Point(94, 111)
        Me.cmdBackUpDB.Name = "cmdBackUpDB"
        Me.cmdBackUpDB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBackUpDB.Size = New System.Drawing.Size(123, 37)
        Me.cmdBackUpDB.TabIndex = 0
        Me.cmdBackUpDB.Text = "Back UP DB"
        Me.cmdBackUpDB.UseVisualStyleBackColor = False
        '
        'frm_BackUDB
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(312, 213)
        Me.Controls.Add(Me.cmdBackUpDB)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_BackUDB"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DB Back Up"
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
