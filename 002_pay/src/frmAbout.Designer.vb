<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAbout))
        Me.LblApplicationVersionText = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lblShowProgress = New System.Windows.Forms.Label()
        Me.TimerAction = New System.Windows.Forms.Timer(Me.components)
        Me.PicApplication = New System.Windows.Forms.PictureBox()
        Me.PicLogo = New System.Windows.Forms.PictureBox()
        Me.LblValidationDate = New System.Windows.Forms.Label()
        Me.LblNoOfMoves = New System.Windows.Forms.Label()
        Me.LblRegisterDate = New System.Windows.Forms.Label()
        Me.LblEMail = New System.Windows.Forms.Label()
        Me.LblCompany = New System.Windows.Forms.Label()
        Me.LblVoucherNo = New System.Windows.Forms.Label()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        CType(Me.PicApplication, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblApplicationVersionText
        '
        Me.LblApplicationVersionText.BackColor = System.Drawing.Color.Transparent
        Me.LblApplicationVersionText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblApplicationVersionText.ForeColor = System.Drawing.Color.White
        Me.LblApplicationVersionText.Location = New System.Drawing.Point(90, 344)
        Me.LblApplicationVersionText.Name = "LblApplicationVersionText"
        Me.LblApplicationVersionText.Size = New System.Drawing.Size(185, 13)
        Me.LblApplicationVersionText.TabIndex = 1
        Me.LblApplicationVersionText.Text = "Application Version: 6.23.1"
        Me.LblApplicationVersionText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.ForeColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.LinkColor = System.Drawing.Color.White
        Me.LinkLabel1.Location = New System.Drawing.Point(108, 318)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(148, 13)
        Me.LinkLabel1.TabIndex = 4
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.vendor.example/support"
        '
        'lblShowProgress
        '
        Me.lblShowProgress.BackColor = System.Drawing.Color.Transparent
        Me.lblShowProgress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShowProgress.ForeColor = System.Drawing.Color.White
        Me.lblShowProgress.Location = New System.Drawing.Point(1, 419)
        Me.lblShowProgress.Name = "lblShowProgress"
        Me.lblShowProgress.Size = New System.Drawing.Size(370, 55)
        Me.lblShowProgress.TabIndex = 5
        Me.lblShowProgress.Text = "Loading..."
        Me.lblShowProgress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TimerAction
        '
        Me.TimerAction.Enabled = True
        '
        'PicApplication
        '
        Me.PicApplication.BackColor = System.Drawing.Color.Transparent
        Me.PicApplication.BackgroundImage = CType(resources.GetObject("PicApplication.BackgroundImage"), System.Drawing.Image)
        Me.PicApplication.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicApplication.Location = New System.Drawing.Point(4, 109)
        Me.PicApplication.Name = "PicApplication"
        Me.PicApplication.Size = New System.Drawing.Size(365, 71)
        Me.PicApplication.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicApplication.TabIndex = 2
        Me.PicApplication.TabStop = False
        '
        'PicLogo
        '
        Me.PicLogo.BackColor = System.Drawing.Color.Transparent
        Me.PicLogo.BackgroundImage = CType(resources.GetObject("PicLogo.BackgroundImage"), System.Drawing.Image)
        Me.PicLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicLogo.Location = New System.Drawing.Point(102, 6)
        Me.PicLogo.Name = "PicLogo"
        Me.PicLogo.Size = New System.Drawing.Size(165, 98)
        Me.PicLogo.TabIndex = 0
        Me.PicLogo.TabStop = False
        '
        'LblValidationDate
        '
        Me.LblValidationDate.BackColor = System.Drawing.Color.Transparent
        Me.LblValidationDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblValidationDate.ForeColor = System.Drawing.Color.White
        Me.LblValidationDate.Location = New System.Drawing.Point(16, 441)
        Me.LblValidationDate.Name = "LblValidationDate"
        Me.LblValidationDate.Size = New System.Drawing.Size(363, 17)
        Me.LblValidationDate.TabIndex = 8
        Me.LblValidationDate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblNoOfMoves
        '
        Me.LblNoOfMoves.BackColor = System.Drawing.Color.Transparent
        Me.LblNoOfMoves.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNoOfMoves.ForeColor = System.Drawing.Color.White
        Me.LblNoOfMoves.Location = New System.Drawing.Point(3, 290)
        Me.LblNoOfMoves.Name = "LblNoOfMoves"
        Me.LblNoOfMoves.Size = New System.Drawing.Size(363, 23)
        Me.LblNoOfMoves.TabIndex = 18
        Me.LblNoOfMoves.Text = "Number of License Moves :"
        Me.LblNoOfMoves.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblRegisterDate
        '
        Me.LblRegisterDate.BackColor = System.Drawing.Color.Transparent
        Me.LblRegisterDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRegisterDate.ForeColor = System.Drawing.Color.White
        Me.LblRegisterDate.Location = New System.Drawing.Point(3, 264)
        Me.LblRegisterDate.Name = "LblRegisterDate"
        Me.LblRegisterDate.Size = New System.Drawing.Size(363, 23)
        Me.LblRegisterDate.TabIndex = 17
        Me.LblRegisterDate.Text = "Registration Date :"
        Me.LblRegisterDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblEMail
        '
        Me.LblEMail.BackColor = System.Drawing.Color.Transparent
        Me.LblEMail.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEMail.ForeColor = System.Drawing.Color.White
        Me.LblEMail.Location = New System.Drawing.Point(3, 238)
        Me.LblEMail.Name = "LblEMail"
        Me.LblEMail.Size = New System.Drawing.Size(363, 23)
        Me.LblEMail.TabIndex = 16
        Me.LblEMail.Text = "Registered Email :"
        Me.LblEMail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblCompany
        '
        Me.LblCompany.BackColor = System.Drawing.Color.Transparent
        Me.LblCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCompany.ForeColor = System.Drawing.Color.White
        Me.LblCompany.Location = New System.Drawing.Point(3, 212)
        Me.LblCompany.Name = "LblCompany"
        Me.LblCompany.Size = New System.Drawing.Size(363, 23)
        Me.LblCompany.TabIndex = 15
        Me.LblCompany.Text = "Company Name :"
        Me.LblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblVoucherNo
        '
        Me.LblVoucherNo.BackColor = System.Drawing.Color.Transparent
        Me.LblVoucherNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVoucherNo.ForeColor = System.Drawing.Color.White
        Me.LblVoucherNo.Location = New System.Drawing.Point(3, 186)
        Me.LblVoucherNo.Name = "LblVoucherNo"
        Me.LblVoucherNo.Size = New System.Drawing.Size(363, 23)
        Me.LblVoucherNo.TabIndex = 14
        Me.LblVoucherNo.Text = "Server Voucher No :"
        Me.LblVoucherNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.ForeColor = System.Drawing.Color.Transparent
        Me.LinkLabel3.LinkColor = System.Drawing.Color.Yellow
        Me.LinkLabel3.Location = New System.Drawing.Point(35, 397)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(298, 13)
        Me.LinkLabel3.TabIndex = 20
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Tag = ""
        Me.LinkLabel3.Text = "Support whatsapp text only please : +27000000000"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.ForeColor = System.Drawing.Color.Transparent
        Me.LinkLabel2.LinkColor = System.Drawing.Color.Yellow
        Me.LinkLabel2.Location = New System.Drawing.Point(67, 367)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(212, 13)
        Me.LinkLabel2.TabIndex = 19
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Tag = "support@vendor.example"
        Me.LinkLabel2.Text = "Support email : support@vendor.example"
        '
        'FrmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.pay.My.Resources.Resources._4POSbg_1920_1080
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(369, 480)
        Me.ControlBox = False
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.LblNoOfMoves)
        Me.Controls.Add(Me.LblRegisterDate)
        Me.Controls.Add(Me.LblEMail)
        Me.Controls.Add(Me.LblCompany)
        Me.Controls.Add(Me.LblVoucherNo)
        Me.Controls.Add(Me.LblValidationDate)
        Me.Controls.Add(Me.lblShowProgress)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.PicApplication)
        Me.Controls.Add(Me.LblApplicationVersionText)
        Me.Controls.Add(Me.PicLogo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAbout"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About 4PAY"
        CType(Me.PicApplication, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PicLogo As System.Windows.Forms.PictureBox
    Friend WithEvents LblApplicationVersionText As System.Windows.Forms.Label
    Friend WithEvents PicApplication As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblShowProgress As System.Windows.Forms.Label
    Friend WithEvents TimerAction As System.Windows.Forms.Timer
    Friend WithEvents LblValidationDate As System.Windows.Forms.Label
    Friend WithEvents LblNoOfMoves As System.Windows.Forms.Label
    Friend WithEvents LblRegisterDate As System.Windows.Forms.Label
    Friend WithEvents LblEMail As System.Windows.Forms.Label
    Friend WithEvents LblCompany As System.Windows.Forms.Label
    Friend WithEvents LblVoucherNo As System.Windows.Forms.Label
    Friend WithEvents LinkLabel3 As LinkLabel
    Friend WithEvents LinkLabel2 As LinkLabel
End Class
