' Builds and shows an employee's year-to-date IRP5 tax certificate in a Crystal Reports viewer,
' and also totals clocked hours for timesheet summaries. Each rsGet* query returns one aggregate
' row for one IRP5 code, with the columns EmpCode, Desr, AnnualAmount and HeaderType. AddRecordset
' writes those same columns into the shared rsIRPRecordset, which the report binds as its first
' table. PrintIPR5FORM calls PrintIRP5 first, loads company and employee header data into text
' objects, binds rsIRPRecordset and shows the form modally, closing it afterwards.
' CalulateDuration walks ClockSum rows, sums login-to-logout spans from Clock1 and writes a
' formatted total back to each ClockSum row.
Option Strict Off
Option Explicit On
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class frmdetail
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the SQL text for both queries in PrintIPR5FORM. VB names are case-insensitive, and
    ''' that method declares no local of this name, so the later strSql there refers to this field.
    ''' </summary>
    Dim strSQL As String
    ''' <summary>
    ''' The Tag of btnEmail, and of btnPrint below, is set by PrintIPR5FORM to the employee's email
    ''' and name. btnEmail is made visible only once a report has been loaded.
    ''' </summary>
    Public WithEvents btnEmail As System.Windows.Forms.Button
    Public WithEvents btnPrint As System.Windows.Forms.Button

    ''' <summary>
    ''' Appends one row to the shared rsIRPRecordset and commits it with Update. The field names
    ''' match the aliases returned by every rsGet* query, so a row from any of them maps across one
    ''' to one.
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
    Private Function rsGetGrossTotal(ByVal lIDc As Integer, ByVal strDateFilter As String) As ADODB.Recordset

        Dim rs As New ADODB.Recordset
        Dim strSql As String

        ' strDateFilter is appended verbatim after the person test, so it must supply its own
        ' leading AND, or be empty to total all of that person's wages. An aggregate with no GROUP
        ' BY still returns one row when nothing matches, with a null AnnualAmount.
        strSql = " SELECT '3695' AS Empcode, 'GROSS TAXABLE ANNUAL PAYMENTS' AS Desr, Sum(Wages.TotGPay) AS AnnualAmount, 'GROSS REMUNERATION' AS HeaderType" _
                                & " FROM Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID" _
                                & " WHERE Person.Person_QuickAccess  ='" & lIDc & "' " & strDateFilter

        rs = getRS(strSql, False)

        rsGetGrossTotal = rs
    End Function
    Private Function rsGetINCOME(ByVal lIDc As Integer, ByVal strDateFilter As String) As ADODB.Recordset
        Dim rs As New ADODB.Recordset
        Dim strSql As String

        ' Earnings are the five hour-amount columns added per wage row. If any of them is null in
        ' a row, SQL makes the whole sum null, and Sum then skips that row.
        strSql = " SELECT '3601' AS Empcode, 'EARNINGS' AS Desr, Sum(Wages.HRSamount + wages.HRS13amount + HRS15amount + HRS20amount + NSHRSamount) AS AnnualAmount, 'INCOME SOURCES' AS HeaderType" _
                                & " FROM Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID" _
                                & " WHERE Person.Person_QuickAccess  ='" & lIDc & "' " & strDateFilter

        rs = getRS(strSql, False)
        rsGetINCOME = rs
    End Function

    Private Function rsGetFRINGEBENEFITS(ByVal lIDc As Integer, ByVal strDateFilter As String) As ADODB.Recordset
        Dim rs As New ADODB.Recordset
        Dim strSql As String


        ' The columns come in a different order from the other queries, but the names are the
        ' same, so readers that go by name see no difference.
        strSql = " SELECT '3605' AS EmpCode, 'FRINGE BENEFITS' AS Desr, 'INCOME SOURCES' AS HeaderType, Sum(AllAdd.ADd_AddAmount) AS AnnualAmount "
        strSql &= " FROM ((Person INNER JOIN Wages ON Person.PersonID = Wages.Wage_PersonID) INNER JOIN AllAdd ON Wages.WageID = AllAdd.Add_WageID)"
        strSql &= " INNER JOIN Addition ON AllAdd.Add_AddCode = Addition.Addition_Code "
        ' Only additions whose Addition type has EarningTypeID 4 are counted. strDateFilter sits
        ' inside the closing parenthesis, so its leading AND joins the same condition group.
        strSql &= " where (((Addition.EarningTypeID) = 4) AND Person.Person_QuickAccess  ='" & lIDc & "' " & strDateFilter & " )"
        rs = getRS(strSql, False)
        rsGetFRINGEBENEFITS = rs

    End Function

    Private Function rsGetTax(ByVal lIDc As Integer, ByVal strDateFilter As String) As ADODB.Recordset
        Dim rs As New ADODB.Recordset
        Dim strSql As String

        ' Here lIDc is compared without quotes, and strDateFilter follows it directly with no
        ' space, so the filter text must begin with a space.
        strSql = " SELECT '4101' AS Empcode, 'STANDARD INCOME TAX ON EMPLOYEES-SITE' AS Desr, Sum(Wages.Tax) AS AnnualAmount, 'EMPLOYEES TAX DEDUCTION' AS HeaderType" _
                                & " FROM Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID" _
                                & " WHERE Person.Person_QuickAccess  =" & lIDc & strDateFilter

        rs = getRS(strSql, False)
        rsGetTax = rs
    End Function

    Private Function rsGetUIF(ByVal lIDc As Integer, ByVal strDateFilter As String) As ADODB.Recordset
        Dim rs As New ADODB.Recordset
        Dim strSql As String

        ' The stored UIF amount is doubled to report employee and employer shares together; a
        ' period holding 148.72 adds 297.44. Rows are also limited to those whose Start_Date falls
        ' in glngCompanyYear, on top of strDateFilter.
        strSql = " SELECT '4141' AS Empcode, 'EMPLOYEE AND EMPLOYER UIF CONTRIBUTION' AS Desr, Sum(Wages.UIF * 2) AS AnnualAmount, 'EMPLOYEES TAX DEDUCTION' AS HeaderType" _
                                & " FROM Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID" _
                                & " WHERE Person.Person_QuickAccess  ='" & lIDc & "' AND year(Start_Date) = " & glngCompanyYear & strDateFilter

        rs = getRS(strSql, False)
        rsGetUIF = rs

    End Function

    ''' <summary>
    ''' Sums WageSub amounts for subtraction code '051'. The inner join to DeductionTypes drops any
    ''' Subtraction row that has no matching deduction type.
    ''' </summary>
    Private Function rsGetMedicalAid(ByVal lIDc As Integer, ByVal strDateFilter As String) As ADODB.Recordset
        Dim rs As New ADODB.Recordset
        Dim strSql As String

        ' The result is one total over every pay period that strDateFilter lets through.
        strSql = " SELECT '4005' as EmpCode,'MEDICAL AID CONTRIBUTIONS' as Desr, Sum([WageSub_Amount]) AS AnnualAmount,'DEDUCTIONS' as HeaderType " _
                                & " FROM (Person INNER JOIN ((WageSub INNER JOIN Wages ON WageSub.WageSub_WageID = Wages.WageID) INNER JOIN Subtraction ON WageSub.WageSub_SubtractionID = Subtraction.SubtractionId) ON Person.PersonID = Wages.Wage_PersonID) INNER JOIN DeductionTypes ON Subtraction.DeductionTypeID = DeductionTypes.DeductionTypeID " _
                            & " WHERE Subtraction_Code = '051' AND Person.Person_QuickAccess  ='" & lIDc & "'" & strDateFilter


        rs = getRS(strSql, False)
        rsGetMedicalAid = rs

    End Function

    ''' <summary>
    ''' Same shape as rsGetMedicalAid, differing only in subtraction code '088' and the label.
    ''' </summary>
    Private Function rsGetPension(ByVal lIDc As Integer, ByVal strDateFilter As String) As ADODB.Recordset
        Dim rs As New ADODB.Recordset
        Dim strSql As String

        strSql = " SELECT '4001' as EmpCode,'PENSION FUND CONTRIBUTIONS' as Desr, Sum([WageSub_Amount]) AS AnnualAmount,'DEDUCTIONS' as HeaderType " _
                                & " FROM (Person INNER JOIN ((WageSub INNER JOIN Wages ON WageSub.WageSub_WageID = Wages.WageID) INNER JOIN Subtraction ON WageSub.WageSub_SubtractionID = Subtraction.SubtractionId) ON Person.PersonID = Wages.Wage_PersonID) INNER JOIN DeductionTypes ON Subtraction.DeductionTypeID = DeductionTypes.DeductionTypeID " _
                            & " WHERE Subtraction_Code = '088' AND Person.Person_QuickAccess  ='" & lIDc & "' " & strDateFilter


        rs = getRS(strSql, False)
        rsGetPension = rs

    End Function
    ''' <summary>
    ''' Same shape again, for subtraction code '052'.
    ''' </summary>
    Private Function rsGetProvident(ByVal lIDc As Integer, ByVal strDateFilter As String) As ADODB.Recordset
        Dim rs As New ADODB.Recordset
        Dim strSql As String

        strSql = " SELECT '4003' as EmpCode,'PROVIDENT FUND CONTRIBUTIONS' as Desr, Sum([WageSub_Amount]) AS AnnualAmount,'DEDUCTIONS' as HeaderType " _
                                & " FROM (Person INNER JOIN ((WageSub INNER JOIN Wages ON WageSub.WageSub_WageID = Wages.WageID) INNER JOIN Subtraction ON WageSub.WageSub_SubtractionID = Subtraction.SubtractionId) ON Person.PersonID = Wages.Wage_PersonID) INNER JOIN DeductionTypes ON Subtraction.DeductionTypeID = DeductionTypes.DeductionTypeID " _
                            & " WHERE Subtraction_Code = '052' AND Person.Person_QuickAccess  ='" & lIDc & "'" & strDateFilter


        rs = getRS(strSql, False)
        rsGetProvident = rs

    End Function

    ''' <summary>
    ''' AccessKey is matched against Person_QuickAccess, and strFrom and strTo are embedded as SQL
    ''' date literals with any quote doubled. ShowPeriod chooses how PeriodsWorked is computed.
    ''' </summary>
    Public Sub PrintIPR5FORM(ByVal AccessKey As String, ByVal strFrom As String, ByVal strTo As String, ByVal ShowPeriod As Boolean)

        Dim rs As New ADODB.Recordset

        Dim rsYTDcol2 As New ADODB.Recordset

        Dim rsYtDCoy As New ADODB.Recordset
        Dim rep As New CrystalDecisions.CrystalReports.Engine.ReportDocument

        rep = New cryIRP5YTD()
        ' PrintIRP5 runs before anything is bound; the report's detail table is taken from
        ' rsIRPRecordset near the end of this method.
        PrintIRP5(AccessKey, strFrom, strTo)
        ' Company and CompanyData are both filtered on CompanyID with no join between them; only
        ' the first row of the result is read.
        strSQL = " SELECT Company.Company_Name, Company.Company_PostalAddress, Company.Company_Telephone, Company.Company_Fax, Company.Company_Email, Company.Company_TaxNumber, CompanyData.CompanyData_Year " & " From Company, CompanyData Where Company.CompanyID=" & CompanyID & " and CompanyData.CompanyID=" & CompanyID & " "

        rsYtDCoy = getRS(strSQL, False)
        strSQL = " SELECT Person.Person_FirstName+' '+Person.Person_LastName AS EmpName, PersonData.EmployeeNo, PersonData.PersonData_EmployDate,  " _
        & " Person.Person_IDNo, PersonData.PersonData_DOB, PersonData.PersonData_Address1+', '+PersonData.PersonData_Address2+', '+PersonData.PersonData_Address3 AS Address, "

        If ShowPeriod = True Then

            ' Estimates periods as whole 30-day blocks using integer division. A 364-day range
            ' gives 364/30 = 12, and a 29-day range gives 0.
            strSQL = strSQL & " (SELECT Cast(DATEDIFF(DAY, '" & Replace(strFrom, "'", "''") & "', '" & Replace(strTo, "'", "''") & "')/30 AS INT)) as PeriodsWorked, "
        Else

            ' Counts processed wage rows whose start and end dates both fall inside the range. A
            ' pay period that straddles strFrom or strTo is not counted.
            strSQL = strSQL & " (SELECT Count(Wages.Wage_PayPeriodNumber) FROM WAGES " _
            & " WHERE WAGES.Wage_PersonID =Person.PersonID AND Processed=1  and cast(Start_Date as date) between '" & Replace(strFrom, "'", "''") & "' and '" & Replace(strTo, "'", "''") & "' " _
            & " and cast(End_Date as date) between '" & Replace(strFrom, "'", "''") & "' and '" & Replace(strTo, "'", "''") & "' )" _
            & " as PeriodsWorked, "

        End If
        ' PeriodTo becomes 'Present' when there is no resign date. The inner join to Wages repeats
        ' the person once per wage row, and the GROUP BY collapses these back to one row. Grouping
        ' on PersonID keeps two people with the same name apart. The join also means a person with
        ' no wage rows returns nothing.
        strSQL = strSQL & " IIf(PersonData.PersonData_ResignDate Is Null,'Present',convert(varchar,PersonData.PersonData_ResignDate)) AS PeriodTo, " _
        & " PersonData_Salary,PersonData.TaxNumber, IsNull(Person.Person_Email,'') as Person_Email " _
        & "  FROM CompanyData, " _
        & "  (PersonData INNER JOIN Person ON PersonData.PersonData_PersonID = Person.PersonID) " _
        & " INNER JOIN Wages ON PersonData.PersonData_PersonID = Wages.Wage_PersonID " _
        & "  Where Person.Person_Disabled = 0 " _
        & " And CompanyData.CompanyId=" & CompanyID & " " _
        & " AND Person.Person_QuickAccess = '" & Replace(AccessKey, "'", "''") & "' " _
        & " GROUP BY Person.Person_FirstName+' '+Person.Person_LastName, PersonData.EmployeeNo, PersonData.PersonData_EmployDate," _
        & " Person.Person_IDNo, " _
        & " PersonData.PersonData_DOB, CompanyData.CompanyData_Period, CompanyData.CompanyData_Year, " _
        & " PersonData.PersonData_Address1+', '+PersonData.PersonData_Address2+', '+PersonData.PersonData_Address3, " _
        & " PersonData.PersonData_ResignDate,PersonID,PersonData_Salary,TaxNumber, Person_Email"

        rs = getRS(strSql, False)
        With rep

            ' Assumes the company query returned at least one row.
            rsYtDCoy.MoveFirst()

            CType(rep.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = IIf(IsDBNull(rsYtDCoy.Fields("Company_Name").Value), "", rsYtDCoy.Fields("Company_Name").Value)
            CType(rep.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyTelephone"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = IIf(IsDBNull(rsYtDCoy.Fields("company_telephone").Value), "", rsYtDCoy.Fields("company_telephone").Value)
            CType(rep.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyFax"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = IIf(IsDBNull(rsYtDCoy.Fields("Company_Fax").Value), "", rsYtDCoy.Fields("Company_Fax").Value)
            CType(rep.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyEmail"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = IIf(IsDBNull(rsYtDCoy.Fields("Company_Email").Value), "", rsYtDCoy.Fields("Company_Email").Value)
            CType(rep.ReportDefinition.Sections("Section1").ReportObjects("txtTaxYear"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = IIf(IsDBNull(rsYtDCoy.Fields("CompanyData_Year").Value), "", rsYtDCoy.Fields("CompanyData_Year").Value)
            CType(rep.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyPostalAddress"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = IIf(IsDBNull(rsYtDCoy.Fields("Company_PostalAddress").Value), "", rsYtDCoy.Fields("Company_PostalAddress").Value)

            CType(rep.ReportDefinition.Sections("Section1").ReportObjects("txtRefNumber"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = IIf(IsDBNull(rsYtDCoy.Fields("Company_TaxNumber").Value), "", rsYtDCoy.Fields("Company_TaxNumber").Value)
            ' When no active employee matches, the method leaves without showing the form, and the
            ' partly filled report is dropped.
            If rs.RecordCount > 0 Then



                CType(rep.ReportDefinition.Sections("Section1").ReportObjects("txtAddress"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = IIf(IsDBNull(rs.Fields("Address").Value), "NA", rs.Fields("Address").Value)

                CType(rep.ReportDefinition.Sections("Section1").ReportObjects("txtEmpNo"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = IIf(IsDBNull(rs.Fields("EmployeeNo").Value), "", rs.Fields("EmployeeNo").Value)
                CType(rep.ReportDefinition.Sections("Section1").ReportObjects("txtDOB"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = rs.Fields("PersonData_DOB").Value
                CType(rep.ReportDefinition.Sections("Section1").ReportObjects("txtPeriodsWorked"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = rs.Fields("PeriodsWorked").Value
                CType(rep.ReportDefinition.Sections("Section1").ReportObjects("txtDateEmployed"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = rs.Fields("PersonData_EmployDate").Value

                CType(rep.ReportDefinition.Sections("Section1").ReportObjects("txtEmployedTo"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = rs.Fields("PeriodTo").Value
                CType(rep.ReportDefinition.Sections("Section1").ReportObjects("txtEmpname"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = rs.Fields("EmpName").Value
                CType(rep.ReportDefinition.Sections("Section1").ReportObjects("txtIncomeTax"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = IIf(IsDBNull(rs.Fields("TaxNumber").Value), "[Tax Number]", rs.Fields("TaxNumber").Value)
                CType(rep.ReportDefinition.Sections("Section1").ReportObjects("txtNatID"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = rs.Fields("Person_IDNo").Value
                ' Formats the salary with no decimals in the current culture's currency format, so
                ' 15250.75 shows rounded to 15251.
                CType(rep.ReportDefinition.Sections("Section1").ReportObjects("txtFixedIncomerate"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = FormatCurrency(rs.Fields("PersonData_Salary").Value, 0)

            Else
                Exit Sub
            End If
            rsIRPRecordset.MoveFirst() ' the form from its first row, not from the last one added
            ' RsToDataSet converts the recordset, and its first table becomes the data of the
            ' report's first table.
            .Database.Tables(0).SetDataSource(RsToDataSet(rsIRPRecordset).Tables(0))

        End With

        ' Read after the With block, so this is still the first employee row fetched above.
        btnPrint.Tag = rs.Fields("EmpName").Value
        btnEmail.Tag = rs.Fields("Person_Email").Value
        btnEmail.Visible = True
        Me.Text = "IRP5 FORM"
        CRViewer1.Refresh()
        CRViewer1.ReportSource = rep
        mReport = rep
        Cursor.Current = Cursors.Default
        focusMdi()
        ' Shown modally with frmLogin1 as owner. The next lines run only after the dialog closes,
        ' and then the form is closed.
        Me.ShowDialog(frmLogin1)
        focusMdi()
        Cursor.Current = Cursors.Default
        Me.Close()
    End Sub


    ''' <summary>
    ''' Returns focus to frmLogin1 before releasing this form.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdClose.Click
        frmLogin1.Activate()
        frmLogin1.Focus()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' strWhere is the condition body without the WHERE keyword. An empty strWhere returns Nothing,
    ''' and under On Error Resume Next a failing query also leaves the result as Nothing.
    ''' </summary>
    Private Function GetClocksumRS(ByRef strWhere As String) As Recordset
        On Error Resume Next

        If Len(strWhere) > 0 Then
            Dim strWhere1 As String = "Select TinaSum_TinaID, PersonID, Tina_Year, Tina_WeekOfYear from ClockSum where " & strWhere
            GetClocksumRS = getRS1(strWhere1)
        End If

    End Function
    ''' <summary>
    ''' Takes strWhere ByRef, so the date condition appended below also changes the caller's string.
    ''' </summary>
    Private Sub CalulateDuration(ByRef rsClockSum As Recordset, ByRef strWhere As String, Optional ByRef blnUsedate As Boolean = False, Optional ByRef dtDate As Date = #12:00:00 AM#)

        If blnUsedate = True And Len(strWhere) > 0 Then
            ' The date is formatted with the machine's short date pattern, so the literal depends
            ' on the locale settings. The default dtDate is midnight of the default Date.
            strWhere &= " and Tina_Date = " & "'" & VB6.Format(dtDate, "short date") & "'"

        ElseIf Len(strWhere) = 0 Then

            Exit Sub
        End If

        Dim strHoursWorked As String
        Dim intHours_Worked_Week1Total As Integer
        Dim intMins_Worked_Week1Total As Integer
        Dim intSecs_Worked_Week1Total As Integer
        Dim intHours_Worked_Week1 As Integer
        Dim intMins_Worked_Week1 As Integer
        Dim intSecs_Worked_Week1 As Integer
        Dim lngPersonID As Integer
        Dim strDateIn As String
        Dim strDateOut As String
        Dim rsClockData As ADODB.Recordset
        Dim lngWeek As Integer
        Dim lngYear As Integer
        Dim strWhere1 As String

        ' An empty summary set leaves ClockSum untouched.
        If rsClockSum.RecordCount = 0 Then
            Exit Sub
        End If
        While Not rsClockSum.EOF
            intHours_Worked_Week1Total = 0
            intMins_Worked_Week1Total = 0
            intSecs_Worked_Week1Total = 0
            lngPersonID = rsClockSum.Fields("PersonID").Value
            lngWeek = GetFieldValueDouble(rsClockSum, "Tina_Year")
            lngYear = GetFieldValueDouble(rsClockSum, "Tina_WeekOfYear")
            ' With blnUsedate, every summary row reads the same Clock1 rows selected by strWhere
            ' rather than rows linked through its TinaID.
            If blnUsedate Then
                rsClockData = getRS1("Select * from Clock1 where " & strWhere)
            Else
                strWhere1 = ("Select * from Clock1 where Tina1_TinaID =" & rsClockSum.Fields("TinaSum_TinaID").Value)
                rsClockData = getRS1(strWhere1)
            End If

            If rsClockData.RecordCount <> 0 Then
                While Not rsClockData.EOF
                    strDateIn = GetFieldValueString(rsClockData, "Tina_LoginDate1")

                    strDateOut = GetFieldValueString(rsClockData, "Tina_LogoutDate1")
                    intHours_Worked_Week1 = 0
                    intMins_Worked_Week1 = 0
                    intSecs_Worked_Week1 = 0
                    ' Rows where either stamp is missing or not a date add nothing. A login at
                    ' 08:00 and logout at 16:30 give 30600 seconds. The first-day-of-week argument
                    ' has no effect on a seconds interval.
                    If IsDate(strDateIn) And IsDate(strDateOut) Then
                        intSecs_Worked_Week1 = DateDiff(Microsoft.VisualBasic.DateInterval.Second, CDate(strDateIn), CDate(strDateOut), gdowDayofWeek)

                        ' The three counters are passed to GetHoursFormat, and whatever values it
                        ' leaves in them are what get added to the running totals.
                        GetHoursFormat(intHours_Worked_Week1, intMins_Worked_Week1, intSecs_Worked_Week1, False)

                        intHours_Worked_Week1Total += intHours_Worked_Week1
                        intMins_Worked_Week1Total += intMins_Worked_Week1
                        intSecs_Worked_Week1Total += intSecs_Worked_Week1
                    End If
                    rsClockData.MoveNext()
                End While
            End If

            ' The accumulated totals go through GetHoursFormat once more, and its returned string
            ' is the value stored.
            strHoursWorked = GetHoursFormat(intHours_Worked_Week1Total, intMins_Worked_Week1Total, intSecs_Worked_Week1Total, False)

            ' getRS1 is used here only to run the UPDATE. The total is written as a quoted string
            ' into the summary row currently being read.
            getRS1("update Clocksum set Tina_TotalHrsWorkeds = '" & strHoursWorked & "' where TinaSum_TinaID = " & GetFieldValueString(rsClockSum, "TinaSum_TinaID"))
            rsClockSum.MoveNext()
        End While

    End Sub

End Class
