<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmmaintaindb
#Region "Windows Form Designer generated code "
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmmaintaindb))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.Command5 = New System.Windows.Forms.Button
        Me.Command1 = New System.Windows.Forms.Button
        Me.cmdout = New System.Windows.Forms.Button
        Me.cmdin = New System.Windows.Forms.Button
        Me.txtlogin = New System.Windows.Forms.TextBox
        Me.txtlogout = New System.Windows.Forms.TextBox
        Me.cmdok = New System.Windows.Forms.Button
        Me.cmdback = New System.Windows.Forms.Button
        Me.lblname = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Command5
        '
        Me.Command5.BackColor = System.Drawing.Color.White
        Me.Command5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command5.Image = My.Resources.Resources._1
        Me.Command5.Location = New System.Drawing.Point(344, 128)
        Me.Command5.Name = "Command5"
        Me.Command5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command5.Size = New System.Drawing.Size(97, 57)
        Me.Command5.TabIndex = 10
        Me.Command5.Text = "&Logout"
        Me.Command5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Command5.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.Color.White
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Image = My.Resources.Resources.Command1_Image
        Me.Command1.Location = New System.Drawing.Point(232, 128)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(97, 57)
        Me.Command1.TabIndex = 9
        Me.Command1.Text = "&Back"
        Me.Command1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Command1.UseVisualStyleBackColor = False
        '
        'cmdout
        '
        Me.cmdout.BackColor = System.Drawing.SystemColors.Control
        Me.cmdout.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdout.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdout.Location = New System.Drawing.Point(408, 96)
        Me.cmdout.Name = "cmdout"
        Me.cmdout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdout.Size = New System.Drawing.Size(33, 25)
        Me.cmdout.TabIndex = 8
        Me.cmdout.Text = "..."
        Me.cmdout.UseVisualStyleBackColor = False
        '
        'cmdin
        '
        Me.cmdin.BackColor = System.Drawing.SystemColors.Control
        Me.cmdin.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdin.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdin.Location = New System.Drawing.Point(408, 64)
        Me.cmdin.Name = "cmdin"
        Me.cmdin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdin.Size = New System.Drawing.Size(33, 25)
        Me.cmdin.TabIndex = 7
        Me.cmdin.Text = "..."
        Me.cmdin.UseVisualStyleBackColor = False
        '
        'txtlogin
        '
        Me.txtlogin.AcceptsReturn = True
        Me.txtlogin.BackColor = System.Drawing.SystemColors.Window
        Me.txtlogin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtlogin.Enabled = False
        Me.txtlogin.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlogin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtlogin.Location = New System.Drawing.Point(192, 64)
        Me.txtlogin.MaxLength = 0
        Me.txtlogin.Name = "txtlogin"
        Me.txtlogin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtlogin.Size = New System.Drawing.Size(217, 23)
        Me.txtlogin.TabIndex = 0
        '
        'txtlogout
        '
        Me.txtlogout.AcceptsReturn = True
        Me.txtlogout.BackColor = System.Drawing.SystemColors.Window
        Me.txtlogout.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtlogout.Enabled = False
        Me.txtlogout.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlogout.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtlogout.Location = New System.Drawing.Point(192, 96)
        Me.txtlogout.MaxLength = 0
        Me.txtlogout.Name = "txtlogout"
        Me.txtlogout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtlogout.Size = New System.Drawing.Size(217, 23)
        Me.txtlogout.TabIndex = 1
        '
        'cmdok
        '
        Me.cmdok.BackColor = System.Drawing.SystemColors.Control
        Me.cmdok.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdok.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdok.Location = New System.Drawing.Point(256, 280)
        Me.cmdok.Name = "cmdok"
        Me.cmdok.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdok.Size = New System.Drawing.Size(81, 33)
        Me.cmdok.TabIndex = 2
        Me.cmdok.Text = "&OK"
        Me.cmdok.UseVisualStyleBackColor = False
        '
        'cmdback
        '
        Me.cmdback.BackColor = System.Drawing.SystemColors.Control
        Me.cmdback.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdback.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdback.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdback.Location = New System.Drawing.Point(456, 288)
        Me.cmdback.Name = "cmdback"
        Me.cmdback.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdback.Size = New System.Drawing.Size(81, 33)
        Me.cmdback.TabIndex = 3
        Me.cmdback.Text = "&Back"
        Me.cmdback.UseVisualStyleBackColor = False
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
        Me.lblname.Size = New System.Drawing.Size(513, 25)
        Me.lblname.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(16, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(169, 25)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Login Date and Time:"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(16, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(169, 25)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Logout Date and Time:"
        '
        'frmmaintaindb
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = My.Resources.Resources.Image1_image
        Me.ClientSize = New System.Drawing.Size(477, 213)
        Me.Controls.Add(Me.Command5)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.cmdout)
        Me.Controls.Add(Me.cmdin)
        Me.Controls.Add(Me.txtlogin)
        Me.Controls.Add(Me.txtlogout)
        Me.Controls.Add(Me.cmdok)
        Me.Controls.Add(Me.cmdback)
        Me.Controls.Add(Me.lblname)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmmaintaindb"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "4CLOCK - Maintain Database"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Command5 As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents cmdout As System.Windows.Forms.Button
    Public WithEvents cmdin As System.Windows.Forms.Button
    Public WithEvents txtlogin As System.Windows.Forms.TextBox
    Public WithEvents txtlogout As System.Windows.Forms.TextBox
    Public WithEvents cmdok As System.Windows.Forms.Button
    Public WithEvents cmdback As System.Windows.Forms.Button
    Public WithEvents lblname As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
#End Region 
End Class
