' A settings form that shows and saves two groups of data: serial-port and pole-display options
' kept in the Windows registry under HKEY_LOCAL_MACHINE, and one companydata row for the current
' CompanyID. On load, reset_Renamed fills the port and pole controls from the registry.
' LoadCompanyData then fills the payroll fields, and LoadPayFrequency binds the pay-frequency
' combo. Exit, or Escape, writes the registry values back and then updates or inserts the
' companydata row. Undo re-reads both sources. A shared default instance gives the form a single
' reusable copy.
Imports ADODB

Friend Class frmConfigure
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' The default instance, created lazily by DefInstance and created again if the old one was
	''' disposed.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmConfigure
	''' <summary>
	''' True only while DefInstance runs New, so the constructor takes that object as the default
	''' instance.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	Dim gTillPort As Short

	Public Sub New()
		MyBase.New()
		' Only the first instance can become the default: either the one DefInstance builds, or
		' one whose type is the entry point's declaring type. The empty Catch ignores a failed
		' entry-point lookup.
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

	Public Shared Property DefInstance() As frmConfigure
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmConfigure()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmConfigure)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	''' <summary>
	''' Reads the companydata row for CompanyID into the text boxes; if no row comes back, every
	''' control keeps its current value.
	''' </summary>
	Private Sub LoadCompanyData()
		
		Dim rs As Recordset
		Dim strval As Object
        rs = getRS("select * from companydata Where CompanyId=" & CompanyID & "", False)
		If rs.BOF Or rs.EOF Then
			Exit Sub
		End If
		txtNormalHours.Text = GetFieldValueString(rs, "CompanyData_NormalHours")
        txtPeriod.Text = GetFieldValueString(rs, "CompanyData_Period")
        txtPeriodsinYear.Text = GetFieldValueString(rs, "CompanyData_PeriodsinYear")
        txtSundayDelta.Text = GetFieldValueString(rs, "CompanyData_Start_of_week_from_sunday")
        txtUIFCeiling.Text = GetFieldValueString(rs, "Company_UIF_Ceiling")
        txtYear.Text = GetFieldValueString(rs, "CompanyData_Year")
		strval = CInt(GetFieldValueDouble(rs, "CompanyData_ID"))
		txtEmployeeContr.Text = GetFieldValueString(rs, "EmployeeUIFrate")
		txtEmployerContr.Text = GetFieldValueString(rs, "EmployerUIFrate")
		' The double is cast to Integer and then to a string for BoundText; for example, 2.0
		' becomes "2".
		cboPayFrequency.BoundText = CStr(CInt(GetFieldValueDouble(rs, "PayFrequencyID")))
        ' get the weekly fields
        txtWeeklyPeriodNo.Text = gintWeeklyPeriod
        txtWeeklyHours.Text = gintWeeklyHours
        txtWeeklyPeriodsInAYear.Text = gintWeeklyPeriodsinYear
	End Sub
	
	''' <summary>
	''' Turns each numeric field into an unquoted SQL literal, then updates the existing row or
	''' inserts a new one, and finally calls Load_CompanyData.
	''' </summary>
	Private Sub SaveCompanyData()
		
		Dim rs As Recordset
		Dim sql As String
		Dim strNormalHours As String
		Dim strUIFCeiling As String
		Dim strPeriod As String
		Dim strPeriodsinYear As String
		Dim strSundayDelta As String
		Dim strYear As String
		Dim strEmployeeContr As String
		Dim strEmployerContr As String
		Dim intPayFrequencyiD As Integer
		' Non-numeric entries, including blanks, are written as SQL NULL. The value is concatenated
		' into the SQL unquoted.
		If IsNumeric(txtNormalHours.Text) Then
			strNormalHours = SqlNumber(txtNormalHours.Text)
		Else
			strNormalHours = "NULL"
		End If
		If IsNumeric(txtPeriod.Text) Then
			strPeriod = SqlNumber(txtPeriod.Text)
		Else
			strPeriod = "NULL"
		End If
		If IsNumeric(txtPeriodsinYear.Text) Then
			strPeriodsinYear = SqlNumber(txtPeriodsinYear.Text)
		Else
			strPeriodsinYear = "NULL"
		End If
		If IsNumeric(txtSundayDelta.Text) Then
			strSundayDelta = SqlNumber(txtSundayDelta.Text)
		Else
			strSundayDelta = "NULL"
		End If
		' Unlike the other fields, a non-numeric UIF ceiling is saved as 0, not NULL.
		If IsNumeric(txtUIFCeiling.Text) Then
			strUIFCeiling = SqlNumber(txtUIFCeiling.Text)
		Else
			strUIFCeiling = "0"
		End If
		If IsNumeric(txtYear.Text) Then
			strYear = SqlNumber(txtYear.Text)
		Else
			strYear = "NULL"
		End If
        If IsNumeric(txtEmployeeContr.Text) Then
            strEmployeeContr = SqlNumber(txtEmployeeContr.Text)
        Else
            strEmployeeContr = "NULL"
        End If
        If IsNumeric(txtEmployerContr.Text) Then
            strEmployerContr = SqlNumber(txtEmployerContr.Text)
        Else
            strEmployerContr = "NULL"
        End If

		' Val reads the leading number, so a blank BoundText gives 0; for example, "3" gives 3.
		intPayFrequencyiD = CInt(Val(cboPayFrequency.BoundText))
        
        rs = getRS("select CompanyData_ID from companydata Where CompanyId=" & CompanyID & "", False)
		' Runs before either branch; on the Exit path it has already run once in cmdExit_Click.
		DropWageUpdateTable()
		If Not (rs.BOF Or rs.EOF) Then
            ' The weekly fields go through Val instead of IsNumeric, so bad text becomes a number
            ' rather than NULL; for example, "40h" gives 40 and "" gives 0. The WHERE clause also
            ' matches the CompanyData_ID that was just read.
            sql = "Update companydata set " & "CompanyData_NormalHours = " & strNormalHours & "," & _
            "PayFrequencyID = " & intPayFrequencyiD & ", " & _
            "CompanyData_Period = " & strPeriod & ", " & _
            "CompanyData_PeriodsinYear = " & strPeriodsinYear & ", " & _
            "CompanyData_Start_of_week_from_sunday = " & strSundayDelta & ", " & _
            "Company_UIF_Ceiling = " & strUIFCeiling & ", " & _
            "CompanyData_Year = " & strYear & " ," & _
            "WeeklyHours = " & Val(Me.txtWeeklyHours.Text) & "," & _
            "WeeklyPeriodsInAYear = " & Val(Me.txtWeeklyPeriodsInAYear.Text) & "," & _
            "WeeklyPeriodNo = " & Val(Me.txtWeeklyPeriodNo.Text) & "" & _
            "  Where CompanyId=" & CompanyID & _
            " And CompanyData_ID = " & GetFieldValueDouble(rs, "CompanyData_ID") & ""
		Else
            ' A new row takes CompanyID for both CompanyId and CompanyData_ID.
            sql = "insert into companydata " & _
                  "(CompanyId, " & _
                  "CompanyData_ID," & _
                  "PayFrequencyID, " & _
                    "CompanyData_NormalHours, " & _
                  "CompanyData_Period, " & _
                  "CompanyData_PeriodsinYear, " & _
                  "CompanyData_Start_of_week_from_sunday, " & _
                  "Company_UIF_Ceiling, " & _
                  "CompanyData_Year," & _
                  "WeeklyHours," & _
                  "WeeklyPeriodsInAYear," & _
                  "WeeklyPeriodNo" & _
                  ") " & _
                  "values " & _
                    "(" & CompanyID & _
                    ", " & CompanyID & _
                    "," & intPayFrequencyiD & _
                    "," & strNormalHours & _
                    ", " & strPeriod & _
                    ", " & strPeriodsinYear & _
                    ", " & strSundayDelta & _
                    ", " & strUIFCeiling & _
                    ", " & strYear & _
                    "," & Val(txtWeeklyHours.Text) & _
                    "," & Val(txtWeeklyPeriodsInAYear.Text) & _
                    "," & Val(txtWeeklyPeriodNo.Text) & " )"
		End If
        rs = getRS(sql, False)
		' Runs only if getRS did not raise; otherwise the error goes to the caller's handler.
		Load_CompanyData()
	End Sub
	
	''' <summary>
	''' Binds the combo to every PayFrequencies row, ordered by the first column. At load this runs
	''' after LoadCompanyData, so BoundText is set before RowSource is set.
	''' </summary>
	Private Sub LoadPayFrequency()
		Dim rs As New Recordset
        rs = getRS("select * from PayFrequencies order by 1", False)
		cboPayFrequency.RowSource = rs
	End Sub
	
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click

		' Resume Next means a failed registry open or write does not stop the remaining keys or
		' the database save. Each value opens and closes the key on its own. The combos store
		' SelectedIndex, not text, so reset_Renamed restores them by position.
		On Error Resume Next
		Dim KeyName As String = "Software\4POS\pos"
		Dim lpDataBuf As String
		Dim threadValue As Integer
		Dim hKey As Object
		Dim tPos As Integer
		tPos = RegOpenKeyEx(&H80000002, KeyName, 0, 63, hKey)
		Call SetValueEx(hKey, "4CLOCKserialPort", 1, cmbCommPort.SelectedIndex)
		Call RegCloseKey(hKey)
		tPos = RegOpenKeyEx(&H80000002, KeyName, 0, 63, hKey)
		Call SetValueEx(hKey, "4CLOCKserialDataBits", 1, cmbDataBits.SelectedIndex)
		Call RegCloseKey(hKey)
		tPos = RegOpenKeyEx(&H80000002, KeyName, 0, 63, hKey)
		Call SetValueEx(hKey, "4CLOCKserialStopBits", 1, cmbStopBits.SelectedIndex)
		Call RegCloseKey(hKey)
		tPos = RegOpenKeyEx(&H80000002, KeyName, 0, 63, hKey)
		Call SetValueEx(hKey, "4CLOCKserialParity", 1, cmbParity.SelectedIndex)
		Call RegCloseKey(hKey)
		tPos = RegOpenKeyEx(&H80000002, KeyName, 0, 63, hKey)
		Call SetValueEx(hKey, "4CLOCKserialBaudRate", 1, cmbBaudRate.SelectedIndex)
		Call RegCloseKey(hKey)
		tPos = RegOpenKeyEx(&H80000002, KeyName, 0, 63, hKey)
		' Any non-zero CheckState, Checked or Indeterminate, is stored as "1".
		If chkPolePlainText.CheckState Then
			Call SetValueEx(hKey, "4CLOCKPolePlainText", 1, "1")
		Else
			Call SetValueEx(hKey, "4CLOCKPolePlainText", 1, "0")
		End If
		Call RegCloseKey(hKey)
		tPos = RegOpenKeyEx(&H80000002, KeyName, 0, 63, hKey)
		' A delay that is not numeric is stored as "0".
		If IsNumeric(txtPoleDisplayDelay.Text) Then
			Call SetValueEx(hKey, "4CLOCKPoleDelay", 1, txtPoleDisplayDelay.Text)
		Else
			Call SetValueEx(hKey, "4CLOCKPoleDelay", 1, "0")
		End If
		Call RegCloseKey(hKey)
		'end of save settings
		DropWageUpdateTable()
		' From here on, a failed save shows the error text and the form stays open, because
		' Me.Close is skipped.
		On Error GoTo SaveFailed
		SaveCompanyData()
		Me.Close()
		Exit Sub
SaveFailed:
		MsgBox(Err.Description, MsgBoxStyle.Exclamation)
	End Sub
	
	Private Sub cmdUndo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUndo.Click
		reset_Renamed()
		LoadCompanyData()
	End Sub
	
	''' <summary>
	''' Escape (27) takes the same path as the Exit button, so pressing it saves the settings rather
	''' than discarding them.
	''' </summary>
	Private Sub frmConfigure_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 27 Then
			KeyAscii = 0
			cmdExit_Click(cmdExit, New System.EventArgs())
		End If
		' Setting Handled stops the Escape character from going any further.
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Binds the pay-frequency combo to USERGROUPS rows; nothing in this form calls it.
	''' </summary>
	Public Sub LoadCombo()
		Dim rs As New Recordset
		rs = getRS("SELECT * FROM USERGROUPS ORDER BY 1", False)
		cboPayFrequency.RowSource = rs
	End Sub
	
	''' <summary>
	''' Loads each registry value into its control. A missing or empty value becomes "0", which
	''' selects the first item. A non-numeric value makes CInt raise, and Resume Next then skips
	''' that assignment.
	''' </summary>
	Private Sub reset_Renamed()
		On Error Resume Next
		Dim KeyName As String = "Software\4POS\pos"
		Dim lpDataBuf As String
		Dim threadValue As Integer
		Dim hKey As Object
		Dim tPos As Integer
		lpDataBuf = ""
		tPos = RegOpenKeyEx(&H80000002, KeyName, 0, 1, hKey)
		tPos = QueryValueEx(hKey, "4CLOCKserialPort", lpDataBuf)
		Call RegCloseKey(hKey)
		If lpDataBuf = "" Then lpDataBuf = "0"
		cmbCommPort.SelectedIndex = CInt(lpDataBuf)
		lpDataBuf = ""
		tPos = RegOpenKeyEx(&H80000002, KeyName, 0, 1, hKey)
		tPos = QueryValueEx(hKey, "4CLOCKserialDataBits", lpDataBuf)
		Call RegCloseKey(hKey)
		If lpDataBuf = "" Then lpDataBuf = "0"
		cmbDataBits.SelectedIndex = CInt(lpDataBuf)
		lpDataBuf = ""
		tPos = RegOpenKeyEx(&H80000002, KeyName, 0, 1, hKey)
		tPos = QueryValueEx(hKey, "4CLOCKserialStopBits", lpDataBuf)
		Call RegCloseKey(hKey)
		If lpDataBuf = "" Then lpDataBuf = "0"
		cmbStopBits.SelectedIndex = CInt(lpDataBuf)
		lpDataBuf = ""
		tPos = RegOpenKeyEx(&H80000002, KeyName, 0, 1, hKey)
		tPos = QueryValueEx(hKey, "4CLOCKserialParity", lpDataBuf)
		Call RegCloseKey(hKey)
		If lpDataBuf = "" Then lpDataBuf = "0"
		cmbParity.SelectedIndex = CInt(lpDataBuf)
		lpDataBuf = ""
		tPos = RegOpenKeyEx(&H80000002, KeyName, 0, 1, hKey)
		tPos = QueryValueEx(hKey, "4CLOCKserialBaudRate", lpDataBuf)
		Call RegCloseKey(hKey)
		If lpDataBuf = "" Then lpDataBuf = "0"
		cmbBaudRate.SelectedIndex = CInt(lpDataBuf)
		lpDataBuf = ""
		tPos = RegOpenKeyEx(&H80000002, KeyName, 0, 1, hKey)
		tPos = QueryValueEx(hKey, "4CLOCKPolePlainText", lpDataBuf)
		Call RegCloseKey(hKey)
		If lpDataBuf = "" Then lpDataBuf = "0"
		' "1" gives CheckState 1, which is Checked; "0" gives Unchecked.
		chkPolePlainText.CheckState = CShort(lpDataBuf)
		lpDataBuf = ""
		tPos = RegOpenKeyEx(&H80000002, KeyName, 0, 1, hKey)
		tPos = QueryValueEx(hKey, "4CLOCKPoleDelay", lpDataBuf)
		Call RegCloseKey(hKey)
		' The delay box is changed only when the stored value is numeric; otherwise it keeps its
		' current text.
		If IsNumeric(lpDataBuf) Then txtPoleDisplayDelay.Text = lpDataBuf
		'end of load settings
	End Sub
	
    ''' <summary>
    ''' Registry settings load first, then the company row, then the pay-frequency list. DoEvents
    ''' lets pending UI messages run before the form is shown.
    ''' </summary>
    Private Sub frmConfigure_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        reset_Renamed()
        LoadCompanyData()
        Call LoadPayFrequency()
        Application.DoEvents()
    End Sub
	
	''' <summary>
	''' A key filter for callers that pass a KeyAscii code; setting it to 0 marks the key as
	''' rejected. Backspace (8), period (46) and digits (48–57) pass unchanged. Enter and every
	''' other key are zeroed; for example, "a" (97) becomes 0.
	''' </summary>
	Public Sub KeyPress_Renamed(ByRef KeyAscii As Short)
		Select Case KeyAscii
			Case 13
				KeyAscii = 0
			Case 8, 46, 48 To 57  'only allow numbers
				'do nothing
			Case Else
				KeyAscii = 0
		End Select
	End Sub
End Class
