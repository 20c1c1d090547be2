' Edits one company-level addition or subtraction rate, chosen by CallInt, for the code in CodeID,
' either inserting a new row or updating an existing one according to blnAdd. On load in edit mode
' the form fills its controls from the database. Save writes the rate and the percentage/amount
' flag, refreshes the company parameters list and closes. While percentage is selected, a button
' opens the base dialog with the same three values.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Friend Class frmCompanyEarnDeduct
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' 1 selects the CompanyAdditions tables and titles; any other value selects
    ''' CompanySubtractions.
    ''' </summary>
    Public CallInt As Short
    Public CodeID As Short
	''' <summary>
	''' True makes Save insert and skips loading; False loads the existing row and makes Save update
	''' it.
	''' </summary>
	Public blnAdd As Boolean
	
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmCompanyEarnDeduct
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Creates a fresh form whenever none exists or the previous one was disposed, so callers never
	''' get a closed instance.
	''' </summary>
	Public Shared Property DefInstance() As frmCompanyEarnDeduct
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmCompanyEarnDeduct()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmCompanyEarnDeduct)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
	Private Sub cmdBrowseAddition_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBrowseAddition.Click
		' This form closes before the list dialog opens modally, owned by frmLogin1.
		Me.Close()
		
		frmEarningsDeductionList.CallInt = CallInt
		If CallInt = 1 Then
			frmEarningsDeductionList.Text = "Company Additions"
		Else
			frmEarningsDeductionList.Text = "Company Subtractions"
		End If
		focusMdi()
        frmEarningsDeductionList.ShowDialog(frmLogin1)
        focusMdi()
	End Sub
	
	Private Sub cmdEarnDeduct_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEarnDeduct.Click
		' Only emptiness is checked here; the numeric check happens in Save.
		If txtRate.Text <> "" Then
            frmBaseEarnDeduct.CodeID = CodeID
            frmBaseEarnDeduct.CallInt = CallInt
            frmBaseEarnDeduct.blnAdd = blnAdd
			focusMdi()
            frmBaseEarnDeduct.ShowDialog(frmLogin1)
			focusMdi()
		Else
			MsgBox("Please enter the percentage value first", MsgBoxStyle.Information)
		End If
	End Sub
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		' IsNumeric guards FormatNumber below, which raises an error on non-numeric text.
		If txtRate.Text <> "" AndAlso IsNumeric(txtRate.Text) Then
			Dim PercAmt As Short
			
			If optPerc.Checked Then
				PercAmt = 1
			Else
				PercAmt = 2
			End If
			
			' Choosing a fixed amount deletes this code's EARNDEDUCT rows, with AddSubID 1 for
			' additions and 2 for subtractions; those rows are edited through the base dialog,
			' which is reachable only while percentage is selected.
			If PercAmt = 2 Then
				If CallInt = 1 Then
                    cnnDB.Execute("DELETE FROM EARNDEDUCT WHERE CodeID = " & CStr(CodeID) & " AND AddSubID = 1")
				Else
                    cnnDB.Execute("DELETE FROM EARNDEDUCT WHERE CodeID = " & CStr(CodeID) & " AND AddSubID = 2")
				End If
			End If
			
			If blnAdd Then
                If CallInt = 1 Then
                    ' The rate is stored as quoted text with two decimals and negatives in
                    ' parentheses, e.g. "12.5" becomes "12.50" and "-3" becomes "(3.00)".
                    cnnDB.Execute("insert Into CompanyAdditions(CodeID,rate,PercAmt) values(" & CStr(CodeID) & ",'" & FormatNumber(txtRate.Text, 2, TriState.True, TriState.True, TriState.UseDefault) & "', " & CStr(PercAmt) & ")")
                Else
                    cnnDB.Execute("insert Into CompanySubtractions(CodeID,rate,PercAmt) values(" & CStr(CodeID) & ",'" & FormatNumber(txtRate.Text, 2, TriState.True, TriState.True, TriState.UseDefault) & "', " & CStr(PercAmt) & ")")
                End If
            Else
                If CallInt = 1 Then
                    ' The update matches on CodeID alone, so every row with that code is
                    ' rewritten.
                    cnnDB.Execute("UPDATE CompanyAdditions Set rate = '" & FormatNumber(txtRate.Text, 2, TriState.True, TriState.True, TriState.UseDefault) & "', PercAmt  = " & CStr(PercAmt) & " Where CodeID = " & CStr(CodeID) & "")
                Else
                    cnnDB.Execute("UPDATE CompanySubtractions Set rate = '" & FormatNumber(txtRate.Text, 2, TriState.True, TriState.True, TriState.UseDefault) & "',PercAmt= " & CStr(PercAmt) & " WHERE CodeID = " & CStr(CodeID) & "")
                End If
            End If
			
            ' The parent list is reloaded before closing so it shows the saved rate.
            frmCompanyParameters.LoadCompanyAddsSubs()
			Me.Close()
			
		Else
			MsgBox(" Please enter the rate/amount", MsgBoxStyle.Information)
			txtRate.Focus()
		End If
	End Sub
	
	Private Sub frmCompanyEarnDeduct_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		If Not blnAdd Then
			LoadDetails()
		End If
	End Sub
	
	Private Sub LoadDetails()
		Dim rs As New Recordset
        Dim strSQL As String
		
		If CallInt = 1 Then
            strSQL = "SELECT CompanyAdditions.CodeID, Addition.Addition_Code, Addition.Addition_Name,CompanyAdditions.rate, CompanyAdditions.PercAmt " & _
                     " FROM Addition INNER JOIN CompanyAdditions ON Addition.AdditionID = CompanyAdditions.CodeID" & _
                     " WHERE CompanyAdditions.CodeID = " & CodeID
		Else
            strSQL = " SELECT CompanySubtractions.CodeID, Subtraction.Subtraction_Code, Subtraction.Subtraction_Name, CompanySubtractions.Rate, CompanySubtractions.PercAmt " & _
                     " FROM Subtraction INNER JOIN CompanySubtractions ON Subtraction.SubtractionId = CompanySubtractions.CodeID" & _
                     " WHERE CompanySubtractions.CodeID= " & CodeID
		End If
        rs = getRS(strSQL, False)
		
		' With no matching row the controls stay empty, and a later Save still runs an UPDATE that
		' changes nothing.
		If rs.RecordCount = 0 Then Exit Sub
		
		CodeID = rs.Fields("CodeID").Value
		If CallInt = 1 Then
			txtCode.Text = rs.Fields("Addition_Code").Value & "-" & rs.Fields("Addition_Name").Value
		Else
			txtCode.Text = rs.Fields("Subtraction_Code").Value & "-" & rs.Fields("Subtraction_Name").Value
		End If
		
		txtRate.Text = CStr(rs.Fields("Rate").Value)
		
		' 1 means percentage; any other stored value checks the amount option.
		If rs.Fields("PercAmt").Value = 1 Then
			optPerc.Checked = True
		Else
			optAmt.Checked = True
		End If
		
	End Sub
	
	Private Sub optAmt_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optAmt.CheckedChanged
		' eventSender is read late-bound, which Option Strict Off permits; only the checked state
		' disables the base button.
		If eventSender.Checked Then
			cmdEarnDeduct.Enabled = False
		End If
	End Sub
	
	Private Sub optPerc_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optPerc.CheckedChanged
		If eventSender.Checked Then
			cmdEarnDeduct.Enabled = True
		End If
	End Sub
End Class
