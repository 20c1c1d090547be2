' Lists a company's people in a grid and opens the screen chosen by the public CallInt value for
' the person picked. A search or the active-only checkbox builds a SELECT, and LoadDataList
' appends the company and active filters and binds the result with the Person_QuickAccess key in a
' hidden second column. Double-clicking a row stores that key in lIDc, and SelectRecords then
' looks the person up, sets lngPersonID and branches to employee details, wages, reports, leave or
' warning screens. The rsGet functions build yearly per-employee totals shaped like the in-memory
' recordset made by CreateRecordSet.
Imports System.Data.OleDb
Friend Class frmStaffList
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' When True, set by the Load All button, SelectRecords skips the lookup by lIDc and uses
    ''' lngPersonID as it already stands.
    ''' </summary>
    Dim LoadAll As Boolean
    ''' <summary>
    ''' Set by whoever opens the form; it selects which screen SelectRecords opens and which help
    ''' topic F1 asks for.
    ''' </summary>
    Public CallInt As Short
    ''' <summary>
    ''' Person ID found by the last lookup in SelectRecords, or left from before when that lookup
    ''' matched nothing.
    ''' </summary>
    Public lngPersonID As Integer
    ''' <summary>
    ''' Holds a query result only while LoadDataList turns it into a DataTable; it is set to Nothing
    ''' right after.
    ''' </summary>
    Dim rsMaster As ADODB.Recordset
    ''' <summary>
    ''' In-memory recordset built by CreateRecordSet and filled row by row by AddRecordset.
    ''' </summary>
    Dim rsIRPRecordset As ADODB.Recordset

    Private Sub chkActiveOnly_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkActiveOnly.CheckStateChanged

        ' The base query has no WHERE, so CallInt stays at its default of 0 and LoadDataList
        ' starts its filter with WHERE.
        LoadDataList("SELECT DISTINCT Person_FirstName +' '+ person_LastName as FirstName,Person_QuickAccess FROM Person ")

    End Sub

    Private Sub cmdCreateNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCreateNew.Click
        Dim PersonID As Integer
        Dim rsMaxPerson As New ADODB.Recordset
        If CheckSerial() = False Then GoTo EventExitSub
        ' isnull turns an empty Person table into 0, so the next ID is the highest plus one: a
        ' highest of 41 gives 42, and an empty table gives 1 through the Else branch.
        rsMaxPerson = getRS("Select isnull(Max(PersonID),0) as MaxPersonID from Person ORDER BY 1", False)
        PersonID = rsMaxPerson.Fields("MaxPersonID").Value
        If PersonID <> 0 Then
            PersonID = IIf(IsDBNull(rsMaxPerson.Fields("MaxPersonID").Value) = True, 0, rsMaxPerson.Fields("MaxPersonID").Value) + 1
        Else
            PersonID = 1
        End If
        ' The detail form opens in add mode with the new ID as both person ID and employee number,
        ' and zero totals shown as currency with two decimals.
        With frmEmployDet
            .blnAdd = True
            .lblname.Text = "NEW ENTRY RECORD"
            .cmdSAVE.Visible = False
            .PersonID = PersonID
            .txtPersonID.Text = PersonID
            .txtLoan.Text = FormatCurrency(0, 2, TriState.True, TriState.True)
            .txtPay.Text = FormatCurrency(0, 2, TriState.True, TriState.True)
            .txtToTAdd.Text = FormatCurrency(0, 2, TriState.True, TriState.True)
            .txtToTSub.Text = FormatCurrency(0, 2, TriState.True, TriState.True)
            .txtEmployeeNo.Text = .PersonID
            .ShowDialog(frmLogin1)
        End With
EventExitSub:
    End Sub


    Private Sub cmdLoadAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLoadAll.Click
        ' Shows frmWages.Frame1 and sets LoadAll, so SelectRecords opens the screen for
        ' lngPersonID without looking anyone up.
        frmWages.Frame1.Visible = True
        LoadAll = True
        SelectRecords()
    End Sub

    Private Sub cmdSearch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSearch.Click
        On Error Resume Next
        ' This local hides the form's CallInt field, so a search never changes the mode
        ' SelectRecords reads; here it only tells LoadDataList that sqlx already has a WHERE
        ' clause.
        Dim CallInt As Short
        Dim rs As New ADODB.Recordset
        Dim sqlx As String
        If txtSearchString.Text <> "" Then
            ' The search widens step by step: the PersonData search pool, then first name, then
            ' last name, then either name, each run only when the one before returned no rows.
            ' Single quotes are doubled so the text stays inside the SQL literal.
            sqlx = "SELECT Person.Person_FirstName+' '+Person.Person_LastName AS FirstName, Person.Person_QuickAccess,Person.PersonID   FROM PersonData INNER JOIN Person ON PersonData.PersonData_PersonID = Person.PersonID " & " WHERE  PersonData.Search_Pool LIKE '%" & Replace(txtSearchString.Text, "'", "''") & "%' "
            rs = getRS(sqlx, False)
            If rs.RecordCount = 0 Then
                sqlx = "SELECT PERSON_FIRSTNAME+' '+PERSON_LASTNAME as FIRSTNAME,  Person.Person_QuickAccess,Person.PersonID FROM PERSON" & " WHERE PERSON_FIRSTNAME LIKE '%" & Replace(txtSearchString.Text, "'", "''") & "%' "
                rs = getRS(sqlx, False)
                If rs.RecordCount = 0 Then
                    sqlx = "SELECT PERSON_FIRSTNAME+' '+PERSON_LASTNAME as FIRSTNAME,  Person.Person_QuickAccess,Person.PersonID  FROM PERSON" & " WHERE PERSON_LASTNAME LIKE '%" & Replace(txtSearchString.Text, "'", "''") & "%' "
                    rs = getRS(sqlx, False)
                    If rs.RecordCount = 0 Then
                        sqlx = "SELECT PERSON_FIRSTNAME+' '+PERSON_LASTNAME as FIRSTNAME,  Person.Person_QuickAccess,Person.PersonID FROM PERSON" & " WHERE PERSON_LASTNAME LIKE '%" & Replace(txtSearchString.Text, "'", "''") & "%' or PERSON_FIRSTNAME LIKE '%" & Replace(txtSearchString.Text, "'", "''") & "%' "
                        rs = getRS(sqlx, False)
                        If rs.RecordCount = 0 Then
                            ' Both 1 and 2 make LoadDataList append its filter with AND, since
                            ' every query in this chain already has a WHERE.
                            CallInt = 2
                        Else
                            CallInt = 1
                        End If
                    Else
                        CallInt = 1
                    End If
                Else
                    CallInt = 1
                End If
            Else
                CallInt = 1
            End If
        Else
            ' Empty search text falls back to the full list with CallInt left at 0, so the filter
            ' begins with WHERE.
            sqlx = "SELECT DISTINCT Person_FirstName +' '+ person_LastName as FirstName,Person_QuickAccess FROM Person "
        End If
        LoadDataList(sqlx, CallInt)
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        ' Hands focus back to frmLogin1 before this form is disposed.
        frmLogin1.Activate()
        frmLogin1.Focus()
        Me.Dispose()
    End Sub


    Private Sub Command8_Click()
    End Sub

    Public Sub DataList_DblClicks()

        Try
            ' The handler never reads its event arguments, so Nothing is passed; a failure, such
            ' as no current cell in an empty grid, ends in the Catch.
            DataList3_CellDoubleClick(DataList3, Nothing)
        Catch eException As Exception
            ' If a problem occurs, ignore it. 

        End Try
    End Sub


    ''' <summary>
    ''' strSQL is ByRef, so the caller's variable ends up holding the filtered query. CallInt 0
    ''' means strSQL has no WHERE yet; any other value means it has one.
    ''' </summary>
    Public Sub LoadDataList(ByRef strSQL As String, Optional ByRef CallInt As Short = 0)
        Dim adpAdapter As OleDbDataAdapter
        Dim datSetData As DataSet
        Dim rsmail As New ADODB.Recordset
        Dim strFilter As String
        Dim RsReps As ADODB.Recordset
        DataList3.Visible = True
        ' Both Checked and Indeterminate count as active-only here and add Person_Disabled=0 next
        ' to the company filter.
        If chkActiveOnly.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
            If CallInt = 0 Then
                strFilter = " WHERE Person_Disabled=0 And CompanyID=" & CompanyID & ""
            Else
                strFilter = " AND Person_Disabled=0 And CompanyID=" & CompanyID & ""
            End If
            ' ORDER BY 1 sorts by the combined name column, the first one in every query built by
            ' this form.
            strSQL = strSQL & strFilter & " ORDER BY 1"
        Else
            If CallInt = 0 Then
                strFilter = " Where CompanyID=" & CompanyID & ""
            Else
                strFilter = " AND CompanyID=" & CompanyID & ""
            End If
            strSQL = strSQL & strFilter & " ORDER BY 1"
        End If

        'Fill the adapter with the results from the strSQL filter
        rsMaster = getRS((strSQL), False)
        adpAdapter = New OleDbDataAdapter
        datSetData = New DataSet

        'Fill the dapater
        datSetData = RsToDataTable(rsMaster, "PersonList").DataSet

        ' The grid binds to the DataTable returned by RsToDataTable; the recordset is detached
        ' from its connection and released here.
        rsMaster.ActiveConnection = Nothing
        rsMaster = Nothing
        If IsNothing(datSetData) = False Then
            DataList3.DataSource = datSetData.Tables("PersonList")
            ' Column 1 holds Person_QuickAccess, which CellDoubleClick reads as the record key, so
            ' it is hidden rather than removed and only the name column shows.
            DataList3.Columns.Item(1).Visible = False
            DataList3.Columns.Item(0).Width = 158
            DataList3.RowHeadersVisible = False
            DataList3.ColumnHeadersVisible = False
            DataList3.BorderStyle = BorderStyle.None
            DataList3.CellBorderStyle = DataGridViewCellBorderStyle.None
            DataList3.BackgroundColor = Color.White
            DataList3.DefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold)
            DataList3.ReadOnly = True
        End If
    End Sub

    ''' <summary>
    ''' Although named for the grid, this handles the form's KeyPress. Enter clears the search box
    ''' and opens the last chosen person again through SelectRecords; Escape returns to frmLogin1,
    ''' disposes the form and clears the key.
    ''' </summary>
    Private Sub DataList3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Select Case eventArgs.KeyChar
            Case ChrW(13)
                txtSearchString.Text = ""
                SelectRecords()
            Case ChrW(27)
                frmLogin1.Activate()
                frmLogin1.Focus()
                Me.Dispose()
                eventArgs.KeyChar = Chr(0)
        End Select

    End Sub


    Private Sub frmStaffList_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim intCall As Short
        ' Integer division by &H10000 drops the key code and leaves only the modifier bits (Shift,
        ' Control, Alt) as a small number.
        intCall = eventArgs.KeyData \ &H10000

        If KeyCode = 83 Then 'S
            txtSearchString.Focus()
        ElseIf KeyCode = 112 Then  'Help F1
            ' F1 passes PerformSearch a help topic matched to mode 1 or 2; in any other mode F1
            ' does nothing.
            If CallInt = 1 Then
                PerformSearch(1, "Maintain Employee Static Info", True)
            End If
            If CallInt = 2 Then
                PerformSearch(1, "Maintain Periodic Info", True)
            End If

        End If
    End Sub


    Private Sub frmStaffList_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        LoadAll = False
        ' Setting Checked raises CheckStateChanged only when the state actually changes, and that
        ' handler is what fills the list.
        chkActiveOnly.Checked = True

    End Sub

    Private Sub txtSearchString_KeyPress(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearchString.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)



        Select Case e.KeyChar
            Case System.Convert.ToChar(13) 'Enter
                ' Enter in the search box runs the same search as the Search button.
                cmdSearch_Click(cmdSearch, New System.EventArgs())
        End Select

    End Sub

    Private Sub SelectRecords()
        On Error GoTo Err1
        Dim frmNewRepSel As frmReportSelection
        Dim frmNewRepSel1 As frmReportSelection
        Dim rs As New ADODB.Recordset
        Dim rs1 As ADODB.Recordset
        Dim sqlX As String
        Dim cnt As Short
        ' With LoadAll False the person is found by the key in lIDc; when active-only is set, a
        ' disabled person gives no row and lngPersonID keeps its earlier value.
        If Not LoadAll Then
            sqlX = " Select * from Person where Person_QuickAccess = '" & Replace(lIDc, "'", "''") & "' "
            If chkActiveOnly.CheckState <> System.Windows.Forms.CheckState.Unchecked Then sqlX = sqlX & " AND Person_Disabled =0"
            rs = getRS((sqlX), False)
            If rs.RecordCount > 0 Then
                lngPersonID = rs.Fields("PersonID").Value
            End If
        End If
        ' Branches on the CallInt field: 1 employee details, 2 wages, 3 and 4 report selection, 5
        ' leave inputs, 6 leave report, 7 warning letter; 8 and 9 return early.
        If CallInt = 1 Then
            With frmEmployDet
                .blnAdd = False
                ' Details load by the key in lIDc, not by lngPersonID; the extra parentheses pass
                ' a copy of lIDc.
                .Load_EDetails((lIDc))
                .ShowDialog(frmLogin1)
            End With
        ElseIf CallInt = 2 Then
            With frmWages
                .PersonID = lngPersonID
                .AskWLoad = True
                ' The wages form loads by lngPersonID, which in LoadAll mode is whatever value the
                ' field already holds.
                .Load_WDetails((.PersonID), True)
                .Show(frmLogin1)
            End With
        ElseIf CallInt = 3 Then

            frmNewRepSel = New frmReportSelection
            focusMdi()
            If frmNewRepSel.ShowDialog_Renamed(lIDc, -1, Me) = True Then
            End If
            frmNewRepSel = Nothing
            focusMdi()
        ElseIf CallInt = 4 Then
            frmNewRepSel1 = New frmReportSelection
            With frmNewRepSel1
                focusMdi()
                If frmNewRepSel1.ShowDialog_Renamed(lIDc, -1, Me) = True Then
                    ' Only mode 4 acts on a confirmed report selection, by setting
                    ' frmdetail.intCall to 3.
                    frmdetail.intCall = 3
                End If
                focusMdi()
            End With
        ElseIf CallInt = 5 Then
            ' The RIGHT JOIN keeps the person even with no PersonData row, so a missing sex
            ' becomes "Male" and a missing employment date stops with a message before the leave
            ' form opens.
            sqlX = " SELECT Person.PersonID, Person.Person_FirstName, Person.Person_LastName, PersonData.PersonData_Sex, PersonData.PersonData_EmployDate " & " FROM PersonData RIGHT JOIN Person ON PersonData.PersonData_PersonID = Person.PersonID" & " WHERE Person.PersonID= " & lngPersonID & ""
            rs = getRS((sqlX), False)
            focusMdi()
            With frmLeavemanagement
                .PersonID = lngPersonID
                .SexID = IIf(IsDBNull(rs.Fields("PersonData_Sex").Value) = True, "Male", rs.Fields("PersonData_Sex").Value)
                If IsDBNull(rs.Fields("PersonData_EmployDate").Value) = True Then
                    MsgBox(rs.Fields("Person_FirstName").Value & "'s Date of employment is not yet in the system ")
                    Exit Sub
                Else
                    .DateEmployed = rs.Fields("PersonData_EmployDate").Value
                End If
                .strPerson = rs.Fields("Person_FirstName").Value
                .lblLeavePerson.Text = " Leave Inputs for " & rs.Fields("Person_FirstName").Value
                .Text = " Leave Inputs for " & rs.Fields("Person_FirstName").Value
                .ShowDialog()
            End With
            focusMdi()
        ElseIf CallInt = 6 Then
            frmdetail.LeaveReport(1, lngPersonID)
        ElseIf CallInt = 7 Then
            ' The list closes itself before the warning letter dialog opens, passing the key in
            ' lIDc as strPassKey.
            sqlX = " Select * from Person where Person_QuickAccess = '" & Replace(lIDc, "'", "''") & "' "
            rs1 = getRS((sqlX), False)
            If rs1.RecordCount <> 0 Then
                frm4PAYWarning.lblName.Text = "Warning Letter for " & rs1.Fields("Person_FirstName").Value & " " & rs1.Fields("person_LastName").Value
                frm4PAYWarning.strPassKey = lIDc
                Me.Close()
                focusMdi()
                frm4PAYWarning.ShowDialog(frmLogin1)
                focusMdi()
            End If
        ElseIf CallInt = 8 Then 'Posting of Leave
            Exit Sub

        ElseIf CallInt = 9 Then
            ' Mode 9 needs a PersonData row for the person; without one the user is told, and both
            ' outcomes return before the requery below.
            sqlX = "Select PersonData_EmployDate fROM  PersonData where PersonData_PersonID = " & lngPersonID
            rs = getRS(sqlX, False)
            If rs.RecordCount <> 0 Then
                Dim dtEDate As Date
                dtEDate = rs.Fields("PersonData_EmployDate").Value

                sqlX = "SELECT sum(Days) as DaysTaken From LeaveTran where PersonID =" & lngPersonID & " AND LEaveType = 1"
                rs = getRS(sqlX, False)
            Else

                MsgBox("Static information were not updated for the selected employee.")
            End If
            Exit Sub

        End If
        ' Requeries the last recordset used in this call if it is open, then redraws the grid.
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Requery()
        DataList3.Refresh()
ExitHere:
        Exit Sub
' Any runtime error shows its number and description, then leaves through ExitHere.
Err1:
        MsgBox(Err.Number & "-" & Err.Description)
        Resume ExitHere
    End Sub

    ''' <summary>
    ''' Builds an unconnected recordset whose four columns match the EmpCode, Desr, AnnualAmount and
    ''' HeaderType columns returned by the rsGet functions. It must run before AddRecordset, which
    ''' writes into it.
    ''' </summary>
    Private Sub CreateRecordSet()
        rsIRPRecordset = New ADODB.Recordset
        With rsIRPRecordset
            .Fields.Append("Empcode", ADODB.DataTypeEnum.adVarWChar, 50)
            .Fields.Append("Desr", ADODB.DataTypeEnum.adVarWChar, 50)
            .Fields.Append("AnnualAmount", ADODB.DataTypeEnum.adDouble)
            .Fields.Append("HeaderType", ADODB.DataTypeEnum.adVarWChar, 50)
            .Open()
        End With
    End Sub

    ''' <summary>
    ''' Appends and saves one row. ADO field lookup ignores case, so "EmpCode" finds the "Empcode"
    ''' column; the Decimal amount goes into a double field.
    ''' </summary>
    Private Sub AddRecordset(ByVal strEmpcode As String, ByVal strDesr As String, ByVal dblAnnualAmount As Decimal, ByVal strHeaderType As String)
        With rsIRPRecordset
            .AddNew()
            .Fields("EmpCode").Value = strEmpcode
            .Fields("Desr").Value = strDesr
            .Fields("AnnualAmount").Value = dblAnnualAmount
            .Fields("HeaderType").Value = strHeaderType
            .Update()
        End With
    End Sub
    Private Function rsGetFRINGEBENEFITS() As ADODB.Recordset
        Dim rsReturn As New ADODB.Recordset
        Dim SqlString As String
        ' With no GROUP BY, this aggregate always returns exactly one row, and AnnualAmount is
        ' null when the person in lIDc has no EarningTypeID 4 additions in wages starting in
        ' glngCompanyYear.
        SqlString = " SELECT '3605' AS EmpCode, 'FRINGE BENEFITS' AS Desr, 'INCOME SOURCES' AS HeaderType, Sum(AllAdd.ADd_AddAmount) AS AnnualAmount " & _
                    " FROM ((Person INNER JOIN Wages ON Person.PersonID = Wages.Wage_PersonID) INNER JOIN AllAdd ON Wages.WageID = AllAdd.Add_WageID) INNER JOIN Addition ON AllAdd.Add_AddCode = Addition.Addition_Code " & _
                    " where (((Addition.EarningTypeID) = 4) AND Person.Person_QuickAccess  ='" & Replace(lIDc, "'", "''") & "' AND year(Start_Date) = " & glngCompanyYear & " )"
        rsReturn = getRS((SqlString), False)
        rsGetFRINGEBENEFITS = rsReturn
    End Function

    Private Function rsGetTax() As ADODB.Recordset
        Dim rsReturn As New ADODB.Recordset
        Dim SqlString As String
        ' Same single-row shape as the fringe benefits query: the sum of Wages.Tax for the
        ' person's wages starting in the company year, null when there are none.
        SqlString = " SELECT '4101' AS Empcode, 'STANDARD INCOME TAX ON EMPLOYEES-SITE' AS Desr, Sum(Wages.Tax) AS AnnualAmount, 'EMPLOYEES TAX DEDUCTION' AS HeaderType FROM Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID WHERE Person.Person_QuickAccess  ='" & Replace(lIDc, "'", "''") & "' AND year(Start_Date) = " & glngCompanyYear
        rsReturn = getRS((SqlString), False)
        rsGetTax = rsReturn
    End Function

    Private Function rsGetMedicalAid() As ADODB.Recordset
        Dim rsReturn As New ADODB.Recordset
        Dim SqlString As String
        ' Grouping by the year of Start_Date gives one yearly total, and no row at all when
        ' nothing matches.
        SqlString = " SELECT '4005' as EmpCode,'MEDICAL AID CONTRIBUTIONS' as Desr, Sum([WageSub_Amount]) AS AnnualAmount,'DEDUCTIONS' as HeaderType " & _
                    " FROM (Person INNER JOIN ((WageSub INNER JOIN Wages ON WageSub.WageSub_WageID = Wages.WageID) INNER JOIN Subtraction ON WageSub.WageSub_SubtractionID = Subtraction.SubtractionId) ON Person.PersonID = Wages.Wage_PersonID) INNER JOIN DeductionTypes ON Subtraction.DeductionTypeID = DeductionTypes.DeductionTypeID " & _
                    " GROUP BY Subtraction.Subtraction_Name, Subtraction_Code,Person.Person_QuickAccess,year(Start_Date) " & _
                    " HAVING Subtraction_Code = '051' AND Person.Person_QuickAccess  ='" & Replace(lIDc, "'", "''") & "' AND year(Start_Date) = " & glngCompanyYear
        rsReturn = getRS((SqlString), False)
        rsGetMedicalAid = rsReturn
    End Function

    Private Function rsGetPension() As ADODB.Recordset
        Dim rsReturn As New ADODB.Recordset
        Dim SqlString As String
        ' Same grouped query as the medical aid one with code '088'; rows are grouped first and
        ' the HAVING clause then keeps the one group for this person, year and code.
        SqlString = " SELECT '4001' as EmpCode,'PENSION FUND CONTRIBUTIONS' as Desr, Sum([WageSub_Amount]) AS AnnualAmount,'DEDUCTIONS' as HeaderType " & _
                    " FROM (Person INNER JOIN ((WageSub INNER JOIN Wages ON WageSub.WageSub_WageID = Wages.WageID) INNER JOIN Subtraction ON WageSub.WageSub_SubtractionID = Subtraction.SubtractionId) ON Person.PersonID = Wages.Wage_PersonID) INNER JOIN DeductionTypes ON Subtraction.DeductionTypeID = DeductionTypes.DeductionTypeID " & _
                    " GROUP BY Subtraction.Subtraction_Name, Subtraction_Code,Person.Person_QuickAccess,year(Start_Date) " & _
                    " HAVING Subtraction_Code = '088' AND Person.Person_QuickAccess  ='" & Replace(lIDc, "'", "''") & "' AND year(Start_Date) = " & glngCompanyYear
        rsReturn = getRS((SqlString), False)
        rsGetPension = rsReturn
    End Function

    Private Function rsGetProvident() As ADODB.Recordset
        Dim rsReturn As New ADODB.Recordset
        Dim SqlString As String
        ' Same grouped query again with code '052', giving at most one row.
        SqlString = " SELECT '4003' as EmpCode,'PROVIDENT FUND CONTRIBUTIONS' as Desr, Sum([WageSub_Amount]) AS AnnualAmount,'DEDUCTIONS' as HeaderType " & _
                    " FROM (Person INNER JOIN ((WageSub INNER JOIN Wages ON WageSub.WageSub_WageID = Wages.WageID) INNER JOIN Subtraction ON WageSub.WageSub_SubtractionID = Subtraction.SubtractionId) ON Person.PersonID = Wages.Wage_PersonID) INNER JOIN DeductionTypes ON Subtraction.DeductionTypeID = DeductionTypes.DeductionTypeID " & _
                    " GROUP BY Subtraction.Subtraction_Name, Subtraction_Code,Person.Person_QuickAccess,year(Start_Date) " & _
                    " HAVING Subtraction_Code = '052' AND Person.Person_QuickAccess  ='" & Replace(lIDc, "'", "''") & "' AND year(Start_Date) = " & glngCompanyYear
        rsReturn = getRS((SqlString), False)
        rsGetProvident = rsReturn
    End Function


    ''' <summary>
    ''' Row index of the last double-clicked record with a key; Friend so other forms in the project
    ''' can read it.
    ''' </summary>
    Friend DataList3Index As Integer = 0
    Private Sub DataList3_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataList3.CellDoubleClick

        Dim RecID As String

        ' When no row is selected, the current cell's row is selected so that SelectedRows(0)
        ' exists below.
        Dim SelRowInd As Integer = CInt(DataList3.CurrentCell.RowIndex)
        If DataList3.SelectedRows.Count = 0 Then
            DataList3.Rows(SelRowInd).Selected = True
        End If

        RecID = CStr(DataList3.Rows(DataList3.SelectedRows(0).Index).Cells(1).Value)

        ' A row with an empty key leaves the form as it is.
        If RecID = "" Then

        Else

            DataList3Index = DataList3.SelectedRows(0).Index


            ' The same CheckSerial check as for creating a record must pass before the person is
            ' opened.
            If CheckSerial() = False Then Exit Sub
            ' Clearing LoadAll makes SelectRecords resolve lngPersonID from the new key in lIDc.
            LoadAll = False
            lIDc = RecID
            SelectRecords()

        End If

    End Sub
End Class
