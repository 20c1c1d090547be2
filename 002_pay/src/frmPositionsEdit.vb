' Lists the current company's positions and lets the user filter, edit or add them through the
' frmPositions dialog. LoadListView fills the list with all positions on load, or with a
' name-filtered set when Enter is pressed in the search box. Double-clicking a row opens that
' position for editing, and New opens the dialog in add mode. On exit, when CallInt is 2, the
' selected position's text is copied into frmEmployDet's position combo.
Option Strict Off
Option Explicit On
Friend Class frmPositionsEdit
	Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmPositionsEdit
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmPositionsEdit
		Get
			' The form is recreated if it was disposed, which cmdExit does every time it closes.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmPositionsEdit()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmPositionsEdit)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
    Public CallInt As Short
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click

        On Error Resume Next
        If CallInt = 2 Then
            If DataListPositions.CtlText <> "" Then frmEmployDet.cboPosition.Text = DataListPositions.CtlText
        End If
        Me.Dispose()

    End Sub

	Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
		
		focusMdi
		With frmPositions
			.blnAdd = True
			.CallInt = 2
			.ShowDialog(frmLogin1)
		End With
		focusMdi
		
	End Sub
	
    Private Sub DataListPositions_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DataListPositions.DblClick
        focusMdi()
        frmPositions.blnAdd = False
        ' Val turns non-numeric BoundText into 0, so PositionID is 0 when no row is bound.
        frmPositions.PositionID = CInt(Val(DataListPositions.BoundText))
        frmPositions.txtPosition.Text = DataListPositions.CtlText
        frmPositions.ShowDialog(My.Forms.frmLogin1)
        focusMdi()

    End Sub
	
	Private Sub frmPositionsEdit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		LoadListView(0)
		
	End Sub
	
    Public Sub LoadListView(ByRef intCall As Short)
        Dim rsLists As ADODB.Recordset = New ADODB.Recordset
        Dim strSQL As String

        If intCall = 0 Then

            ' "Order By 2" sorts by the second column of POSITIONS.
            strSQL = "SELECT * FROM POSITIONS Where CompanyID=" & CompanyID & " Order By 2"

        Else

            ' Doubling single quotes keeps the search text literal inside the pattern, e.g. Head's
            ' becomes Head''s.
            strSQL = "SELECT * FROM POSITIONS WHERE Position LIKE '%" & Replace(txtSearchPosition.Text, "'", "''") & "%' And CompanyID=" & CompanyID & " Order By 2"

        End If

        rsLists = getRS(strSQL, False)

        ' With no matching rows, the list is emptied rather than left showing the previous
        ' results.
        If Not rsLists.RecordCount = 0 Then

            DataListPositions.BoundColumn = "PositionID"
            DataListPositions.ListField = "Position"
            DataListPositions.RowSource = rsLists

        Else

            DataListPositions.RowSource = Nothing
            DataListPositions.Refresh()

        End If

    End Sub

    Private Sub lvwPositions_DblClick()
	End Sub
	
	Private Sub txtSearchPosition_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSearchPosition.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter (13) reloads with the search filter.
        If KeyAscii = 13 Then LoadListView(1)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

End Class
