' Maintains logout reasons. DisLRe loads every LogoutReason row into a read-only grid, and it runs
' both on load and after a confirmed delete. The delete removes the row whose LogoutID equals
' Lresel. New opens frmLogOutReason modally with its ID set to 0. Exit refreshes frmlogout's
' reasons if that form is loaded, then disposes this form. A shared default instance is created on
' demand.
Option Strict Off
Option Explicit On
Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Friend Class frmmaintainLreason
	Inherits System.Windows.Forms.Form
	Private Shared m_vb6FormDefInstance As frmmaintainLreason
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' LogoutID that the delete query targets.
	''' </summary>
	Dim Lresel As Integer

	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			' The flag is true only while the DefInstance getter is constructing, so the object
			' built there becomes the default instance.
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' If the entry-point lookup throws, the empty Catch leaves the default instance
				' unset.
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

	Public Shared Property DefInstance() As frmmaintainLreason
		Get
			' A disposed form is replaced, so reading DefInstance after Exit yields a fresh form.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmmaintainLreason()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmmaintainLreason)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmddelete.Click
        On Error Resume Next
        Dim RSs As ADODB.Recordset
        Dim rs As ADODB.Recordset
        Dim s As Short
        rs = New ADODB.Recordset
        RSs = New ADODB.Recordset
        s = MsgBox("Are you sure you wish to delete the selected Logout Reason.", MsgBoxStyle.YesNoCancel)
        ' Only Yes deletes; No and Cancel leave the table unchanged.
        If s = MsgBoxResult.Yes Then
            RSs = getRS("DELETE * FROM LogoutReason WHERE LogoutID=" & Lresel & "", False)
            DisLRe()
        Else
            Exit Sub
        End If
	End Sub
	
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdexit.Click
        ' Runs before Dispose so the logout form shows the current reasons.
        If frmlogout.mblnisLoaded = True Then Call frmlogout.Reason()
		Me.Dispose()
	End Sub
	
	Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdnew.Click
		Call focusMdi()
		frmLogOutReason.LogOutReasonID = 0
		frmLogOutReason.ShowDialog()
		Call focusMdi()
	End Sub
	
	Private Sub frmmaintainLreason_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call DisLRe()
	End Sub
	
	Function DisLRe() As Object
        On Error Resume Next
        Dim rs As ADODB.Recordset
        rs = New ADODB.Recordset
        Dim prs As OleDbDataAdapter
        Dim ds As DataSet
        rs = getRS("SELECT * FROM LogoutReason", False)
        prs = New OleDbDataAdapter
        ds = New DataSet
        ds = RsToDataTable(rs, "LogoutReason").DataSet
        ' Detaches the recordset from its connection before releasing it.
        rs.ActiveConnection = Nothing
        rs = Nothing
        DataList1.DataSource = ds.Tables("LogoutReason")
        ' The first column is hidden and the second is fixed at 258 wide.
        DataList1.Columns(0).Visible = False
        DataList1.Columns(1).Width = 258
        DataList1.RowHeadersVisible = False
        DataList1.ColumnHeadersVisible = False
        DataList1.BorderStyle = BorderStyle.None
        DataList1.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataList1.BackgroundColor = Color.White
        DataList1.ReadOnly = True
	End Function
End Class
