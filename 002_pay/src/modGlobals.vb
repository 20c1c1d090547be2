' Holds the payroll program's shared state and the helpers built on it. Load_CompanyData reads the
' company's CompanyData row and a registry value into the public globals, and derives the pay
' interval and the first day of the week from them. The period and date helpers read those
' globals, so their results only make sense after it has run. The wage helpers total subtractions,
' non-taxable earnings and contributions with getRS queries, and CalculateWageSubAmount also
' writes one AllSub row per subtraction. The remaining routines handle text-box selection, scaling
' a form to the screen, enabling menus per user group, and registering or removing ODBC data
' sources.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports ADODB
Imports Microsoft.Win32


Module modGlobals

    Public gQUICKID As String
    Public gPersonID As Integer
    ''' <summary>
    ''' CalculateWageSubAmount tags every AllSub row it inserts with this value, not with its
    ''' lngWageID argument, so callers set it before calling that function.
    ''' </summary>
    Public gWageID As Integer

    Public ComboEdit As Boolean
    Public ComboEditID As Integer
    Public cPersonID As Integer
    Public LeaveDaysAfter As Integer


    Public blNextEmployee As Boolean
    Public GroupID As Integer

    ''' <summary>
    ''' CheckHolidays sets this as a side effect on every call: 1 for an ordinary day, otherwise the
    ''' HolidayRate stored for that date.
    ''' </summary>
    Public dblHolidayRate As Double

    ''' <summary>
    ''' Load_CompanyData chooses the interval from this value: 173 selects "Monthly" and any other
    ''' value selects "Weekly".
    ''' </summary>
    Public glngCompanyNormalHours As Integer
    Public gintCompanyPeriod As Short
    Public gdblCompanyUIFCeiling As Double
    ''' <summary>
    ''' Days from Sunday to the company's first day of the week. Load_CompanyData maps it to
    ''' gdowDayofWeek, and the weekly branches of CalculateDates and GetEndDate add it to the Sunday
    ''' they find.
    ''' </summary>
    Public gintCompanySundayDelta As Short
    ''' <summary>
    ''' Only "Monthly" changes GetPeriodDesc's wording. Any other value, including the empty string
    ''' before Load_CompanyData sets it, gives the "Week n" form.
    ''' </summary>
    Public gstrCompanyInterval As String
    Public gintCompanyPeriods As Short
    Public glngCompanyYear As Integer


    Public gstrPersonInterval As String

    Public gintWeeklyHours As Integer
    Public gintWeeklyPeriodsinYear As Integer
    Public gintWeeklyPeriod As Integer
    ''' <summary>
    ''' Comes from a registry value. Load_CompanyData falls back to 1 when the value isn't numeric.
    ''' </summary>
    Public glngDelay As Integer
    Public gdowDayofWeek As FirstDayOfWeek
    Public SystemRevision As Integer
    Public SystemMajor As Integer
    Public SystemMinor As Integer
    Public CalculateTax As Boolean
    Public CalculateUIF As Boolean
    Public Is4ClockInstalled As Boolean
    Public PayInterval As String

    ''' <summary>
    ''' Working-day flags stored as Short. A true Boolean field converts to -1 through CShort, and
    ''' Load_CompanyData rewrites that as 1 for Monday to Friday and for blnCarryOver.
    ''' </summary>
    Public blnMonday As Short
    Public blnTuesday As Short
    Public blnWednesday As Short
    Public blnThursday As Short
    Public blnFriday As Short
    Public blnSaturday As Short
    Public blnSunday As Short
    Public blnCarryOver As Short
    Public strWeeklyPaydate As String
    Public blnPersMon As Short
    Public blnPersTues As Short
    Public blnPersThur As Short
    Public blnPersFrid As Short
    Public blnPersSat As Short
    Public blnPersSun As Short
    Public blnPersWed As Short
    Public YearFrom As Date
    Public YearTo As Date

    Public UserID As Short

    Public Const ODBC_ADD_DSN As Short = 1
    Public Const ODBC_REMOVE_DSN As Short = 3

    Public blnUsePersonHours As Boolean

    Public Const gstrPersonPayCash As String = "Cash"
    Public Const gstrPersonPayCheque As String = "Cheque"
    Public Const gstrPersonPayBank As String = "Bank"

    'Pole Variables
    Public Const glngPoleDisplayNameLenght As Integer = 18

    ''' <summary>
    ''' ODBC installer entry point. The fRequest codes used here are ODBC_ADD_DSN and
    ''' ODBC_REMOVE_DSN. The attribute string holds KEY=value pairs separated by null characters,
    ''' and a non-zero return means success.
    ''' </summary>
    Private Declare Function SQLConfigDataSource _
                  Lib "ODBCCP32.DLL" (ByVal hWndParent As Integer,
                                      ByVal fRequest As Integer,
                                      ByVal lpszDriver As String,
                                      ByVal lpszAttributes As String) As Integer
    Public Function GetPeriodDesc(ByRef intPeriod As Short, Optional ByRef blnAddYear As Boolean = False) As String
        Try


            Dim strDesc As String
            ' For example, period 3 gives "March", or "March " plus the company year when
            ' blnAddYear is set. Period 3 on a weekly company gives "Week 3", or "Week 3 Year "
            ' plus the year.
            If gstrCompanyInterval = "Monthly" Then
                strDesc = MonthName(intPeriod)

                If blnAddYear = True Then
                    strDesc = strDesc & " " & glngCompanyYear
                End If

            Else
                strDesc = "Week " & intPeriod

                If blnAddYear = True Then
                    strDesc = strDesc & " Year " & glngCompanyYear
                End If
            End If

            ' Any exception, such as MonthName rejecting a period outside 1 to 12, is swallowed,
            ' and the function then returns Nothing.
            Return (strDesc)
        Catch ex As Exception
        End Try
    End Function
    Public Sub HLText(ByRef txtBoxName As System.Windows.Forms.TextBox)
        On Error Resume Next
        With txtBoxName
            If .Text <> "" Then
                ' Rewrites the text in its decimal form, so "007.50" becomes "7.5". Non-numeric
                ' text makes CDec fail, and On Error Resume Next skips that line, so the text
                ' stays as typed and is still selected.
                .Text = CDec(.Text)
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
                .Focus()
            End If
        End With
    End Sub
    Public Sub HLStringText(ByRef txtBoxName As System.Windows.Forms.TextBox)
        On Error Resume Next
        With txtBoxName
            If .Text <> "" Then
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
                .Focus()
            End If
        End With
    End Sub
    Public Function FormatMoney(ByRef txtAmt As Decimal) As Decimal
        ' FormatCurrency returns text rounded to two places. Option Strict Off lets that text
        ' convert back to Decimal implicitly on return.
        FormatMoney = FormatCurrency(txtAmt, 2, TriState.True, TriState.True, TriState.UseDefault)
    End Function
    Private Sub DatabaseOptimise()
        Dim rsCompInfo As ADODB.Recordset
        ' Isnull in the query turns a NULL path into an empty string, so one comparison covers
        ' both an unset and a blank value.
        rsCompInfo = getRS("Select Isnull(Company_BackupPath,'') As Company_BackupPath From Company", False)
        If rsCompInfo.Fields("Company_BackupPath").Value = "" Then
            getRS("Update Company Set Company_BackupPath='C:\4PAY\'", False)
        End If
    End Sub
    Public Sub Load_CompanyData()
        Dim rs As ADODB.Recordset
        Dim ret As Integer
        Dim lhKey As Integer
        Dim version As String
        Dim strGetValue As String
        Dim iDayofWeek As Short
        ' Runs before On Error Resume Next, so an error here reaches the caller rather than being
        ' skipped.
        DatabaseOptimise()
        ' From here on, a field that is missing or won't convert leaves its global holding its
        ' previous value, because the failing assignment is skipped.
        On Error Resume Next
        rs = getRS("Select * from CompanyData Where CompanyId=" & CompanyID & "", False)
        ' If no row matches CompanyID, none of the company globals change, including
        ' gstrCompanyInterval.
        If rs.BOF = False And rs.EOF = False Then


            If (IsDBNull(rs.Fields("CompanyData_NormalHours").Value) <> True) Then
                glngCompanyNormalHours = rs.Fields("CompanyData_NormalHours").Value
            End If
            If (IsDBNull(rs.Fields("CompanyData_Period").Value) <> True) Then
                gintCompanyPeriod = rs.Fields("CompanyData_Period").Value
            End If
            gdblCompanyUIFCeiling = rs.Fields("Company_UIF_Ceiling").Value

            If (IsDBNull(rs.Fields("CompanyData_Start_of_week_from_Sunday").Value) <> True) Then
                gintCompanySundayDelta = rs.Fields("CompanyData_Start_of_week_from_Sunday").Value
            End If
            If (IsDBNull(rs.Fields("CompanyData_PeriodsinYear").Value) <> True) Then
                gintCompanyPeriods = rs.Fields("CompanyData_PeriodsinYear").Value
            End If

            ' A NULL year falls back to the calendar year of the local clock.
            If (IsDBNull(rs.Fields("CompanyData_Year").Value)) Then
                glngCompanyYear = DateAndTime.Year(Date.Now)
            Else
                glngCompanyYear = rs.Fields("CompanyData_Year").Value
            End If

            blnUsePersonHours = CBool(rs.Fields("UsePersonHours").Value)

            SystemMajor = CInt(rs.Fields("SystemMajor").Value)
            SystemMinor = CInt(rs.Fields("SystemMinor").Value)
            SystemRevision = CInt(rs.Fields("SystemRevision").Value)
            CalculateTax = CBool(rs.Fields("CalculateTax").Value)
            CalculateUIF = CBool(rs.Fields("CalculateUIF").Value)

            PayInterval = CStr(rs.Fields("PayInterval").Value)


            blnMonday = CShort(rs.Fields("Mon").Value)
            blnTuesday = CShort(rs.Fields("Tues").Value)
            blnWednesday = CShort(rs.Fields("Wed").Value)
            blnThursday = CShort(rs.Fields("Thurs").Value)
            blnFriday = CShort(rs.Fields("Fri").Value)
            blnSaturday = CShort(rs.Fields("Sat").Value)
            blnSunday = CShort(rs.Fields("Sun").Value)
            blnCarryOver = CShort(rs.Fields("CarryOverLeaveDays").Value)
            strWeeklyPaydate = CStr(rs.Fields("WeeklyPayDay").Value)

            ' IIf evaluates both branches, which is harmless here because reading a NULL field
            ' doesn't raise an error. The DBNull case gives 0, and other values convert implicitly
            ' to Integer.
            gintWeeklyHours = IIf(IsDBNull(rs.Fields("WeeklyHours").Value), 0, rs.Fields("WeeklyHours").Value)
            gintWeeklyPeriodsinYear = IIf(IsDBNull(rs.Fields("WeeklyPeriodsInAYear").Value), 0, rs.Fields("WeeklyPeriodsInAYear").Value)
            gintWeeklyPeriod = IIf(IsDBNull(rs.Fields("WeeklyPeriodNo").Value), 0, rs.Fields("WeeklyPeriodNo").Value)
            LeaveDaysAfter = IIf(IsDBNull(rs.Fields("LeaveDueAfter").Value), 0, rs.Fields("LeaveDueAfter").Value)

            'Preparation of leave days
            If blnMonday < 0 Then blnMonday = 1
            ' Normalises the weekday flags from -1 to 1, as described at the declarations.
            ' Saturday and Sunday aren't adjusted here.
            If blnTuesday < 0 Then blnTuesday = 1
            If blnWednesday < 0 Then blnWednesday = 1
            If blnThursday < 0 Then blnThursday = 1
            If blnFriday < 0 Then blnFriday = 1
            If blnCarryOver < 0 Then blnCarryOver = 1

            ' For example, 173 normal hours gives "Monthly", while 40 or 45 gives "Weekly".
            Select Case glngCompanyNormalHours
                Case 173
                    gstrCompanyInterval = "Monthly"
                Case Else
                    gstrCompanyInterval = "Weekly"

            End Select



        End If

        ' Concatenates the major, minor and revision numbers with no separators, so 2, 1 and 5
        ' give "215".
        version = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location.ToString()).FileMajorPart & FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location.ToString()).FileMinorPart & My.Application.Info.Version.Revision


        strGetValue = ""


        ' &H80000002 is HKEY_LOCAL_MACHINE, and access mask 1 asks only to query values.
        ret = RegOpenKeyEx(&H80000002, "Software\4PAY\" & "pay", 0, 1, lhKey)
        ret = QueryValueEx(lhKey, "4CLOCKPoleDelay", strGetValue)
        Call RegCloseKey(lhKey)
        ' strGetValue starts as an empty string, so if the read doesn't fill it, IsNumeric fails
        ' and the delay becomes 1.
        If IsNumeric(strGetValue) = True Then
            glngDelay = CInt(strGetValue)
        Else
            glngDelay = 1
        End If

        ' VB Mod keeps the sign of the left operand, so a negative delta is shifted into range.
        ' FirstDayOfWeek counts Sunday as 1 and Saturday as 7, and 0 means the system setting. A
        ' delta of -1 gives 8 + (-1) = 7, which is Saturday. A delta of 3 gives Wednesday. A delta
        ' of 0 or 7 gives Sunday, and a delta of 1 gives Monday.
        If gintCompanySundayDelta < 0 Then
            iDayofWeek = CShort(8 + (gintCompanySundayDelta Mod 7))
        Else
            iDayofWeek = CShort((gintCompanySundayDelta Mod 7) + 1)
        End If

        ' Casting is valid because both branches give a value from 1 to 7, which matches the
        ' Sunday-to-Saturday members of FirstDayOfWeek.
        gdowDayofWeek = CType(iDayofWeek, FirstDayOfWeek)

        ' Runs last so the login form sees the interval and day values just loaded.
        frmLogin1.SetPayInterval()
    End Sub
    Public Function CheckClockDetails() As Boolean
        Dim rs As New ADODB.Recordset
        Dim SqlStmt As String
        Dim blnResult As Boolean
        ' When the connection can't be opened, Is4ClockInstalled keeps its previous value and the
        ' function returns False.
        If openPricingConnection() = True Then

            SqlStmt = "SELECT * FROM Clock1"
            rs = getRS1(SqlStmt)
            ' Any RecordCount other than 0 sets the flag, and that includes the -1 that ADO
            ' reports when it can't count rows.
            If rs.RecordCount <> 0 Then
                Is4ClockInstalled = True
                blnResult = True
            Else
                Is4ClockInstalled = False
                blnResult = False
            End If
        Else
            blnResult = False
        End If

        Return (blnResult)
    End Function
    Public Function ReplaceApostrophe(ByRef strName As String) As String
        Dim strNew As String
        ' Doubles each single quote so the name can sit inside a SQL string literal: it's becomes
        ' it''s.
        strNew = Replace(strName, "'", "''")
        ReplaceApostrophe = strNew
    End Function
    Public Function IsPoleDisplay() As Boolean

    End Function
    Private Function getDaysinMonth(ByRef intMonth As Short, ByRef intYear As Short) As Short
        Dim Days As Short

        Select Case intMonth

            Case 1, 3, 5, 7, 8, 10, 12

                Days = 31

            Case 4, 6, 9, 11

                Days = 30

            Case 2

                ' A year divisible by 4 gets 29 days in February, otherwise 28. A month outside 1
                ' to 12 matches no case and returns 0.
                If intYear Mod 4 = 0 Then

                    '   Leap Year

                    Days = 29

                Else

                    Days = 28

                End If

        End Select

        getDaysinMonth = Days

    End Function
    Public Function CheckHolidays(ByRef WkDay As Date) As Boolean
        On Error Resume Next
        Dim SqlStmt As String
        Dim rs As New ADODB.Recordset
        ' The date is joined into the SQL as text in the PC's current date format, so the match
        ' depends on how the database reads that format.
        SqlStmt = "SELECT *  From Holidays Where HolidayDate= '" & WkDay & "'"
        rs = getRS(SqlStmt, False)
        ' The result is True when the date is not in Holidays, and False when a holiday row
        ' exists.
        If rs.RecordCount = 0 Then
            CheckHolidays = True
            dblHolidayRate = 1
        Else
            dblHolidayRate = rs.Fields("HolidayRate").Value
            CheckHolidays = False
        End If
        ' Closes the recordset only if it is still open, so a recordset that failed to open or was
        ' already closed is left alone.
        If rs.State <> ObjectStateEnum.adStateClosed Then rs.Close()

    End Function
    Public Sub CalculateDates(ByRef dtstart As Date, ByRef dtend As Date, ByVal strPersonInterval As String)

        Select Case strPersonInterval
            Case "Monthly"
                ' Monthly periods span from day 1 to the last day of month gintCompanyPeriod in
                ' the company year, with the last day taken from getDaysinMonth.
                dtstart = DateSerial(glngCompanyYear, gintCompanyPeriod, 1)
                dtend = DateSerial(glngCompanyYear, gintCompanyPeriod, getDaysinMonth(gintCompanyPeriod, glngCompanyYear))
            Case Else
                ' Adds gintWeeklyPeriod weeks to 1 January of the company year, then steps back to
                ' that week's Sunday and forward by the Sunday delta. For example, if 1 January is
                ' a Wednesday, period 2 lands on Wednesday the 15th. Subtracting weekday 4 and
                ' adding 1 gives Sunday the 12th, a delta of 1 makes the start Monday the 13th,
                ' and the end is Sunday the 19th.
                dtstart = DateAdd(DateInterval.WeekOfYear, gintWeeklyPeriod, DateSerial(glngCompanyYear, 1, 1))
                dtstart = dtstart.FromOADate(dtstart.ToOADate - Weekday(dtstart, FirstDayOfWeek.Sunday) + 1 + gintCompanySundayDelta)
                dtend = dtstart.FromOADate(dtstart.ToOADate + 6)

        End Select
    End Sub
    ''' <summary>
    ''' CallInt 1 reads the subtractions set on wage lngWageID, and 2 reads those set on person
    ''' lngPersonID. BPay is the base used when an amount is a percentage. Returns the sum of all
    ''' amounts, or 0 when there are none.
    ''' </summary>
    Public Function CalculateWageSubAmount(CallInt As Short, lngPersonID As Integer,
                                           lngWageID As Integer, BPay As Double) As Double
        Dim dblTotal As Double
        Dim strSql As String
        Dim rsSubtractions As New ADODB.Recordset
        Dim rs As New ADODB.Recordset
        If CallInt = 1 Then
            rsSubtractions = getRS("Select * from WageSub where WageSub_WageID = " & lngWageID, False)
        ElseIf CallInt = 2 Then
            ' The person columns are aliased to the WageSub names so the loop below reads the same
            ' field names whatever the source.
            rsSubtractions = getRS("Select PersonSub.*, PersonSub_SubtractionCode as WageSub_SubtractionCode, PersonSub_SubtractionName as WageSub_SubtractionName, PersonSub_Amount as WageSub_Amount from PersonSub where PersonSub_PersonID = " & lngPersonID, False)
        End If
        If rsSubtractions.BOF = False And rsSubtractions.EOF = False Then
            rsSubtractions.MoveFirst()
            dblTotal = 0

            Do Until rsSubtractions.EOF = True
                ' PercAmountID 3 marks a subtraction that may be a percentage. Whether it is comes
                ' from the CompanyEarnDeductID of the first row of the lookup below.
                If rsSubtractions.Fields("PercAmountID").Value = 3 Then
                    'Find WageEarndeduct for /person and wage
                    If CallInt = 1 Then
                        strSql = " SELECT  WageEarnDeduct.CodeID, WageEarnDeduct.CompanyEarnDeductID, WageSub.WageSub_SubtractionName,WageSub.WageSub_SubtractionCode,WageSub.WageSub_Amount" & _
                                 "   FROM WageSub INNER JOIN WageEarnDeduct ON WageSub.WageSubID = WageEarnDeduct.CodeID" & _
                                 " WHERE PersonID= " & lngPersonID & " AND AddSub = 2 AND WageID = " & lngWageID & ""
                    ElseIf CallInt = 2 Then

                        strSql = " SELECT PersonSub.PersonSub_SubtractionCode as WageSub_SubtractionCode, PersonSub.PersonSub_SubtractionName as WageSub_SubtractionName, " & _
                                 "PersonSub.PersonSub_Amount as WageSub_Amount, PersonEarnDeduct.CompanyEarnDeductID " & _
                                 " FROM PersonSub INNER JOIN PersonEarnDeduct ON PersonSub.PersonSub_PersonID = PersonEarnDeduct.PersonID" & _
                                 " WHERE PersonEarnDeduct.AddSubID=2 " & _
                                 " AND PersonSub.PersonSub_PersonID = " & lngPersonID

                    End If
                    rs = getRS(strSql, False)
                    If (rs.Fields("CompanyEarnDeductID").Value = 1) Then
                        ' Replaces the stored figure with that percentage of BPay in the open
                        ' recordset, so 5 with BPay 10000 becomes 500. Both the AllSub insert and
                        ' the running total then use 500.
                        rsSubtractions.Fields("WageSub_Amount").Value = (rsSubtractions.Fields("WageSub_Amount").Value / 100) * BPay
                    End If
                End If
                ' Each subtraction is recorded in AllSub with its code, name (quotes doubled) and
                ' final amount, so a call both totals the subtractions and writes rows.
                getRS("Insert INTO AllSub (Sub_WageID, Sub_SubCode, Sub_SubName, Sub_SubAmount) VALUES (" & gWageID & ", " & rsSubtractions.Fields("WageSub_SubtractionCode").Value & ", '" & ReplaceApostrophe(rsSubtractions.Fields("WageSub_SubtractionName").Value & "") & "', " & rsSubtractions.Fields("WageSub_Amount").Value & ")", False)

                dblTotal = dblTotal + rsSubtractions.Fields("WageSub_Amount").Value
                rsSubtractions.MoveNext()
            Loop

        End If

        CalculateWageSubAmount = dblTotal

    End Function

    Public Function NonTaxableEarnings(lngPersonID As Integer, lngWageID As Integer) As Double

        Dim strSql As String
        Dim rsNonTax As New ADODB.Recordset
        Dim dbltotal As Double
        dbltotal = 0
        ' SUM returns one row with NULL when nothing matches, so the IIf below maps that NULL to 0
        ' rather than failing.
        strSql = "SELECT Sum([PersonAdd].[PersonAdd_Amount]) AS NonTaxables FROM PersonAdd INNER JOIN Addition ON PersonAdd.PersonAdd_AdditionID = Addition.AdditionID   WHERE Addition.EarningTypeID  =5 and PersonAdd_PersonID =" & lngPersonID

        rsNonTax = getRS(strSql, False)
        If rsNonTax.RecordCount <> 0 Then
            dbltotal = dbltotal + IIf(IsDBNull(rsNonTax.Fields("NonTaxAbles").Value), 0, rsNonTax.Fields("NonTaxAbles").Value)
        End If
        ' Adds the wage-level additions of the same earning type for this person and wage. For
        ' example, 300 from person additions plus 200 from this wage gives 500.
        strSql = "SELECT Sum([WageAdd_Amount]) AS NonTaxables FROM Addition INNER JOIN WageAdd ON Addition.AdditionID = WageAdd.WageAdd_AdditionID  WHERE Addition.EarningTypeID =5 AND WageAdd_PersonID = " & lngPersonID & " AND WageAdd_WageID = " & lngWageID

        rsNonTax = getRS(strSql, False)
        If rsNonTax.RecordCount <> 0 Then
            dbltotal = dbltotal + IIf(IsDBNull(rsNonTax.Fields("NonTaxAbles").Value), 0, rsNonTax.Fields("NonTaxAbles").Value)
        End If
        NonTaxableEarnings = dbltotal
    End Function
    Public Function GetAllContributions(lngPersonID As Integer, lngWageID As Integer) As Double
        Dim strSql As String
        Dim rsNonTax As New ADODB.Recordset
        Dim dbltotal As Double
        dbltotal = 0
        ' Mirrors NonTaxableEarnings for subtractions of DeductionTypeID 3: person-level amounts
        ' first, then those tied to this wage, with a NULL sum counted as 0.
        strSql = "SELECT Sum( PersonSub.PersonSub_Amount) as TotalContribution FROM PersonSub INNER JOIN Subtraction ON PersonSub.PersonSub_SubtractionID = Subtraction.SubtractionId WHERE PersonSub_PersonID =" & lngPersonID & " AND Subtraction.DeductionTypeID = 3"

        rsNonTax = getRS(strSql, False)
        If rsNonTax.RecordCount <> 0 Then
            dbltotal = dbltotal + IIf(IsDBNull(rsNonTax.Fields("TotalContribution").Value), 0, rsNonTax.Fields("TotalContribution").Value)
        End If

        strSql = "SELECT Sum(WageSub.WageSub_Amount) as TotalContribution FROM " &
                                "Subtraction INNER JOIN WageSub ON Subtraction.SubtractionId = WageSub.WageSub_SubtractionID WHERE " &
                                "WageSub_PersonID = " & lngPersonID & " AND  DeductionTYpeID = 3 AND WageSub_WageID= " & lngWageID & ""
        rsNonTax = getRS(strSql, False)
        If rsNonTax.RecordCount <> 0 Then
            dbltotal = dbltotal + IIf(IsDBNull(rsNonTax.Fields("TotalContribution").Value), 0, rsNonTax.Fields("TotalContribution").Value)
        End If
        GetAllContributions = dbltotal
    End Function

    Public Sub SleepFor(Seconds As Double)
        ' Busy-waits while pumping Windows messages, so the UI stays responsive and other event
        ' handlers can run before this returns.
        Dim StartTime As Date = DateAdd(DateInterval.Second, Seconds, Now)
        Do
            Application.DoEvents()
        Loop Until VB.DateAndTime.Now >= StartTime
    End Sub
    Public Sub Main_Renamed()
        On Error GoTo Err_Main
Err_Main:
        ' Control runs straight into the label, so a message appears only if Err already holds an
        ' error number on entry.
        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, System.Reflection.Assembly.GetExecutingAssembly.GetName().Name)

    End Sub
    Public Sub LoadGroupMenus()
        Dim rs As New ADODB.Recordset
        Dim rs1 As New ADODB.Recordset
        ' Disables every menu listed in Menus first, then re-enables the ones the current GroupID
        ' may use, so any menu left out of the group query stays disabled.
        rs = getRS("select * from Menus", False)
        ' MoveFirst on an empty result raises an error and there is no handler here, so both
        ' queries are expected to return rows.
        rs.MoveFirst()
        While (rs.EOF = False)

            frmLogin1.Controls(CStr(rs.Fields("MnuName").Value)).Enabled = False
            rs.MoveNext()
        End While


        rs1 = getRS("select * from QRY_GET_Menus Where GroupID= " & GroupID & " Order By MenuID ", False)

        rs1.MoveFirst()
        While (rs1.EOF = False)
            frmLogin1.Controls(CStr(rs1.Fields("MnuName").Value)).Enabled = True
            rs1.MoveNext()
        End While
    End Sub
    Public Sub ResizeFormToScreen(ByRef frmNAME As System.Windows.Forms.Form)
        On Error Resume Next
        Dim i As Integer
        Dim rw As Single
        Dim rh As Single
        Dim primary_screen As Rectangle
        ' Only a window in the normal state is rescaled. Minimised or maximised forms are left as
        ' they are.
        If frmNAME.WindowState <> FormWindowState.Normal Then Exit Sub
        primary_screen = System.Windows.Forms.Screen.PrimaryScreen.Bounds
        ' The twips conversions cancel out in the ratio, so rw is simply screen width over form
        ' width: a 1600-pixel screen and an 800-pixel form give 2.
        rw = (VB6.PixelsToTwipsX(primary_screen.Width)) / VB6.PixelsToTwipsX(frmNAME.Width)
        primary_screen = System.Windows.Forms.Screen.PrimaryScreen.Bounds
        rh = VB6.PixelsToTwipsY(primary_screen.Height) / VB6.PixelsToTwipsY(frmNAME.Height)
        frmNAME.Top = 0
        frmNAME.Left = 0
        frmNAME.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(frmNAME.Height) * rh)
        frmNAME.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(frmNAME.Width) * rw)
        ' Fonts scale by the width ratio only, so a form stretched more in height than in width
        ' keeps proportionally smaller text.
        frmNAME.Font = VB6.FontChangeSize(frmNAME.Font, frmNAME.Font.SizeInPoints * rw)
        ' Only the form's direct children are moved and resized. Controls nested in containers
        ' keep their own coordinates, and On Error Resume Next skips any property a control
        ' refuses.
        For i = 0 To frmNAME.Controls.Count - 1
            frmNAME.Controls.Item(i).Left = frmNAME.Controls.Item(i).Left * rw
            frmNAME.Controls.Item(i).Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(frmNAME.Controls.Item(i).Top) * rh)
            frmNAME.Controls.Item(i).Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(frmNAME.Controls.Item(i).Height) * rh)
            frmNAME.Controls.Item(i).Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(frmNAME.Controls.Item(i).Width) * rw)
            frmNAME.Controls.Item(i).Font = VB6.FontChangeSize(frmNAME.Controls.Item(i).Font, frmNAME.Controls.Item(i).Font.SizeInPoints * rw)
        Next i
    End Sub
    Public Function AddDSN(ByVal strDSN As String, ByVal strDescription As String, ByRef strDB As String, Optional ByRef delete As Boolean = False) As Boolean
        On Error GoTo ErrorHandler
        Dim strFile As Object
        Dim OpenTextFile As Object
        Dim uSuccess As Integer
        Dim strFCMMain As String
        Dim strDriver As String
        Dim strInitStr As String
        ' When modWinVer.Win7Ver is true, the database's folder is written to a text file.
        ' Replacing the file name with a backslash turns a path ending in \pricing.mdb into the
        ' folder path with its trailing backslash.
        If modWinVer.Win7Ver Then
            strFile = CreateObject("Scripting.FileSystemObject")
            If strDSN = "4CLOCK" Then
                If strFile.FileExists("C:\4CLOCK\4CLOCKWinPath.txt") Then
                    strFile.DeleteFile("C:\4CLOCK\4CLOCKWinPath.txt", True)
                End If
                strFCMMain = Replace(strDB, "\4Clock.mdb", "\")
                OpenTextFile = strFile.OpenTextFile("C:\4CLOCK\4CLOCKWinPath.txt", Scripting.IOMode.ForWriting, True)
                OpenTextFile.Write(strFCMMain)
                OpenTextFile.Close()
            Else
                If strFile.FileExists("C:\4POS\4POSWinPath.txt") Then
                    strFile.DeleteFile("C:\4POS\4POSWinPath.txt", True)
                End If
                strFCMMain = Replace(strDB, "\pricing.mdb", "\")
                OpenTextFile = strFile.OpenTextFile("C:\4POS\4POSWinPath.txt", Scripting.IOMode.ForWriting, True)
                OpenTextFile.Write(strFCMMain)
                OpenTextFile.Close()
            End If

        End If
        Dim s As String = strDB
Recurse:
        ' Trims characters until the text ends in a backslash, leaving the folder of strDB, where
        ' the Secured.mdw workgroup file is expected. A path with no backslash shrinks to empty,
        ' Left then fails, and the handler returns False.
        If Microsoft.VisualBasic.Right$(s, 1) <> "\" Then
            s = Microsoft.VisualBasic.Left$(s, Microsoft.VisualBasic.Len(s) - 1) : GoTo Recurse
        End If
        strDriver = "Microsoft Access Driver (*.mdb)"
        strInitStr = strInitStr & "DESCRIPTION=" & strDescription & Chr(0)
        strInitStr = strInitStr & "DSN=" & strDSN & Chr(0)
        strInitStr = strInitStr & "DBQ=" & strDB & Chr(0)
        strInitStr = strInitStr & "systemDB=" & s & "Secured.mdw" & Chr(0)
        strInitStr = strInitStr & "UID=<DSN_USER>" & Chr(0)
        strInitStr = strInitStr & "PWD=<DSN_PASSWORD>" & Chr(0)
        ' Try Opening the DSN first... if it already exists then delete it
        uSuccess = SQLConfigDataSource(0&, ODBC_REMOVE_DSN, strDriver, strInitStr)
        If delete Then
            AddDSN = uSuccess
        Else
            ' Now try creating it
            uSuccess = SQLConfigDataSource(0&, ODBC_ADD_DSN, strDriver, strInitStr)
            ' The Integer result converts to Boolean, so any non-zero success code returns True.
            AddDSN = uSuccess
        End If
        Exit Function

ErrorHandler:
        AddDSN = 0
        MsgBox(Err.Description)
        Exit Function
    End Function

    ''' <summary>
    ''' Repeats AddDSN's path-file step, then only removes the DSN. Both branches return the remove
    ''' result, so delete doesn't change the outcome.
    ''' </summary>
    Public Function RemoveDSN(ByVal strDSN As String, ByVal strDescription As String, ByRef strDB As String, Optional ByRef delete As Boolean = False) As Boolean
        On Error GoTo ErrorHandler
        Dim strFile As Object
        Dim strFCMMain As String
        Dim OpenTextFile As Object
        Dim uSuccess As Integer
        Dim strDriver As String
        Dim strInitStr As String
        If modWinVer.Win7Ver Then
            strFile = CreateObject("Scripting.FileSystemObject")
            If strDSN = "4CLOCK" Then
                If strFile.FileExists("C:\4CLOCK\4CLOCKWinPath.txt") Then
                    strFile.DeleteFile("C:\4CLOCK\4CLOCKWinPath.txt", True)
                End If
                strFCMMain = Replace(strDB, "\4CLOCK.mdb", "\")
                OpenTextFile = strFile.OpenTextFile("C:\4CLOCK\4CLOCKWinPath.txt", Scripting.IOMode.ForWriting, True)
                OpenTextFile.Write(strFCMMain)
                OpenTextFile.Close()
            Else
                If strFile.FileExists("C:\4POS\4POSWinPath.txt") Then
                    strFile.DeleteFile("C:\4POS\4POSWinPath.txt", True)
                End If
                strFCMMain = Replace(strDB, "\pricing.mdb", "\")
                OpenTextFile = strFile.OpenTextFile("C:\4POS\4POSWinPath.txt", Scripting.IOMode.ForWriting, True)
                OpenTextFile.Write(strFCMMain)
                OpenTextFile.Close()
            End If
        End If
        Dim s As String = strDB
Recurse:
        If Microsoft.VisualBasic.Right$(s, 1) <> "\" Then
            s = Microsoft.VisualBasic.Left$(s, Microsoft.VisualBasic.Len(s) - 1) : GoTo Recurse
        End If
        strDriver = "Microsoft Access Driver (*.mdb)"
        strInitStr = strInitStr & "DESCRIPTION=" & strDescription & Chr(0)
        strInitStr = strInitStr & "DSN=" & strDSN & Chr(0)
        strInitStr = strInitStr & "DBQ=" & strDB & Chr(0)
        strInitStr = strInitStr & "systemDB=" & s & "Secured.mdw" & Chr(0)
        strInitStr = strInitStr & "UID=<DSN_USER>" & Chr(0)
        strInitStr = strInitStr & "PWD=<DSN_PASSWORD>" & Chr(0)
        ' Try Opening the DSN first... if it already exists then delete it
        uSuccess = SQLConfigDataSource(0&, ODBC_REMOVE_DSN, strDriver, strInitStr)
        If delete Then
            RemoveDSN = uSuccess

        Else
            RemoveDSN = uSuccess

        End If
        Exit Function

ErrorHandler:
        RemoveDSN = 0
        MsgBox(Err.Description)
        Exit Function
    End Function
    Public Function GetEndDate(ByVal strPersonInterval As String, ByRef PeriodNo As Short) As Date
        Dim dtstart As Date
        Dim dtend As Date
        Select Case strPersonInterval
            Case "Monthly"
                ' Uses the same period rules as CalculateDates, but with PeriodNo instead of the
                ' global period, and returns only the end. For example, monthly period 4 gives 30
                ' April of the company year, and a weekly period gives its start plus 6 days.
                dtstart = DateSerial(glngCompanyYear, PeriodNo, 1)
                dtend = DateSerial(glngCompanyYear, PeriodNo, getDaysinMonth(PeriodNo, glngCompanyYear))
            Case Else
                dtstart = DateAdd(DateInterval.WeekOfYear, PeriodNo, DateSerial(glngCompanyYear, 1, 1))
                dtstart = dtstart.FromOADate(dtstart.ToOADate - Weekday(dtstart, FirstDayOfWeek.Sunday) + 1 + gintCompanySundayDelta)
                dtend = dtstart.FromOADate(dtstart.ToOADate + 6)

        End Select
        GetEndDate = dtend

    End Function

    ''' <summary>A number typed in this PC's format, as SQL text (a point for the decimals, no grouping).</summary>
    Public Function SqlNumber(ByVal s As String) As String
        ' CDbl parses with the current culture, so "1.234,5" on a comma-decimal PC becomes
        ' "1234.5". Empty or non-numeric text throws InvalidCastException.
        Return CDbl(s).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
End Module
