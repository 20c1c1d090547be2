<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRemarks
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRemarks))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lvwRemarks = New AxMSComctlLib.AxListView()
        Me.cmdCreateNew = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.lblName = New System.Windows.Forms.Label()
        CType(Me.lvwRemarks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lvwRemarks
        '
        Me.lvwRemarks.Location = New System.Drawing.Point(2, 51)
        Me.lvwRemarks.Name = "lvwRemarks"
        Me.lvwRemarks.OcxState = CType(resources.GetObject("lvwRemarks.OcxState"), System.Windows.Forms.AxHost.State)
        Me.lvwRemarks.Size = New System.Drawing.Size(391, 324)
        Me.lvwRemarks.TabIndex = 3
        '
        'cmdCreateNew
        '
        Me.cmdCreateNew.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCreateNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCreateNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCreateNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCreateNew.Location = New System.Drawing.Point(6, 383)
        Me.cmdCreateNew.Name = "cmdCreateNew"
        Me.cmdCreateNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCreateNew.Size = New System.Drawing.Size(100, 44)
        Me.cmdCreateNew.TabIndex = 0
        Me.cmdCreateNew.Text = "&New"
        Me.cmdCreateNew.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.White
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(296, 383)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(97, 43)
        Me.cmdExit.TabIndex = 1
        Me.cmdExit.Text = "&Exit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblName.Location = New System.Drawing.Point(0, 3)
        Me.lblName.Name = "lblName"
        Me.lblName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName.Size = New System.Drawing.Size(363, 35)
        Me.lblName.TabIndex = 2
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmRemarks
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(400, 433)
        Me.Controls.Add(Me.lvwRemarks)
        Me.Controls.Add(Me.cmdCreateNew)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.lblName)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRemarks"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Notes/Remarks"
        CType(Me.lvwRemarks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmRemarks
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmRemarks
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmRemarks
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmRemarks)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region 
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents lvwRemarks As AxMSComctlLib.AxListView
    Public WithEvents cmdCreateNew As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents lblName As System.Windows.Forms.Label
End Class
