' Declares the state and the controls of a Windows Forms window built from buttons, a timer,
' labels, an ActiveX data list, a file dialog and a main menu of many items. The constructor runs
' the base form setup and then InitializeComponent, so every control field stays Nothing until
' that call returns. Controls declared WithEvents can have handlers bound by Handles clauses. The
' ADODB connection and recordsets are fields shared by the class's methods, and the public fields
' can be read or set by other code holding a reference to the form. Option Strict Off here permits
' late binding and implicit narrowing conversions throughout the class.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Imports ADODB
Imports System.Drawing.Color
'**********************************************************************************************
Partial Friend Class frmLogin1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' As New creates the Connection object when the form is constructed. Nothing here opens it, so
    ''' it holds no open link yet.
    ''' </summary>
    Dim cnnDB As New ADODB.Connection
    ''' <summary>
    ''' Declared without New, so it stays Nothing until some code assigns a recordset to it.
    ''' </summary>
    Dim rs As ADODB.Recordset
    Public HoldTitle As String
    Public HoldName As String
    ''' <summary>
    ''' A Boolean field starts as False, so it reads False until some code sets it.
    ''' </summary>
    Public LoginSucceeded As Boolean
    Public HTemp As Integer
    Dim rstemp As New ADODB.Recordset
    ''' <summary>
    ''' Visual Basic array bounds are inclusive, so this holds three 16-bit values, indexes 0 to 2,
    ''' all starting at 0.
    ''' </summary>
    Dim colourArray(2) As Short
    Public gBit As Integer

    ''' <summary>
    ''' MyBase.New must run before InitializeComponent, because the controls are added to a form
    ''' that must already be constructed.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only on an explicit Dispose call. In that case the managed components
        ' are released as well.
        If Disposing Then
            ' The container can be Nothing when the form has no container-managed components, so
            ' it is checked before the call.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether or not Disposing is True, so the form's own window resources
        ' are always released.
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared without WithEvents, so no Handles clause can bind to its events.
    ''' </summary>
    Public ToolTip1 As ToolTip
    ''' <summary>
    ''' AxDataList is the interop wrapper for an ActiveX data list control, and WithEvents lets its
    ''' events reach handlers through Handles clauses.
    ''' </summary>
    Public WithEvents DataList1 As AxMSDataListLib.AxDataList
    Public WithEvents cmdExportCSV As Button
    Public WithEvents Command10 As Button
    Public WithEvents Command9 As Button
    Public WithEvents Command8 As Button
    Public WithEvents Command7 As Button
    Public WithEvents Command6 As Button
    Public WithEvents cmdWPU As Button
    Public WithEvents cmdmaintaindb As Button
    Public WithEvents cmdmonthend As Button
    Public WithEvents cmdexport As Button
    Public WithEvents cmdsel As Button
    Public WithEvents cmdall As Button
    ''' <summary>
    ''' WithEvents lets a handler receive this timer's Tick events through a Handles clause.
    ''' </summary>
    Public WithEvents tmrrefresh As Timer
    Public WithEvents cmdSummaryReport As Button
    Public WithEvents cmddetail As Button
    Public WithEvents Label1 As Label
    ''' <summary>
    ''' The VB6 compatibility LabelArray groups several labels under one name with an index, in the
    ''' manner of a VB6 control array. Its events give the index of the label that raised them.
    ''' </summary>
    Public WithEvents lblLabels As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents mnuMaintainStaticInformation As MenuItem
    Public WithEvents mnuMaintainWeeklyInputs As MenuItem
    Public WithEvents mnuClockSummary As MenuItem
    Public WithEvents sep1 As MenuItem
    Public WithEvents mnuLeavemanagement As MenuItem
    Public WithEvents mnuBar25 As MenuItem
    Public WithEvents mnuEditAdditionList As MenuItem
    Public WithEvents mnuEditSubtractionList As MenuItem
    Public WithEvents mnuHolidaySetup As MenuItem
    Public WithEvents mnuDepartments As MenuItem
    Public WithEvents mnuPositions As MenuItem
    Public WithEvents mnuWageMaintenanceConfig As MenuItem
    Public WithEvents mnuBar2 As MenuItem
    Public WithEvents mnuWagesMaintenance As MenuItem
    Public WithEvents mnuWagePeriodUpdate As MenuItem
    Public WithEvents mnuBar1 As MenuItem
    Public WithEvents mnuEditreasons As MenuItem
    Public WithEvents mnuMonthendRun As MenuItem
    Public WithEvents mnuBackUpDB As MenuItem
    Public WithEvents mnuBar12 As MenuItem
    Public WithEvents mnuPermissions As MenuItem
    Public WithEvents mnuUpdate As MenuItem
    Public WithEvents mnuCheckStaffStatus As MenuItem
    Public WithEvents mnuSummaryReportforSelectedEmployee As MenuItem
    Public WithEvents mnuDetailReportforSelectedEmployee As MenuItem
    Public WithEvents mnuSummaryReportForAll As MenuItem
    Public WithEvents mnuDetailReportForAll As MenuItem
    Public WithEvents mnuBar As MenuItem
    Public WithEvents mnuLoanTranReport As MenuItem
    Public WithEvents mnuLeaverpt As MenuItem
    Public WithEvents mnuLeaverptforselectedemployee As MenuItem
    Public WithEvents mnuPrintWageSlips As MenuItem
    Public WithEvents mnuPrintCoinage As MenuItem
    Public WithEvents mnuReportsPrintBanks As MenuItem
    Public WithEvents mnuReportWeeklyUif As MenuItem
    Public WithEvents mnuReportWeeklyTax As MenuItem
    Public WithEvents mnuReportWeeklyHours As MenuItem
    Public WithEvents mnuReportWeeklyTotals As MenuItem
    Public WithEvents mnuAdditionsReport As MenuItem
    Public WithEvents mnuDeductionsrpt As MenuItem
    Public WithEvents mnuContributionsRpt As MenuItem
    Public WithEvents mnuReportStockDeductions As MenuItem
    Public WithEvents mnuWeeklyReports As MenuItem
    Public WithEvents mnuIRP5 As MenuItem
    Public WithEvents mnuUIF As MenuItem
    Public WithEvents mnuTax As MenuItem
    Public WithEvents mnuHours As MenuItem
    Public WithEvents mnuTotals As MenuItem
    Public WithEvents mnuAdditions As MenuItem
    Public WithEvents mnuDeductions As MenuItem
    Public WithEvents BankTransfers As MenuItem
    Public WithEvents mnuContributions As MenuItem
    Public WithEvents mnuReportYearlyTotal As MenuItem
    Public WithEvents mnuReport As MenuItem
    Public WithEvents mnuSettings As MenuItem
    Public WithEvents mnuCSVFile As MenuItem
    Public WithEvents mnuExportCSV As MenuItem
    Public WithEvents mnumaintainPasswords As MenuItem
    Public WithEvents mnu4PAYAgreement As MenuItem
    Public WithEvents mnu4PaySettlement As MenuItem
    Public WithEvents mnu4PAYWarning As MenuItem
    Public WithEvents mnu4PAYLeaveform As MenuItem
    Public WithEvents mnuUtilities As MenuItem
    Public WithEvents mnuRunPeriodEnd As MenuItem
    Public WithEvents mnuPeriodEnd As MenuItem
    Public WithEvents mnushowHelp As MenuItem
    Public WithEvents mnuHelp As MenuItem
    Public WithEvents lblVersion As Label
    Public WithEvents PictureBox1 As PictureBox
    Public WithEvents lblConnectedTo As Label
    Public WithEvents lblname As Label
    Public WithEvents lblToday As Label
    Public WithEvents PictureBox3 As PictureBox
    Public WithEvents lblCompany As Label
    Public WithEvents MenuItem1 As MenuItem
    Public WithEvents mnurestorebackup As MenuItem
    Public WithEvents MenuItem3 As MenuItem
    ''' <summary>
    ''' The dialog's chosen path can be read from its FileName property after ShowDialog returns OK.
    ''' </summary>
    Public WithEvents openFD As System.Windows.Forms.OpenFileDialog
    Public WithEvents MenuItem2 As MenuItem
    Public WithEvents MenuItem4 As MenuItem
    Public WithEvents MenuItem5 As MenuItem
    Public WithEvents MenuItem6 As MenuItem
    Public WithEvents MnuBackup As MenuItem
    Public WithEvents LblMonth As Label
    Public WithEvents MnuAbout4PAY As MenuItem
    Public WithEvents MenuItem7 As MenuItem
    Public WithEvents MenuItem8 As MenuItem
    Public WithEvents MenuItem9 As MenuItem
    Public WithEvents MenuItem10 As MenuItem
    ''' <summary>
    ''' The menu itself has no WithEvents, while each MenuItem above does, so Click handlers attach
    ''' to the individual items.
    ''' </summary>
    Public MainMenu1 As System.Windows.Forms.MainMenu

End Class
'**********************************************************************************************
