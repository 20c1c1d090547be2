' Lets the user choose a layout with optDetailed and, on preview, passes a numeric report code to
' frmdetail.AdditionsDeductionsReport. The caller must set CallInt before preview: CallInt 1 maps
' to codes 1 or 2, CallInt 2 to codes 3 or 4, and optDetailed being checked picks the lower code
' of each pair. DefInstance creates a shared default instance on demand.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmPrintreport
	Inherits System.Windows.Forms.Form
	Private Shared m_vb6FormDefInstance As frmPrintreport
	Private Shared m_InitializingDefInstance As Boolean
	Public CallInt As Short

    Public Sub New()
        MyBase.New()
        ' The new form becomes the default instance only when none exists yet, either because
        ' DefInstance is building it or because this class declares the assembly's entry point.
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
        InitializeComponent()
    End Sub

    Public Shared Property DefInstance() As frmPrintreport
        Get
            ' The instance is rebuilt when it is missing or disposed, which happens after
            ' cmdClose. The flag is set around construction so that New adopts the new form as the
            ' default.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmPrintreport()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmPrintreport)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCLose.Click
        Me.Dispose()

    End Sub

    Private Sub cmdPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPreview.Click

        ' For example, CallInt = 2 with optDetailed unchecked passes code 4.
        If CallInt = 1 Then 'deductions
            If optDetailed.Checked = True Then
                frmdetail.AdditionsDeductionsReport(1, 0, False, 0, 0)
            Else
                frmdetail.AdditionsDeductionsReport(2, 0, False, 0, 0)

            End If
        ElseIf CallInt = 2 Then 'Additions
            If optDetailed.Checked = True Then
                frmdetail.AdditionsDeductionsReport(3, 0, False, 0, 0)
            Else
                frmdetail.AdditionsDeductionsReport(4, 0, False, 0, 0)

            End If
        ElseIf CallInt = 3 Then 'NSSF

        End If

    End Sub


End Class
