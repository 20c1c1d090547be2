<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdditionalInfor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents txtConditions As System.Windows.Forms.TextBox
    Public WithEvents txtIssuedAt As System.Windows.Forms.TextBox
    Public WithEvents txtPermitNo As System.Windows.Forms.TextBox
    Public WithEvents txtOther As System.Windows.Forms.TextBox
    Public WithEvents txtDocumentNo As System.Windows.Forms.TextBox
    Public WithEvents txtVisaDescription As System.Windows.Forms.TextBox
    Public WithEvents txtVisaNumber As System.Windows.Forms.TextBox
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents cmdUndo As System.Windows.Forms.Button
    Public WithEvents dtVisaDateOfIssue As AxMSComCtl2.AxDTPicker
    Public WithEvents dtVisaDateOfExpiry As AxMSComCtl2.AxDTPicker
    Public WithEvents dtPassportDateOfIssue As AxMSComCtl2.AxDTPicker
    Public WithEvents dtPassportDateOfExpiry As AxMSComCtl2.AxDTPicker
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents cmdWarning As System.Windows.Forms.Button
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents lblName As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdditionalInfor))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.txtConditions = New System.Windows.Forms.TextBox()
        Me.txtIssuedAt = New System.Windows.Forms.TextBox()
        Me.txtPermitNo = New System.Windows.Forms.TextBox()
        Me.txtOther = New System.Windows.Forms.TextBox()
        Me.txtDocumentNo = New System.Windows.Forms.TextBox()
        Me.txtVisaDescription = New System.Windows.Forms.TextBox()
        Me.txtVisaNumber = New System.Windows.Forms.TextBox()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdUndo = New System.Windows.Forms.Button()
        Me.dtVisaDateOfIssue = New AxMSComCtl2.AxDTPicker()
        Me.dtVisaDateOfExpiry = New AxMSComCtl2.AxDTPicker()
        Me.dtPassportDateOfIssue = New AxMSComCtl2.AxDTPicker()
        Me.dtPassportDateOfExpiry = New AxMSComCtl2.AxDTPicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.cmdWarning = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        CType(Me.dtVisaDateOfIssue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtVisaDateOfExpiry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtPassportDateOfIssue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtPassportDateOfExpiry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtConditions
        '
        Me.txtConditions.AcceptsReturn = True
        Me.txtConditions.BackColor = System.Drawing.SystemColors.Window
        Me.txtConditions.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtConditions.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConditions.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtConditions.Location = New System.Drawing.Point(118, 266)
        Me.txtConditions.MaxLength = 0
        Me.txtConditions.Name = "txtConditions"
        Me.txtConditions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtConditions.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtConditions.Size = New System.Drawing.Size(170, 20)
        Me.txtConditions.TabIndex = 9
        '
        'txtIssuedAt
        '
        Me.txtIssuedAt.AcceptsReturn = True
        Me.txtIssuedAt.BackColor = System.Drawing.SystemColors.Window
        Me.txtIssuedAt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIssuedAt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIssuedAt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIssuedAt.Location = New System.Drawing.Point(118, 288)
        Me.txtIssuedAt.MaxLength = 0
        Me.txtIssuedAt.Name = "txtIssuedAt"
        Me.txtIssuedAt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIssuedAt.Size = New System.Drawing.Size(170, 20)
        Me.txtIssuedAt.TabIndex = 10
        '
        'txtPermitNo
        '
        Me.txtPermitNo.AcceptsReturn = True
        Me.txtPermitNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtPermitNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPermitNo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPermitNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPermitNo.Location = New System.Drawing.Point(118, 222)
        Me.txtPermitNo.MaxLength = 0
        Me.txtPermitNo.Name = "txtPermitNo"
        Me.txtPermitNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPermitNo.Size = New System.Drawing.Size(171, 20)
        Me.txtPermitNo.TabIndex = 7
        '
        'txtOther
        '
        Me.txtOther.AcceptsReturn = True
        Me.txtOther.BackColor = System.Drawing.SystemColors.Window
        Me.txtOther.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOther.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOther.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOther.Location = New System.Drawing.Point(118, 244)
        Me.txtOther.MaxLength = 0
        Me.txtOther.Name = "txtOther"
        Me.txtOther.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOther.Size = New System.Drawing.Size(171, 20)
        Me.txtOther.TabIndex = 8
        '
        'txtDocumentNo
        '
        Me.txtDocumentNo.AcceptsReturn = True
        Me.txtDocumentNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtDocumentNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDocumentNo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocumentNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDocumentNo.Location = New System.Drawing.Point(118, 147)
        Me.txtDocumentNo.MaxLength = 0
        Me.txtDocumentNo.Name = "txtDocumentNo"
        Me.txtDocumentNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDocumentNo.Size = New System.Drawing.Size(171, 20)
        Me.txtDocumentNo.TabIndex = 4
        '
        'txtVisaDescription
        '
        Me.txtVisaDescription.AcceptsReturn = True
        Me.txtVisaDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtVisaDescription.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVisaDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVisaDescription.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txtVisaDescription.Location = New System.Drawing.Point(118, 51)
        Me.txtVisaDescription.MaxLength = 0
        Me.txtVisaDescription.Name = "txtVisaDescription"
        Me.txtVisaDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVisaDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtVisaDescription.Size = New System.Drawing.Size(171, 20)
        Me.txtVisaDescription.TabIndex = 1
        '
        'txtVisaNumber
        '
        Me.txtVisaNumber.AcceptsReturn = True
        Me.txtVisaNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtVisaNumber.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVisaNumber.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVisaNumber.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txtVisaNumber.Location = New System.Drawing.Point(118, 29)
        Me.txtVisaNumber.MaxLength = 0
        Me.txtVisaNumber.Name = "txtVisaNumber"
        Me.txtVisaNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVisaNumber.Size = New System.Drawing.Size(171, 20)
        Me.txtVisaNumber.TabIndex = 0
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.White
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(258, 366)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(87, 48)
        Me.cmdSave.TabIndex = 11
        Me.cmdSave.Text = "&Exit"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdUndo
        '
        Me.cmdUndo.BackColor = System.Drawing.Color.White
        Me.cmdUndo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUndo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUndo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUndo.Location = New System.Drawing.Point(20, 362)
        Me.cmdUndo.Name = "cmdUndo"
        Me.cmdUndo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUndo.Size = New System.Drawing.Size(92, 49)
        Me.cmdUndo.TabIndex = 13
        Me.cmdUndo.Text = "&Undo"
        Me.cmdUndo.UseVisualStyleBackColor = False
        '
        'dtVisaDateOfIssue
        '
        Me.dtVisaDateOfIssue.Location = New System.Drawing.Point(118, 98)
        Me.dtVisaDateOfIssue.Name = "dtVisaDateOfIssue"
        Me.dtVisaDateOfIssue.OcxState = CType(resources.GetObject("dtVisaDateOfIssue.OcxState"), System.Windows.Forms.AxHost.State)
        Me.dtVisaDateOfIssue.Size = New System.Drawing.Size(147, 22)
        Me.dtVisaDateOfIssue.TabIndex = 2
        '
        'dtVisaDateOfExpiry
        '
        Me.dtVisaDateOfExpiry.Location = New System.Drawing.Point(118, 121)
        Me.dtVisaDateOfExpiry.Name = "dtVisaDateOfExpiry"
        Me.dtVisaDateOfExpiry.OcxState = CType(resources.GetObject("dtVisaDateOfExpiry.OcxState"), System.Windows.Forms.AxHost.State)
        Me.dtVisaDateOfExpiry.Size = New System.Drawing.Size(146, 22)
        Me.dtVisaDateOfExpiry.TabIndex = 3
        '
        'dtPassportDateOfIssue
        '
        Me.dtPassportDateOfIssue.Location = New System.Drawing.Point(118, 170)
        Me.dtPassportDateOfIssue.Name = "dtPassportDateOfIssue"
        Me.dtPassportDateOfIssue.OcxState = CType(resources.GetObject("dtPassportDateOfIssue.OcxState"), System.Windows.Forms.AxHost.State)
        Me.dtPassportDateOfIssue.Size = New System.Drawing.Size(147, 22)
        Me.dtPassportDateOfIssue.TabIndex = 5
        '
        'dtPassportDateOfExpiry
        '
        Me.dtPassportDateOfExpiry.Location = New System.Drawing.Point(118, 196)
        Me.dtPassportDateOfExpiry.Name = "dtPassportDateOfExpiry"
        Me.dtPassportDateOfExpiry.OcxState = CType(resources.GetObject("dtPassportDateOfExpiry.OcxState"), System.Windows.Forms.AxHost.State)
        Me.dtPassportDateOfExpiry.Size = New System.Drawing.Size(146, 22)
        Me.dtPassportDateOfExpiry.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.Window
        Me.Label8.Location = New System.Drawing.Point(38, 289)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(74, 17)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "Issued At:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.Window
        Me.Label5.Location = New System.Drawing.Point(33, 272)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(79, 17)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "Conditions:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.Window
        Me.Label4.Location = New System.Drawing.Point(19, 225)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(93, 17)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Labour/Permit No:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.Window
        Me.Label11.Location = New System.Drawing.Point(19, 247)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(93, 17)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Other:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.Window
        Me.Label3.Location = New System.Drawing.Point(39, 150)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(73, 17)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Passport No:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.Window
        Me.Label9.Location = New System.Drawing.Point(33, 199)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(79, 17)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Date Of Expiry:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.Window
        Me.Label10.Location = New System.Drawing.Point(33, 170)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(79, 17)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Date Of Issue:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Window
        Me.Label2.Location = New System.Drawing.Point(19, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(93, 17)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Visa Description:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Window
        Me.Label1.Location = New System.Drawing.Point(39, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(75, 17)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Visa Number:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.Window
        Me.Label7.Location = New System.Drawing.Point(33, 122)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(79, 17)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Date Of Expiry:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.Window
        Me.Label6.Location = New System.Drawing.Point(33, 98)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(79, 17)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Date Of Issue:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblName.Location = New System.Drawing.Point(-2, 1)
        Me.lblName.Name = "lblName"
        Me.lblName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName.Size = New System.Drawing.Size(363, 29)
        Me.lblName.TabIndex = 12
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdWarning
        '
        Me.cmdWarning.BackColor = System.Drawing.SystemColors.Control
        Me.cmdWarning.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdWarning.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWarning.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdWarning.Location = New System.Drawing.Point(118, 310)
        Me.cmdWarning.Name = "cmdWarning"
        Me.cmdWarning.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdWarning.Size = New System.Drawing.Size(25, 21)
        Me.cmdWarning.TabIndex = 126
        Me.cmdWarning.Text = "..."
        Me.cmdWarning.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdWarning.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.Window
        Me.Label12.Location = New System.Drawing.Point(38, 312)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(74, 17)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "Warning:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmAdditionalInfor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(365, 428)
        Me.Controls.Add(Me.cmdWarning)
        Me.Controls.Add(Me.txtConditions)
        Me.Controls.Add(Me.txtIssuedAt)
        Me.Controls.Add(Me.txtPermitNo)
        Me.Controls.Add(Me.txtOther)
        Me.Controls.Add(Me.txtDocumentNo)
        Me.Controls.Add(Me.txtVisaDescription)
        Me.Controls.Add(Me.txtVisaNumber)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdUndo)
        Me.Controls.Add(Me.dtVisaDateOfIssue)
        Me.Controls.Add(Me.dtVisaDateOfExpiry)
        Me.Controls.Add(Me.dtPassportDateOfIssue)
        Me.Controls.Add(Me.dtPassportDateOfExpiry)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblName)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAdditionalInfor"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Additional Information"
        CType(Me.dtVisaDateOfIssue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtVisaDateOfExpiry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtPassportDateOfIssue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtPassportDateOfExpiry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
