<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm4PAYWarning
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents cmdPrint As System.Windows.Forms.Button
	Public WithEvents txtAction As System.Windows.Forms.TextBox
	Public WithEvents dtDateIssued As AxMSComCtl2.AxDTPicker
	Public WithEvents txtDisgnation As System.Windows.Forms.TextBox
	Public WithEvents txtIssuedBy As System.Windows.Forms.TextBox
	Public WithEvents txtOffenceDescription As System.Windows.Forms.TextBox
	Public WithEvents dtExpiryDate As AxMSComCtl2.AxDTPicker
	Public WithEvents lblName As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm4PAYWarning))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.txtAction = New System.Windows.Forms.TextBox()
        Me.dtDateIssued = New AxMSComCtl2.AxDTPicker()
        Me.txtDisgnation = New System.Windows.Forms.TextBox()
        Me.txtIssuedBy = New System.Windows.Forms.TextBox()
        Me.txtOffenceDescription = New System.Windows.Forms.TextBox()
        Me.dtExpiryDate = New AxMSComCtl2.AxDTPicker()
        Me.lblName = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.dtDateIssued, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtExpiryDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrint.Location = New System.Drawing.Point(128, 402)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrint.Size = New System.Drawing.Size(173, 42)
        Me.cmdPrint.TabIndex = 6
        Me.cmdPrint.Text = "Save && Print"
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'txtAction
        '
        Me.txtAction.AcceptsReturn = True
        Me.txtAction.BackColor = System.Drawing.SystemColors.Window
        Me.txtAction.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAction.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAction.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txtAction.Location = New System.Drawing.Point(127, 284)
        Me.txtAction.MaxLength = 500
        Me.txtAction.Multiline = True
        Me.txtAction.Name = "txtAction"
        Me.txtAction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAction.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAction.Size = New System.Drawing.Size(289, 110)
        Me.txtAction.TabIndex = 5
        '
        'dtDateIssued
        '
        Me.dtDateIssued.Location = New System.Drawing.Point(128, 222)
        Me.dtDateIssued.Name = "dtDateIssued"
        Me.dtDateIssued.OcxState = CType(resources.GetObject("dtDateIssued.OcxState"), System.Windows.Forms.AxHost.State)
        Me.dtDateIssued.Size = New System.Drawing.Size(171, 24)
        Me.dtDateIssued.TabIndex = 3
        '
        'txtDisgnation
        '
        Me.txtDisgnation.AcceptsReturn = True
        Me.txtDisgnation.BackColor = System.Drawing.SystemColors.Window
        Me.txtDisgnation.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDisgnation.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDisgnation.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txtDisgnation.Location = New System.Drawing.Point(126, 72)
        Me.txtDisgnation.MaxLength = 100
        Me.txtDisgnation.Name = "txtDisgnation"
        Me.txtDisgnation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDisgnation.Size = New System.Drawing.Size(171, 20)
        Me.txtDisgnation.TabIndex = 1
        '
        'txtIssuedBy
        '
        Me.txtIssuedBy.AcceptsReturn = True
        Me.txtIssuedBy.BackColor = System.Drawing.SystemColors.Window
        Me.txtIssuedBy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIssuedBy.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIssuedBy.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txtIssuedBy.Location = New System.Drawing.Point(126, 45)
        Me.txtIssuedBy.MaxLength = 100
        Me.txtIssuedBy.Name = "txtIssuedBy"
        Me.txtIssuedBy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIssuedBy.Size = New System.Drawing.Size(171, 20)
        Me.txtIssuedBy.TabIndex = 0
        '
        'txtOffenceDescription
        '
        Me.txtOffenceDescription.AcceptsReturn = True
        Me.txtOffenceDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtOffenceDescription.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOffenceDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOffenceDescription.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txtOffenceDescription.Location = New System.Drawing.Point(127, 101)
        Me.txtOffenceDescription.MaxLength = 500
        Me.txtOffenceDescription.Multiline = True
        Me.txtOffenceDescription.Name = "txtOffenceDescription"
        Me.txtOffenceDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOffenceDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOffenceDescription.Size = New System.Drawing.Size(289, 113)
        Me.txtOffenceDescription.TabIndex = 2
        '
        'dtExpiryDate
        '
        Me.dtExpiryDate.Location = New System.Drawing.Point(128, 255)
        Me.dtExpiryDate.Name = "dtExpiryDate"
        Me.dtExpiryDate.OcxState = CType(resources.GetObject("dtExpiryDate.OcxState"), System.Windows.Forms.AxHost.State)
        Me.dtExpiryDate.Size = New System.Drawing.Size(171, 24)
        Me.dtExpiryDate.TabIndex = 4
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblName.Location = New System.Drawing.Point(6, 4)
        Me.lblName.Name = "lblName"
        Me.lblName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName.Size = New System.Drawing.Size(457, 32)
        Me.lblName.TabIndex = 13
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.Window
        Me.Label6.Location = New System.Drawing.Point(6, 283)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(117, 46)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Action required to Avoid further displinary:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.Window
        Me.Label5.Location = New System.Drawing.Point(4, 257)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(117, 17)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Expiry Date:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.Window
        Me.Label4.Location = New System.Drawing.Point(4, 224)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(117, 17)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Date Issued:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.Window
        Me.Label3.Location = New System.Drawing.Point(40, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(75, 17)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Designation:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Window
        Me.Label1.Location = New System.Drawing.Point(47, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(75, 17)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Issued by:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Window
        Me.Label2.Location = New System.Drawing.Point(3, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(117, 17)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Offence Description:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frm4PAYWarning
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = My.Resources.Resources.BackgroundImage
        Me.ClientSize = New System.Drawing.Size(468, 452)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.txtAction)
        Me.Controls.Add(Me.dtDateIssued)
        Me.Controls.Add(Me.txtDisgnation)
        Me.Controls.Add(Me.txtIssuedBy)
        Me.Controls.Add(Me.txtOffenceDescription)
        Me.Controls.Add(Me.dtExpiryDate)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm4PAYWarning"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Warning"
        CType(Me.dtDateIssued, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtExpiryDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
