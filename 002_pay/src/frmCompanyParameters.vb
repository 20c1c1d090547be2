' Partial Windows Forms class holding the designer-declared controls of a company parameters form:
' serial settings combo boxes (baud rate, parity, stop bits, data bits), year range text boxes
' with matching date pickers, a medical aid employer rate box, an unload timer and ActiveX dialog
' controls. It also declares a few shared numeric fields and a kernel32 file-copy import.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic
Imports System.ServiceProcess
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmCompanyParameters
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Components are released only on an explicit Dispose call (Disposing True), not when
		' called from finalization.
		If Disposing Then
			' The container stays Nothing when the designer adds no components that need it.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base form is disposed in both cases, after the components.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents parameters_Default As System.Windows.Forms.Button
	Public WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
	Public WithEvents cmbParity As System.Windows.Forms.ComboBox
	Public WithEvents cmbStopBits As System.Windows.Forms.ComboBox
	Public WithEvents cmbDataBits As System.Windows.Forms.ComboBox
	Public WithEvents tmrUnload As System.Windows.Forms.Timer
	Public WithEvents CommonDialogTax As AxMSComDlg.AxCommonDialog
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdExit1 As System.Windows.Forms.Button
	Public WithEvents txtYearTo As System.Windows.Forms.TextBox
	Public WithEvents txtYearFrom As System.Windows.Forms.TextBox
	Public WithEvents dtpYearFrom As AxMSComCtl2.AxDTPicker
	Public WithEvents dtpYearTo As AxMSComCtl2.AxDTPicker
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents Frame11 As System.Windows.Forms.GroupBox
	Public WithEvents txtMedicalAidEmployerRate As System.Windows.Forms.TextBox
#End Region

	Public CallInt As Short
	Dim a As Short
	Dim PercAmt As Integer
	Dim PercAmtEmp As Integer
	''' <summary>
	''' Binds to the ANSI CopyFileA; a nonzero bFailIfExists makes the copy fail if the target
	''' exists, and a zero return means failure.
	''' </summary>
	Private Declare Function apiCopyFile Lib "kernel32" Alias "CopyFileA" (ByVal lpExistingFileName As String, ByVal lpNewFileName As String, ByVal bFailIfExists As Integer) As Integer
	Public CompanyID As Integer = 0
End Class
