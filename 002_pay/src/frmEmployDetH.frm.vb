' Shows one employee's record, looked up by quick-access code, in text boxes, three lookup combos
' and three grids (additions, deductions, wage history), all filled from ADODB recordsets returned
' by getRS. Load_EDetails is the entry point. It fills the combos, reads Person, makes sure a
' PersonData row exists, then calls Load_AddGrid and Load_SubGrid, which leave their sums in the
' shared ToTAdd and ToTSub so it can compute net pay. The change and leave handlers write each
' edit straight back to PersonData, keyed on the ID held in txtPersonID, so they depend on a prior
' Load_EDetails call.
Option Strict Off
Option Explicit On

Imports ADODB
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmEmployDet
	Inherits System.Windows.Forms.Form

Public Shared Property DefInstance() As frmEmployDet
	Get
		' Builds a new form when none exists or the last one was disposed, so after cmdBM disposes
		' the form the next access gets a fresh instance. m_InitializingDefInstance is True only
		' while that constructor runs.
		If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
			m_InitializingDefInstance = True
			m_vb6FormDefInstance = New frmEmployDet()
			m_InitializingDefInstance = False
		End If
		DefInstance = m_vb6FormDefInstance
	End Get
	Set(ByVal Value As frmEmployDet)
		m_vb6FormDefInstance = Value
	End Set
End Property

Sub Load_AddGrid(ByRef PersonID As Integer)
Dim Column As Short
Dim I As Decimal
Dim rsAdd As New ADODB.Recordset
' Fetches every addition line for the person. The grid is sized from RecordCount, so 3 records
' give 4 rows, with row 0 as the header.
rsAdd = getRS("Select * from PersonAdd where PersonAdd_PersonID = " & PersonID, False)

grdAdd.Rows = rsAdd.RecordCount + 1
grdAdd.Cols = 4

grdAdd.TextMatrix(0, 0) = "ID"
grdAdd.TextMatrix(0, 1) = "Code"
grdAdd.TextMatrix(0, 2) = "Name"
grdAdd.TextMatrix(0, 3) = "Amount"

' A width of 1 keeps the ID column in the grid but effectively hides it from view.
grdAdd.ColWidth(0) = 1
grdAdd.ColWidth(1) = 500
grdAdd.ColWidth(2) = 1500
grdAdd.ColWidth(3) = 1000

' Despite its name, Column is the grid row index, starting at 1 so data goes below the header row.
Column = 1
' ToTAdd is shared state that Load_EDetails reads after this call to compute net pay, so it must
' be reset here before summing.
ToTAdd = 0

Do While Not rsAdd.EOF
grdAdd.ColAlignment(0) = 0
grdAdd.TextMatrix(Column, 0) = rsAdd("PersonAddID").Value
grdAdd.ColAlignment(1) = 0
grdAdd.TextMatrix(Column, 1) = rsAdd("PersonAdd_AdditionCode").Value
grdAdd.ColAlignment(2) = 0
grdAdd.TextMatrix(Column, 2) = rsAdd("PersonAdd_AdditionName").Value
grdAdd.ColAlignment(3) = 0
grdAdd.TextMatrix(Column, 3) = FormatCurrency(rsAdd("PersonAdd_Amount").Value, 2, TriState.True, TriState.True, TriState.True)
ToTAdd = ToTAdd + rsAdd("PersonAdd_Amount").Value

' Addition lines with code "900" are also added onto whatever loan value txtLoan currently shows.
' Load_EDetails fills txtLoan before calling this, so the displayed loan includes these lines.
If rsAdd("PersonAdd_AdditionCode").Value = "900" Then
txtLoan.Text = FormatCurrency(txtLoan.Text + rsAdd("PersonAdd_Amount").Value)
End If

Column = Column + 1
rsAdd.MoveNext()
Loop
lblAddition.Text = "Tot Addition: " & FormatCurrency(ToTAdd, 2, TriState.True, TriState.True, TriState.True)

End Sub

Sub Load_WageHistGrid(ByRef PersonID As Integer)
Dim Column As Short
Dim I As Decimal
Dim rsWage As New ADODB.Recordset
Dim rsPData As New ADODB.Recordset
Dim strInterval As String
' PersonData is read for its interval, but nothing else in this method uses the value.
rsPData = getRS("Select * from PersonData where PersonData_PersonID = " & PersonID, False)
If Not IsDBNull(rsPData("PersonData_Interval").Value) Then strInterval = rsPData("PersonData_Interval").Value
' Ordered by WageID descending, so the newest wage record appears in the first data row.
rsWage = getRS("Select * from Wages where Wage_PersonID = " & PersonID & " order by WageID DESC", False)
grdWages.Rows = rsWage.RecordCount + 1
grdWages.Cols = 5

grdWages.TextMatrix(0, 0) = "WageID"
grdWages.TextMatrix(0, 1) = "Pay Period"
' Column order is ID, period, net pay, deductions, additions. The headers are set out of sequence,
' but each index matches the column it labels in the loop below.
grdWages.TextMatrix(0, 4) = "Tot Add"
grdWages.TextMatrix(0, 3) = "Tot Sub"
grdWages.TextMatrix(0, 2) = "Tot Net Pay"

grdWages.ColWidth(0) = 1
grdWages.ColWidth(1) = 1000
grdWages.ColWidth(2) = 1200
grdWages.ColWidth(3) = 1000
grdWages.ColWidth(4) = 1000

Column = 1
' This zeroes the same ToTSub total that Load_SubGrid fills. Load_EDetails therefore calls this
' method only after it has already used ToTSub for net pay.
ToTSub = 0

Do While Not rsWage.EOF
grdWages.ColAlignment(0) = 0
grdWages.TextMatrix(Column, 0) = rsWage("WageID").Value
grdWages.ColAlignment(1) = 0
grdWages.TextMatrix(Column, 1) = rsWage("Wage_PayPeriod").Value
grdWages.ColAlignment(4) = 0
grdWages.TextMatrix(Column, 4) = FormatCurrency(rsWage("TotAdd").Value, 2, TriState.True, TriState.True, TriState.True)
grdWages.ColAlignment(3) = 0
grdWages.TextMatrix(Column, 3) = FormatCurrency(rsWage("TotSub").Value, 2, TriState.True, TriState.True, TriState.True)
grdWages.ColAlignment(2) = 0
grdWages.TextMatrix(Column, 2) = FormatCurrency(rsWage("TotNetPay").Value, 2, TriState.True, TriState.True, TriState.True)

Column = Column + 1
rsWage.MoveNext()
Loop

End Sub

Sub Load_SubGrid(ByRef PersonID As Integer)
Dim Column As Short
Dim I As Decimal
Dim rsSub As New ADODB.Recordset
' Same layout as the additions grid: header in row 0, hidden ID column, one row per deduction
' record.
rsSub = getRS("Select * from PersonSub where PersonSub_PersonID = " & PersonID, False)

grdSub.Rows = rsSub.RecordCount + 1
grdSub.Cols = 4

grdSub.TextMatrix(0, 0) = "ID"
grdSub.TextMatrix(0, 1) = "Code"
grdSub.TextMatrix(0, 2) = "Name"
grdSub.TextMatrix(0, 3) = "Amount"

grdSub.ColWidth(0) = 1
grdSub.ColWidth(1) = 500
grdSub.ColWidth(2) = 1500
grdSub.ColWidth(3) = 1000

Column = 1
' ToTSub is reset and summed here so that Load_EDetails can subtract it from the salary
' afterwards.
ToTSub = 0

Do While Not rsSub.EOF
grdSub.ColAlignment(0) = 0
grdSub.TextMatrix(Column, 0) = rsSub("PersonSubID").Value
grdSub.ColAlignment(1) = 0
grdSub.TextMatrix(Column, 1) = rsSub("PersonSub_SubtractionCode").Value
grdSub.ColAlignment(2) = 0
grdSub.TextMatrix(Column, 2) = rsSub("PersonSub_SubtractionName").Value
grdSub.ColAlignment(3) = 0
grdSub.TextMatrix(Column, 3) = FormatCurrency(rsSub("PersonSub_Amount").Value, 2, TriState.True, TriState.True, TriState.True)
ToTSub = ToTSub + rsSub("PersonSub_Amount").Value

Column = Column + 1
rsSub.MoveNext()
Loop
lblDeduction.Text = "Tot Deduction: " & FormatCurrency(ToTSub, 2, TriState.True, TriState.True, TriState.True)

End Sub

Sub Load_EDetails(ByRef QAID As String)
' Any statement that fails is skipped and execution continues with the next one, so a field that
' cannot be assigned leaves its control unchanged rather than stopping the load.
On Error Resume Next
Dim FullName As String
Dim rsPerson As New Recordset
Dim rsPData As New Recordset
Dim rsLoan As New Recordset
Dim I As Double

' The code is kept both in the form's QuickID and in the global gQuickID.
QuickID = QAID
gQuickID = QAID

' The lookup combos are refilled on every load. Each fill clears the list first, so repeated loads
' do not duplicate entries.
Call Load_Race_Combo()
Call Load_MStatus_Combo()

' Doubling single quotes keeps a code containing an apostrophe inside the SQL string literal.
rsPerson = getRS("Select * from Person where Person_QuickAccess = '" & Replace(QAID, "'", "''") & "'", False)
' EOF and BOF both true means no matching person. Every field, total and grid is cleared and
' PersonID becomes 0, so any later handler writes go against ID 0.
If rsPerson.EOF And rsPerson.BOF Then
    PersonID = 0
    gPersonID = 0
    txtPersonID.Text = "0"
    lblname.Text = "Employee Details of: "
    txtFirstName.Text = vbNullString
    txtLastName.Text = vbNullString
    txtCell.Text = vbNullString
    txtIDNO.Text = vbNullString
    txtPosition.Text = vbNullString
    txtTel.Text = vbNullString
    txtDateEmployed.Text = vbNullString
    txtDateResigned.Text = vbNullString
    txtSex.Text = vbNullString
    txtRace.Text = vbNullString
    txtMStatus.Text = vbNullString
    txtChildren.Text = vbNullString
    txtBankName.Text = vbNullString
    txtBankCode.Text = vbNullString
    txtAccName.Text = vbNullString
    txtAccNo.Text = vbNullString
    txtAddress01.Text = vbNullString
    txtAddress02.Text = vbNullString
    txtAddress03.Text = vbNullString
    txtAddrCode.Text = vbNullString
    txtLoan.Text = vbNullString
    txtPay.Text = vbNullString
    txtInterval.Text = vbNullString
    txtLeave.Text = vbNullString
    txtSLeave.Text = vbNullString
    txtDepartment.Text = vbNullString
    txtGPay.Text = vbNullString
    txtToTAdd.Text = vbNullString
    txtToTSub.Text = vbNullString
    txtNetPay.Text = vbNullString
    ToTAdd = 0
    ToTSub = 0
    lblAddition.Text = vbNullString
    lblDeduction.Text = vbNullString
    ' Setting Rows to 1 leaves only the header row in each grid.
    grdAdd.Rows = 1
    grdSub.Rows = 1
    grdWages.Rows = 1
    Exit Sub
End If
FullName = rsPerson("Person_FirstName").Value & " " & rsPerson("Person_LastName").Value
lblname.Text = "Employee Details of: " & FullName

txtFirstName.Text = rsPerson("Person_FirstName").Value
txtLastName.Text = rsPerson("Person_LastName").Value
txtCell.Text = rsPerson("Person_Cell").Value
txtIDNO.Text = rsPerson("Person_IDNO").Value
txtPosition.Text = rsPerson("Person_Position").Value
txtTel.Text = rsPerson("Person_Telephone").Value
txtPersonID.Text = rsPerson("PersonID").Value
' PersonID is stored in the form field, in the global gPersonID and in txtPersonID. The change
' handlers read txtPersonID to choose the row they update.
PersonID = rsPerson("PersonID").Value
gPersonID = rsPerson("PersonID").Value


rsPData = getRS("Select * from PersonData where PersonData_PersonID = " & PersonID, False)
If rsPData.EOF And rsPData.BOF Then
    ' A person without a PersonData row gets one created with only the ID set. It is then re-read
    ' so the field reads below have a current row.
    rsPData = getRS("Insert into PersonData (PersonData_PersonID) VALUES (" & PersonID & ")", False)
    rsPData = getRS("Select * from PersonData where PersonData_PersonID = " & PersonID, False)
End If

txtDateEmployed.Text = rsPData("PersonData_EmployDate").Value
txtDateResigned.Text = rsPData("PersonData_ResignDate").Value
txtSex.Text = rsPData("PersonData_Sex").Value
txtRace.Text = rsPData("PersonData_Race").Value
txtMStatus.Text = rsPData("PersonData_MStatus").Value
txtChildren.Text = rsPData("PersonData_Children").Value
txtBankName.Text = rsPData("PersonData_BankName").Value
txtBankCode.Text = rsPData("PersonData_Bankcode").Value
txtAccName.Text = rsPData("PersonData_AccountName").Value
txtAccNo.Text = rsPData("PersonData_AccountNumber").Value
txtAddress01.Text = rsPData("PersonData_Address1").Value
txtAddress02.Text = rsPData("PersonData_Address2").Value
txtAddress03.Text = rsPData("PersonData_Address3").Value
txtAddrCode.Text = rsPData("PersonData_Code").Value
rsLoan = getRS("Select * from Loan where Loan_PersonID = " & CInt(txtPersonID.Text), False)
I = 0
If rsLoan.EOF And rsLoan.BOF Then

Else
    Do While rsLoan.EOF = False
        I = I + rsLoan("Loan_Owed").Value
        rsLoan.MoveNext()
    Loop
End If
txtLoan.Text = FormatCurrency(rsPData("PersonData_Loan").Value, 2, TriState.True, TriState.True, TriState.True)

pay_Renamed = rsPData("PersonData_Salary").Value
' PayChange01 keeps the salary as loaded.
PayChange01 = pay_Renamed
txtPay.Text = FormatCurrency(pay_Renamed, 2, TriState.True, TriState.True, TriState.True)

txtInterval.Text = rsPData("PersonData_Interval").Value
' Interval receives the interval text just read from PersonData.
Call Interval(txtInterval.Text)

txtLeave.Text = rsPData("PersonData_Leave").Value
txtSLeave.Text = rsPData("PersonData_SickLeave").Value
' The department is shown as "code - name", the same format the department combo handler writes
' back.
txtDepartment.Text = rsPData("PersonData_departmentC").Value & " - " & rsPData("PersonData_Department").Value
' These two calls must come before the totals below, because they are what set ToTAdd and ToTSub.
Call Load_AddGrid(PersonID)
Call Load_SubGrid(PersonID)
Call Load_Dep_Combo()

txtGPay.Text = FormatCurrency(pay_Renamed, 2, TriState.True, TriState.True, TriState.True)
txtToTAdd.Text = FormatCurrency(ToTAdd, 2, TriState.True, TriState.True, TriState.True)
txtToTSub.Text = FormatCurrency(ToTSub, 2, TriState.True, TriState.True, TriState.True)
' Worked example: a salary of 5000 with additions totalling 300 and deductions totalling 450 gives
' a net pay of 4850.
NetPay = pay_Renamed + ToTAdd - ToTSub
txtNetPay.Text = FormatCurrency(NetPay, 2, TriState.True, TriState.True, TriState.True)
' Runs last because it zeroes ToTSub, and net pay has already been computed above.
Call Load_WageHistGrid(PersonID)
End Sub

Sub Load_Race_Combo()
On Error Resume Next
Dim rsRace As New Recordset
Dim rst As Object
cboRace.Items.Clear()
rsRace = getRS("Select * from Race order by Race_Name ASC", False)
rst = 1
Do While rsRace.EOF = False
' Each item shows the name and carries the table ID as its item data. The SelectedIndexChanged
' handler reads that ID back to requery the full row.
cboRace.Items.Add(New VB6.ListBoxItem(rsRace("Race_Name").Value, rsRace("RaceID").Value))
rst = rst + 1
rsRace.MoveNext()
Loop
End Sub

Sub Load_Dep_Combo()
On Error Resume Next
Dim rsDep As New Recordset
Dim rst As Object
cboDepartment.Items.Clear()
rsDep = getRS("Select * from Department order by Department_Name ASC", False)
rst = 1
Do While rsDep.EOF = False
' Department ID travels as item data, so cboDepartment_SelectedIndexChanged can re-read the code
' and name.
cboDepartment.Items.Add(New VB6.ListBoxItem(rsDep("Department_Name").Value, rsDep("DepartmentID").Value))
rst = rst + 1
rsDep.MoveNext()
Loop
End Sub

Sub Load_MStatus_Combo()
On Error Resume Next
Dim rsMS As New Recordset
Dim rst As Object
cboMStatus.Items.Clear()
rsMS = getRS("Select * from MStatus order by MStatus_Name ASC", False)
rst = 1
Do While rsMS.EOF = False
' Marital status ID is stored as item data so the handler can fetch the matching MStatus_Code.
cboMStatus.Items.Add(New VB6.ListBoxItem(rsMS("MStatus_Name").Value, rsMS("MStatusID").Value))
rst = rst + 1
rsMS.MoveNext()
Loop
End Sub

Private Sub cboChildren_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboChildren.SelectedIndexChanged
Dim rsPD As Object
txtChildren.Text = cboChildren.Text
' The chosen value is saved at once; there is no separate save step.
rsPD = getRS("Update PersonData set PersonData_Children = '" & Replace(txtChildren.Text, "'", "''") & "' where PersonData_PersonID = " & CInt(txtPersonID.Text), False)
End Sub

Private Sub cboDepartment_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboDepartment.SelectedIndexChanged
Dim rsDep As New Recordset
Dim rsPD As New Recordset
Dim DID As Integer
Dim DName As String

' The row is looked up by the selected item's stored ID, not by its display text.
rsDep = getRS("Select * from Department where DepartmentID = " & VB6.GetItemData(cboDepartment, cboDepartment.SelectedIndex), False)
txtDepartment.Text = rsDep("DepartmentID").Value & " - " & rsDep("Department_Name").Value
DID = rsDep("DepartmentID").Value
DName = rsDep("Department_Name").Value
' Both the department ID (as a quoted string) and its name are written, matching the two columns
' that Load_EDetails joins for display.
rsPD = getRS("Update PersonData set PersonData_DepartmentC = '" & DID & "', PersonData_Department = '" & Replace(DName, "'", "''") & "' where PersonData_PersonID = " & CInt(txtPersonID.Text), False)

End Sub

Private Sub cboInterval_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboInterval.SelectedIndexChanged
' Moving focus into txtInterval and back raises that box's focus events. This handler itself
' writes nothing to PersonData.
txtInterval.Text = cboInterval.Text
txtInterval.Focus()
cboInterval.Focus()
End Sub

Private Sub cboMStatus_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboMStatus.SelectedIndexChanged
Dim rsMS As New Recordset
Dim rsPD As New Recordset
Dim MSCode As String
rsMS = getRS("Select * from MStatus where MStatusID = " & VB6.GetItemData(cboMStatus, cboMStatus.SelectedIndex), False)
txtMStatus.Text = rsMS("MStatus_Name").Value
MSCode = rsMS("MStatus_Code").Value
' Both the display name and its code are stored, each with quotes doubled for the SQL literal.
rsPD = getRS("Update PersonData set PersonData_MStatus = '" & Replace(txtMStatus.Text, "'", "''") & "', PersonData_MStatusCode = '" & Replace(MSCode, "'", "''") & "' where PersonData_PersonID = " & CInt(txtPersonID.Text), False)
End Sub

Private Sub cboRace_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRace.SelectedIndexChanged
Dim rsRace As New Recordset
Dim rsPD As New Recordset
Dim RaceC As String
rsRace = getRS("Select * from Race where RaceID = " & VB6.GetItemData(cboRace, cboRace.SelectedIndex), False)
txtRace.Text = rsRace("Race_Name").Value
RaceC = rsRace("Race_Code").Value
' Saves the race name together with its code from the Race table.
rsPD = getRS("Update PersonData set PersonData_Race = '" & Replace(txtRace.Text, "'", "''") & "', PersonData_RaceCode = '" & Replace(RaceC, "'", "''") & "' where PersonData_PersonID = " & CInt(txtPersonID.Text), False)
End Sub

Private Sub cboSex_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSex.SelectedIndexChanged
Dim rsTest As Object
txtSex.Text = cboSex.Text
rsTest = getRS("Update PersonData set PersonData_Sex = '" & Replace(txtSex.Text, "'", "''") & "' where PersonData_PersonID = " & CInt(txtPersonID.Text), False)
End Sub

Private Sub cmdAdd_Addition_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd_Addition.Click
focusMdi()
' ShowDialog blocks until the dialog closes, so the second focusMdi runs only after it.
frm_Addition.ShowDialog()
focusMdi()
End Sub

Private Sub cmdAdd_Subtraction_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd_Subtraction.Click
focusMdi()
frm_Subtraction.ShowDialog()
focusMdi()
End Sub

Private Sub cmdBM_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBM.Click
txtPersonID.Focus()
' Disposing the form makes DefInstance build a new one on its next access.
Dispose()
End Sub

Private Sub Combo1_Change()

End Sub

Private Sub Combo1_Click()

End Sub

Private Sub cmdLinkEmpCust_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLinkEmpCust.Click

End Sub

Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
focusMdi()
' The wages form is loaded for the current PersonID before being shown modally.
frmWages.Load_WDetails(PersonID, True)
frmWages.ShowDialog()
focusMdi()
End Sub

Private Sub dtpDateEmployed_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dtpDateEmployed.Change
Dim rsPData As Object
' Under Option Strict Off the picker's date value is converted to text implicitly. That text is
' what gets stored.
txtDateEmployed.Text = dtpDateEmployed.Value
rsPData = getRS("Update PersonData set PersonData_Employdate = '" & Replace(txtDateEmployed.Text, "'", "''") & "' where PersonData_PersonID = " & CInt(txtPersonID.Text), False)
End Sub

Private Sub dtpDateResigned_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dtpDateResigned.Change
Dim rsPData As Object
txtDateResigned.Text = dtpDateResigned.Value
rsPData = getRS("Update PersonData set PersonData_Resigndate = '" & Replace(txtDateResigned.Text, "'", "''") & "' where PersonData_PersonID = " & CInt(txtPersonID.Text), False)
End Sub

Private Sub grdAdd_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grdAdd.ClickEvent
End Sub

Private Sub grdAdd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grdAdd.DblClick

End Sub

Private Sub txtAccName_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAccName.Leave
Dim rsTest As Object
' An empty box is skipped, so clearing the field in the form leaves the stored value unchanged.
If txtAccName.Text = vbNullString Then Exit Sub
rsTest = getRS("Update PersonData set PersonData_AccountName = '" & Replace(txtAccName.Text, "'", "''") & "' where PersonData_PersonID = " & CInt(txtPersonID.Text), False)
End Sub

Private Sub txtAccNo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAccNo.Leave
Dim rsTest As Object
' As with the account name, a blank account number is never written.
If txtAccNo.Text = vbNullString Then Exit Sub
rsTest = getRS("Update PersonData set PersonData_AccountNumber = '" & Replace(txtAccNo.Text, "'", "''") & "' where PersonData_PersonID = " & CInt(txtPersonID.Text), False)
End Sub

End Class
