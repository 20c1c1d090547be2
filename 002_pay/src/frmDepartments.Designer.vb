<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDepartments
#Region "Windows Form Designer generated code "
    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDepartments))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdNew = New System.Windows.Forms.Button
        Me.txtSearchDepartments = New System.Windows.Forms.TextBox
        Me.DataListDepartments = New AxMSDataListLib.AxDataList
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdExit1 = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.DataListDepartments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdNew
        '
        Me.cmdNew.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNew.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNew.Location = New System.Drawing.Point(10, 475)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNew.Size = New System.Drawing.Size(82, 38)
        Me.cmdNew.TabIndex = 6
        Me.cmdNew.Text = "&New"
        Me.cmdNew.UseVisualStyleBackColor = False
        '
        'txtSearchDepartments
        '
        Me.txtSearchDepartments.AcceptsReturn = True
        Me.txtSearchDepartments.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearchDepartments.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearchDepartments.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearchDepartments.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearchDepartments.Location = New System.Drawing.Point(58, 34)
        Me.txtSearchDepartments.MaxLength = 0
        Me.txtSearchDepartments.Name = "txtSearchDepartments"
        Me.txtSearchDepartments.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearchDepartments.Size = New System.Drawing.Size(216, 20)
        Me.txtSearchDepartments.TabIndex = 4
        '
        'DataListDepartments
        '
        Me.DataListDepartments.Location = New System.Drawing.Point(6, 66)
        Me.DataListDepartments.Name = "DataListDepartments"
        Me.DataListDepartments.OcxState = CType(resources.GetObject("DataListDepartments.OcxState"), System.Windows.Forms.AxHost.State)
        Me.DataListDepartments.RowSource = Nothing
        Me.DataListDepartments.Size = New System.Drawing.Size(269, 394)
        Me.DataListDepartments.TabIndex = 3
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.White
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(194, 475)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(82, 38)
        Me.cmdExit.TabIndex = 2
        Me.cmdExit.Text = "&Exit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdExit1
        '
        Me.cmdExit1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.cmdExit1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit1.Location = New System.Drawing.Point(290, 589)
        Me.cmdExit1.Name = "cmdExit1"
        Me.cmdExit1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit1.Size = New System.Drawing.Size(88, 33)
        Me.cmdExit1.TabIndex = 1
        Me.cmdExit1.Text = "&Exit"
        Me.cmdExit1.UseVisualStyleBackColor = False
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.cmdDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDelete.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelete.Location = New System.Drawing.Point(301, 619)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDelete.Size = New System.Drawing.Size(84, 32)
        Me.cmdDelete.TabIndex = 0
        Me.cmdDelete.Text = "&Delete"
        Me.cmdDelete.UseVisualStyleBackColor = False
        Me.cmdDelete.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label1.Location = New System.Drawing.Point(7, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(45, 18)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Search:"
        '
        'frmDepartments
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(280, 515)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.txtSearchDepartments)
        Me.Controls.Add(Me.DataListDepartments)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdExit1)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDepartments"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Departments"
        CType(Me.DataListDepartments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public ToolTip1 As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents cmdNew As System.Windows.Forms.Button
    Public WithEvents txtSearchDepartments As System.Windows.Forms.TextBox
    Public WithEvents DataListDepartments As AxMSDataListLib.AxDataList
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdExit1 As System.Windows.Forms.Button
    Public WithEvents cmdDelete As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
#End Region
End Class
