' Partial form class that declares the employee detail form's controls and its private
' per-instance state, and manages a shared default instance. The constructor first decides whether
' the new object becomes the class-wide default instance, then calls InitializeComponent to build
' the controls. Only the first qualifying instance is adopted. It qualifies either while the
' shared initializing flag is True, or when this form's type declares the assembly's entry point.
' Dispose releases the component container before the base form tears down its window and child
' controls. The trailing fields hold identifiers, decimal amounts and label text that start at
' their type defaults.
Partial Friend Class frmEmployDet
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' Registering the default instance has to happen before InitializeComponent, so the shared
    ''' slot is already set when controls are created and wired.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        ' The check runs only while the shared slot is empty, so later instances never replace the
        ' first one adopted. Dispose here does not reset the slot.
        If m_vb6FormDefInstance Is Nothing Then
            ' While this shared flag is True, the new instance is adopted without looking at the
            ' entry point.
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' If the executing assembly has no entry point, as with a library, EntryPoint is
                ' Nothing and reading DeclaringType throws. The empty Catch swallows that, and the
                ' form is still built with no default set.
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        ' This runs only when the form's own type declares the entry point, i.e.
                        ' this form is the start-up form.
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
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True on an explicit Dispose call and False from the finalizer. Managed
        ' components are released only in the first case.
        If Disposing Then
            ' Guarded because the container field starts as Nothing.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call runs whatever the flag, so the window and its child controls are torn down
        ' even when the container was skipped.
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Public, unlike most controls below, so other code holding the form can reach it directly.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdDelete_subtraction As System.Windows.Forms.Button
    Public WithEvents cmdDelete_Addition As System.Windows.Forms.Button
    Public WithEvents cmdLinkEmpCust As System.Windows.Forms.Button
    Public WithEvents txtStockVal As System.Windows.Forms.TextBox
    Public WithEvents txtDepartment As System.Windows.Forms.TextBox
    Public WithEvents txtNetPay As System.Windows.Forms.TextBox
    Public WithEvents txtToTSub As System.Windows.Forms.TextBox
    Public WithEvents txtToTAdd As System.Windows.Forms.TextBox
    Public WithEvents txtGPay As System.Windows.Forms.TextBox
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents cmdBM As System.Windows.Forms.Button
    Public WithEvents cmdAdd_Subtraction As System.Windows.Forms.Button
    Public WithEvents cmdAdd_Addition As System.Windows.Forms.Button
    ''' <summary>
    ''' Grids and date pickers are ActiveX wrappers (Ax prefix). They depend on the matching COM
    ''' controls being registered on the machine when the form is built.
    ''' </summary>
    Public WithEvents grdAdd As AxMSFlexGridLib.AxMSFlexGrid
    Public WithEvents txtPay As System.Windows.Forms.TextBox
    Public WithEvents txtInterval As System.Windows.Forms.TextBox
    Public WithEvents txtLeave As System.Windows.Forms.TextBox
    Public WithEvents txtSLeave As System.Windows.Forms.TextBox
    Public WithEvents txtAccNo As System.Windows.Forms.TextBox
    Public WithEvents txtAccName As System.Windows.Forms.TextBox
    Public WithEvents txtBankCode As System.Windows.Forms.TextBox
    Public WithEvents txtDateResigned As System.Windows.Forms.TextBox
    Public WithEvents txtPersonID As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A picker and a text box exist for both the employment date and the resignation date. Any
    ''' code keeping them in step must update both.
    ''' </summary>
    Public WithEvents dtpDateEmployed As AxMSComCtl2.AxDTPicker
    Public WithEvents txtAddrCode As System.Windows.Forms.TextBox
    Public WithEvents txtAddress03 As System.Windows.Forms.TextBox
    Public WithEvents txtAddress02 As System.Windows.Forms.TextBox
    Public WithEvents txtLoan As System.Windows.Forms.TextBox
    Friend WithEvents txtChildren As System.Windows.Forms.TextBox
    Friend WithEvents txtRace As System.Windows.Forms.TextBox
    Friend WithEvents txtSex As System.Windows.Forms.TextBox
    Friend WithEvents txtMStatus As System.Windows.Forms.TextBox
    Friend WithEvents txtDateEmployed As System.Windows.Forms.TextBox
    Friend WithEvents chkStatus As System.Windows.Forms.CheckBox
    Friend WithEvents txtTel As System.Windows.Forms.TextBox
    Friend WithEvents txtIDNO As System.Windows.Forms.TextBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtCell As System.Windows.Forms.TextBox
    Friend WithEvents txtPosition As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents dtpDateResigned As AxMSComCtl2.AxDTPicker
    Friend WithEvents cboSex As System.Windows.Forms.ComboBox
    Friend WithEvents cboRace As System.Windows.Forms.ComboBox
    Friend WithEvents cboMStatus As System.Windows.Forms.ComboBox
    Friend WithEvents cboChildren As System.Windows.Forms.ComboBox
    Friend WithEvents cboInterval As System.Windows.Forms.ComboBox
    Friend WithEvents grdSub As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents cboDepartment As System.Windows.Forms.ComboBox
    Friend WithEvents grdWages As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    ''' <summary>
    ''' Every Shape and Line member is a Label, not a drawing shape, so it is positioned and sized
    ''' like any other label.
    ''' </summary>
    Friend WithEvents Shape18 As System.Windows.Forms.Label
    Friend WithEvents Shape17 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Shape16 As System.Windows.Forms.Label
    Friend WithEvents lblDeduction As System.Windows.Forms.Label
    Friend WithEvents lblAddition As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Shape15 As System.Windows.Forms.Label
    Friend WithEvents Shape14 As System.Windows.Forms.Label
    Friend WithEvents Line3 As System.Windows.Forms.Label
    Friend WithEvents Shape13 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Shape12 As System.Windows.Forms.Label
    Friend WithEvents Shape11 As System.Windows.Forms.Label
    Friend WithEvents Shape10 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Shape9 As System.Windows.Forms.Label
    Friend WithEvents Shape8 As System.Windows.Forms.Label
    Friend WithEvents Shape7 As System.Windows.Forms.Label
    Friend WithEvents Shape6 As System.Windows.Forms.Label
    Friend WithEvents Shape5 As System.Windows.Forms.Label
    Friend WithEvents Shape4 As System.Windows.Forms.Label
    Friend WithEvents Shape3 As System.Windows.Forms.Label
    Friend WithEvents Shape2 As System.Windows.Forms.Label
    Friend WithEvents Shape1 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Line2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblname As System.Windows.Forms.Label
    Friend WithEvents Image3 As System.Windows.Forms.PictureBox
    Friend WithEvents Image2 As System.Windows.Forms.PictureBox
    Friend WithEvents Image4 As System.Windows.Forms.PictureBox
    Friend WithEvents Line6 As System.Windows.Forms.Label
    Friend WithEvents Line4 As System.Windows.Forms.Label
    Friend WithEvents Line1 As System.Windows.Forms.Label
    Friend WithEvents Line5 As System.Windows.Forms.Label
#End Region
    ''' <summary>
    ''' Shared, so one default exists across all instances. It stays Nothing until the constructor
    ''' adopts an instance.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmEmployDet
    ''' <summary>
    ''' Starts False. While it stays False, only the entry-point test can set the default.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Public and starts at 0 until assigned by code holding the form.
    ''' </summary>
    Public PersonID As Integer
    ''' <summary>
    ''' Dim at class level makes these fields Private. Each Decimal starts at 0 per instance.
    ''' </summary>
    Dim pay_Renamed As Decimal
    Dim ToTAdd As Decimal
    Dim ToTSub As Decimal
    ''' <summary>
    ''' Starts as Nothing, not an empty string, until assigned.
    ''' </summary>
    Dim QuickID As String
    Dim NetPay As Decimal
    ''' <summary>
    ''' Private Decimal fields, 0 on each new instance.
    ''' </summary>
    Dim PayChange01 As Decimal
    Dim PayChange02 As Decimal
    ''' <summary>
    ''' Both strings start as Nothing on each new form.
    ''' </summary>
    Dim tmpLBLaddition As String
    Dim tmpLBLdeduction As String
End Class
