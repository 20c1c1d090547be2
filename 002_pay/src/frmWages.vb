' Holds the state and designer-declared controls of a Windows Forms wage form. Other code can set
' the public person and master-recordset fields. The private fields are running totals and
' counters typed Double, Decimal, Integer and Short, plus ADODB recordsets. Construction builds
' the controls first and then runs Form_Initialize_Renamed. Disposal releases the designer
' component container before the base form.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.VisualBasic.FileIO

Partial Friend Class frmWages
	Inherits System.Windows.Forms.Form
	
	Public PersonID As Integer
	Private PersonData_CustomerID As Integer
	''' <summary>
	''' Created with New when the form is constructed, so it is a closed Recordset object from the
	''' start instead of Nothing.
	''' </summary>
	Public rsMaster As New ADODB.Recordset
	
	Dim NetPay As Double
	Dim pay_Renamed As Decimal
	Dim ToTAdd As Decimal
	Dim ToTSub As Decimal
	Dim ToTAddC As Decimal
	Dim ToTSubC As Decimal
	Dim UIFTAXc As Decimal
	Dim QuickID As String
	Dim ca As Short
	''' <summary>
	''' Both names are Decimal, because the As clause covers every name in the list.
	''' </summary>
	Dim PayChange01, PayChange02 As Decimal
	Dim tmpLBLaddition, tmpLBLdeduction As String
	Dim DateOfBirth As Date
	Dim TotalContributions, NonTaxAbles, TaxableAmt As Double
	Dim PersonIDNo As String
	Dim WageID As Integer
	Dim HRate As Decimal
	Dim CM20000, CM10000, CM05000, CM02000, CM01000, CM00500, CM00200, CM00100, CM00050, CM00020, CM00010, CM00005, CM00002, CM00001, CMca As Double
	Dim c20000, c10000, c05000, c02000, c01000, c00500, c00200, c00100, c00050, c00020, c00010, c00005, c00002, c00001 As Integer
	Dim cTotal, cTotalCheck As Decimal
	Dim totUIF, totTAX As Decimal
	Dim PayPeriodNumber As Short
	Dim PayPeriod, MonthName_Renamed As String
	''' <summary>
	''' Both names are typed Recordset. Neither is created here, so both hold Nothing until
	''' assigned.
	''' </summary>
	Dim rs, rsw As ADODB.Recordset
	Dim mblnLoading As Boolean
	Public AskWLoad As Boolean
	Dim UIFPerc As Double
	Dim rsUIFPerc As New ADODB.Recordset
	Dim lngPersonInterval As Integer
	Dim glngPersonalNormalHours As Integer
	Dim rsPData As New ADODB.Recordset
	Private Paymentmethod As String
	Dim TransferPercAmountID As Integer
	Dim flexAlignLeftTop As Object

#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		' Runs after InitializeComponent, so any control it touches already exists.
		Form_Initialize_Renamed()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is False on the finalizer path. In that case the component container is left
		' alone and only the base form is disposed.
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
	Public WithEvents txtStockOwed As System.Windows.Forms.TextBox
	Public WithEvents cmd_Next As System.Windows.Forms.Button
	Public WithEvents cmd_Last As System.Windows.Forms.Button
	Public WithEvents cmd_Previous As System.Windows.Forms.Button
	Public WithEvents cmd_First As System.Windows.Forms.Button
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents txtEmployeeNo As System.Windows.Forms.TextBox
	Public WithEvents txtBankTransfer As System.Windows.Forms.TextBox
	Public WithEvents txtCash As System.Windows.Forms.TextBox
	Public WithEvents cmdAddDell As System.Windows.Forms.Button
	Public WithEvents cmdSubRemove As System.Windows.Forms.Button
	Public WithEvents txtPayPeriod As System.Windows.Forms.TextBox
	Public WithEvents txtTax As System.Windows.Forms.TextBox
	Public WithEvents txtUIF As System.Windows.Forms.TextBox
	Public WithEvents txtTotHRPay As System.Windows.Forms.TextBox
	Public WithEvents txtNSHrsIncome As System.Windows.Forms.TextBox
	Public WithEvents txtHrsNS As System.Windows.Forms.TextBox
	Public WithEvents txtTotGIncome As System.Windows.Forms.TextBox
	Public WithEvents txt20HrsIncome As System.Windows.Forms.TextBox
	Public WithEvents txt15HrsIncome As System.Windows.Forms.TextBox
	Public WithEvents txt13HrsIncpme As System.Windows.Forms.TextBox
	Public WithEvents txtHrsIncome As System.Windows.Forms.TextBox
	Public WithEvents txtHrs As System.Windows.Forms.TextBox
	Public WithEvents txtHrs13 As System.Windows.Forms.TextBox
#End Region
End Class
