<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCompanyLogin
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gvCompanyList = New System.Windows.Forms.DataGridView()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.lbl = New System.Windows.Forms.Label()
        Me.txtSearchh = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnlogin = New System.Windows.Forms.Button()
        CType(Me.gvCompanyList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gvCompanyList
        '
        Me.gvCompanyList.AllowUserToAddRows = False
        Me.gvCompanyList.AllowUserToDeleteRows = False
        Me.gvCompanyList.AllowUserToOrderColumns = True
        Me.gvCompanyList.AllowUserToResizeColumns = False
        Me.gvCompanyList.AllowUserToResizeRows = False
        Me.gvCompanyList.BackgroundColor = System.Drawing.Color.White
        Me.gvCompanyList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvCompanyList.Location = New System.Drawing.Point(10, 57)
        Me.gvCompanyList.MultiSelect = False
        Me.gvCompanyList.Name = "gvCompanyList"
        Me.gvCompanyList.ReadOnly = True
        Me.gvCompanyList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gvCompanyList.ShowCellToolTips = False
        Me.gvCompanyList.Size = New System.Drawing.Size(380, 432)
        Me.gvCompanyList.TabIndex = 10
        '
        'txtSearch
        '
        Me.txtSearch.AcceptsReturn = True
        Me.txtSearch.BackColor = System.Drawing.SystemColors.HotTrack
        Me.txtSearch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch.Location = New System.Drawing.Point(65, -82)
        Me.txtSearch.MaxLength = 0
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch.Size = New System.Drawing.Size(199, 20)
        Me.txtSearch.TabIndex = 7
        '
        'lbl
        '
        Me.lbl.AutoSize = True
        Me.lbl.BackColor = System.Drawing.Color.Transparent
        Me.lbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.Location = New System.Drawing.Point(22, -79)
        Me.lbl.Name = "lbl"
        Me.lbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl.Size = New System.Drawing.Size(47, 13)
        Me.lbl.TabIndex = 6
        Me.lbl.Text = "&Search :"
        Me.lbl.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSearchh
        '
        Me.txtSearchh.AcceptsReturn = True
        Me.txtSearchh.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearchh.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearchh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearchh.Location = New System.Drawing.Point(50, 15)
        Me.txtSearchh.MaxLength = 0
        Me.txtSearchh.Name = "txtSearchh"
        Me.txtSearchh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearchh.Size = New System.Drawing.Size(340, 20)
        Me.txtSearchh.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(7, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "&Search :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnlogin
        '
        Me.btnlogin.Location = New System.Drawing.Point(149, 491)
        Me.btnlogin.Name = "btnlogin"
        Me.btnlogin.Size = New System.Drawing.Size(95, 48)
        Me.btnlogin.TabIndex = 13
        Me.btnlogin.Text = "LOGIN"
        Me.btnlogin.UseVisualStyleBackColor = True
        '
        'frmCompanyList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(402, 542)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnlogin)
        Me.Controls.Add(Me.txtSearchh)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.gvCompanyList)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.lbl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCompanyList"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select a Company"
        CType(Me.gvCompanyList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gvCompanyList As System.Windows.Forms.DataGridView
    Public WithEvents txtSearch As System.Windows.Forms.TextBox
    Public WithEvents lbl As System.Windows.Forms.Label
    Public WithEvents txtSearchh As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnlogin As System.Windows.Forms.Button
#End Region
End Class
