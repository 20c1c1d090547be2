' A dialog that adds or edits one subtraction row in WageSub for the employee shown on
' frmEmployDet. Loading fills the list from Subtraction and, when mlngSubID is nonzero, reads that
' WageSub row to preselect its subtraction and amount. Picking a list item copies its name, code
' and ID into the text boxes that Save writes out. Save may first warn about codes 900 and 100,
' then inserts or updates WageSub, refreshes frmWages and closes. mlngSubID must be set before the
' form loads, because zero means insert.
Option Strict Off
Option Explicit On

Imports ADODB
Friend Class frm_wSubtraction
	Inherits System.Windows.Forms.Form
	Private Shared m_vb6FormDefInstance As frm_wSubtraction
	Private Shared m_InitializingDefInstance As Boolean
	Public mlngSubID As Integer
	' Save the current code and name of subtraction
	Public mstrCurrentCode As String
	Dim mstrCurrentName As String

	''' <summary>
	''' When the DefInstance getter is building this form, or the form is the program's entry type,
	''' this instance becomes the shared default instance.
	''' </summary>
	Public Sub New()
		MyBase.New()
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

	Public Shared Property DefInstance() As frm_wSubtraction
		Get
			' A closed and disposed form is replaced by a new one, so each use after closing
			' starts with a fresh form.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frm_wSubtraction()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frm_wSubtraction)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	Private Sub cboSubList_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSubList.SelectedIndexChanged

        Dim rs As Recordset
        Dim rs1 As Recordset
        rs = New Recordset
        rs1 = New Recordset
        ' The item data is the SubtractionID stored by Load_SubList_Combo.
        rs = getRS("Select * from Subtraction where SubtractionID = " & Microsoft.VisualBasic.Compatibility.VB6.GetItemData(cboSubList, cboSubList.SelectedIndex()), False)

        txtSubName.Text = CStr(rs.Fields("Subtraction_Name").Value)
        txtTmpSubCode.Text = CStr(rs.Fields("Subtraction_Code").Value)
        txtTmpSubID.Text = CStr(rs.Fields("SubtractionID").Value)
    End Sub
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		' Check if change the sub which code 900 or 100 (SSS or WTax)
		Dim lngMsg As MsgBoxResult
		Dim rs As Recordset
		rs = New Recordset
		' Looks for a code-900 subtraction for this person in the previous pay period
		' (gintCompanyPeriod - 1).
		rs = getRS("select WageSub.* from WageSub INNER JOIN wages on wagesub.WageSub_WageID = wages.wageid  where Wage_PayPeriodNumber = " & gintCompanyPeriod - 1 & " and WageSub_SubtractionCode = '900' and Wage_PersonID = " & CLng(txtTmpPersonID.Text), False)
        ' And binds tighter than Or, so this reads as ((900 with a prior row) or 100) and a
        ' changed code. For example, current 100 changed to 200 gives this warning, while 100 left
        ' as 100 falls to the ElseIf. Answering No closes without saving.
        If (mstrCurrentCode = "900" And rs.RecordCount > 0 Or mstrCurrentCode = "100") And txtTmpSubCode.Text <> mstrCurrentCode Then
            lngMsg = MsgBox("Changing " & mstrCurrentName & " to " & txtSubName.Text & " wil cause " & mstrCurrentName & " to be added again when the wage period update is done or redoing the wage calculation." & vbCrLf & "Do you want to continue to save the changes?", MsgBoxStyle.Information + MsgBoxStyle.YesNo)
            If lngMsg = MsgBoxResult.No Then
                Me.Close()
                Exit Sub
            End If
        ElseIf mstrCurrentCode = "100" Then
            lngMsg = MsgBox("Changing the amount of " & mstrCurrentName & " will be lost when the wage period update is done or redoing the wage calculation" & vbCrLf & "Do you want to continue to save the changes?", MsgBoxStyle.Information + MsgBoxStyle.YesNo)
            If lngMsg = MsgBoxResult.No Then
                Me.Close()
                Exit Sub
            End If
        End If
        Dim tmpSQL As String
        ' A typed name with no list choice is saved with code and ID 999. With no name either, the
        ' form stays open.
        If txtTmpSubCode.Text = "" And txtTmpSubID.Text = "" Then
            If txtSubName.Text = "" Then
                MsgBox("Please select an item or type in the required information!", MsgBoxStyle.Information)
                Exit Sub
            Else
                txtTmpSubCode.Text = "999"
                txtTmpSubID.Text = "999"
            End If
        End If
        ' Zero inserts a new row linked to gWageID. Any other value updates that WageSubID. The
        ' amount is written as a quoted currency string, and quotes in text are doubled.
        If mlngSubID = 0 Then
            ' insert New wage subtraction
            tmpSQL = "Insert into WageSub " & _
                "(WageSub_PersonID, WageSub_WageID, WageSub_SubtractionID, WageSub_SubtractionCode, WageSub_SubtractionName, WageSub_Amount) " & _
                "Values(" & CLng(txtTmpPersonID.Text) & ", " _
                & gWageID & ", " & CLng(txtTmpSubID.Text) & ", '" & Replace(txtTmpSubCode.Text, "'", "''") & "', '" & Replace(txtSubName.Text, "'", "''") & "', '" & FormatCurrency(txtAmount.Text, 2, True, True) & "')"
            rs = getRS(tmpSQL, False)
        Else
            ' update Subtraction
            tmpSQL = "update WageSub set WageSub_SubtractionID = " & CLng(txtTmpSubID.Text) & ", WageSub_SubtractionCode = '" & Replace(txtTmpSubCode.Text, "'", "''") & _
                "', WageSub_SubtractionName = '" & Replace(txtSubName.Text, "'", "''") & "', WageSub_Amount = '" _
                & FormatCurrency(txtAmount.Text, 2, True, True) & "' where WageSubID = " & mlngSubID
            getRS(tmpSQL, False)
        End If

        ' Reloads this person's wage details on frmWages so the saved change shows before this
        ' form closes.
        frmWages.Load_WDetails(CInt(txtTmpPersonID.Text), True)
        Me.Close()
	End Sub
	
	Private Sub frm_wSubtraction_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim rs As Recordset
		Load_SubList_Combo()
		' The person ID is taken from frmEmployDet, so that form must already show the employee
		' being edited.
		txtTmpPersonID.Text = frmEmployDet.txtPersonID.Text
		If mlngSubID > 0 Then
			rs = getRS("Select * from WageSub where WageSubID = " & mlngSubID, False)
			' With no row found, the fields stay blank and mstrCurrentCode stays empty, so Save
			' shows no warning.
			If Not (rs.BOF Or rs.EOF) Then
                SetCombobyID(cboSubList, rs.Fields("WageSub_SubtractionID").Value)
				txtAmount.Text = FormatCurrency(rs.Fields("WageSub_Amount").Value, 2, True, True, True)
				' Read after the combo selection so that it holds the values the selection copied
				' into the text boxes.
				mstrCurrentCode = CStr(txtTmpSubCode.Text)
				mstrCurrentName = CStr(txtSubName.Text)
			End If
		End If
	End Sub
	
	Public Sub Load_SubList_Combo()
        ' Any error while loading stops the load and is reported, leaving the list partly filled.
        On Error GoTo LoadError
        Dim rs As Recordset
        rs = New Recordset
        cboSubList.Items.Clear()
        rs = getRS("Select * from Subtraction order by Subtraction_Code asc", False)
        While Not rs.EOF
            ' The shown text is "code - name", and the SubtractionID kept as item data is what the
            ' selection handler and SetCombobyID rely on.
            cboSubList.Items.Add(New VB6.ListBoxItem(rs.Fields("Subtraction_Code").Value & " - " & rs.Fields("Subtraction_Name").Value, CInt(rs.Fields("SubtractionID").Value)))
            rs.MoveNext()
        End While
        Exit Sub
LoadError:
        MsgBox("The subtraction list could not be loaded completely." & vbCrLf & Err.Description, MsgBoxStyle.Exclamation)
    End Sub
End Class
