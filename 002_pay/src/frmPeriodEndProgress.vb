' Runs the payroll period-end close for the company's monthly or weekly pay interval. A click on
' the process button asks for confirmation, checks that the current period number is in range, and
' checks that unprocessed wages exist for that period. It then disables the option buttons and
' calls PeriodEnd. PeriodEnd takes a backup, marks the period's wages as processed, can disable
' resigned staff, advances the period (rolling over to period 1 of the next year), logs the run
' and reloads the company globals. The remaining routines copy, compact and restore the database
' file, archive one person's period data inside a transaction, post loan transactions, and test
' the weekly pay day; they share module-level period fields and the global connection.
Option Strict Off
Option Explicit On
Imports ADODB
Imports System.IO
Imports JRO
Imports Microsoft.VisualBasic.Compatibility


Imports ADODB.DataTypeEnum
Imports ADODB.ObjectStateEnum
Imports ADODB.CursorTypeEnum
Imports System.Data.OleDb


Partial Friend Class frmPeriodEndProgress
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Win32 file copy. A nonzero bFailIfExists makes the call fail when the target already exists,
    ''' and zero overwrites it. backup passes 0 and the restore path in backupDatabase passes -1.
    ''' </summary>
    Private Declare Function apiCopyFile Lib "kernel32" Alias "CopyFileA" (ByVal lpExistingFileName As String, ByVal lpNewFileName As String, ByVal bFailIfExists As Integer) As Integer
    Private Declare Function WaitForSingleObject Lib "kernel32" (ByVal hHandle As Integer, ByVal dwMilliseconds As Integer) As Integer
    Private Declare Function CreateProcessA Lib "kernel32" (ByVal lpApplicationName As String, ByVal lpCommandLine As String, ByVal lpProcessAttributes As Integer, ByVal lpThreadAttributes As Integer, ByVal bInheritHandles As Integer, ByVal dwCreationFlags As Integer, ByVal lpEnvironment As Integer, ByVal lpCurrentDirectory As String, ByRef lpStartupInfo As STARTUPINFO, ByRef lpProcessInformation As PROCESS_INFORMATION) As Integer
    Private Declare Function CloseHandle Lib "kernel32" (ByVal hObject As Integer) As Integer

    Private Declare Function GetExitCodeProcess Lib "kernel32" (ByVal hProcess As Integer, ByRef lpExitCode As Integer) As Integer
    ''' <summary>
    ''' Creation flag for CreateProcessA. INFINITE is -1, which as an unsigned timeout makes
    ''' WaitForSingleObject wait with no time limit.
    ''' </summary>
    Private Const NORMAL_PRIORITY_CLASS As Integer = &H20S
    Private Const INFINITE As Short = -1
    ''' <summary>
    ''' Mirrors the Win32 PROCESS_INFORMATION layout. CreateProcessA fills it ByRef with process and
    ''' thread handles, and those handles are released with CloseHandle.
    ''' </summary>
    Private Structure PROCESS_INFORMATION
        Dim hProcess As Integer
        Dim hThread As Integer
        Dim dwProcessID As Integer
        Dim dwThreadID As Integer
    End Structure
    ''' <summary>
    ''' Field order and sizes must match the Win32 STARTUPINFO layout because the structure is
    ''' passed ByRef to CreateProcessA; cb is expected to hold the structure size before the call.
    ''' </summary>
    Private Structure STARTUPINFO
        Dim cb As Integer
        Dim lpReserved As String
        Dim lpDesktop As String
        Dim lpTitle As String
        Dim dwX As Integer
        Dim dwY As Integer
        Dim dwXSize As Integer
        Dim dwYSize As Integer
        Dim dwXCountChars As Integer
        Dim dwYCountChars As Integer
        Dim dwFillAttribute As Integer
        Dim dwFlags As Integer
        Dim wShowWindow As Short
        Dim cbReserved2 As Short
        Dim lpReserved2 As Integer
        Dim hStdInput As Integer
        Dim hStdOutput As Integer
        Dim hStdError As Integer
    End Structure
    'Ado Connection
    Private cnnDBclient As ADODB.Connection
    ' Update constants.
    Private Const udChannel As Short = &H1s
    ''' <summary>
    ''' Like udChannel above, each update constant is a distinct power of two from &amp;H1 to
    ''' &amp;H1000, so several can be combined with Or into one Short and tested individually with
    ''' And.
    ''' </summary>
    Private Const udPerson As Short = &H2s
    Private Const udPrice As Short = &H4s
    Private Const udStockGroup As Short = &H8s
    Private Const udSockItemSupplier As Short = &H10s
    Private Const udStockItemActualCost As Short = &H20s
    Private Const udSupplierStatic As Short = &H40s
    Private Const udSupplierOrder As Short = &H80s
    Private Const udSupplierDiscount As Short = &H100s
    Private Const udPromotion As Short = &H200s
    Private Const udRecipe As Short = &H400s
    Private Const udCashTransaction As Short = &H800s
    Private Const udIncrement As Short = &H1000s
    'Recorset
    Dim rs As ADODB.Recordset
    'Data Variable
    Dim strPeriod As String
    ''' <summary>
    ''' lngyear and intPeriod receive the year and period that PeriodEnd moves to, so the completion
    ''' message can report them; ValidatePeriodEnd declares its own local intPeriod, which hides
    ''' this one.
    ''' </summary>
    Dim lngyear As Integer
    Dim intPeriod As Short
    Dim result As Integer
    Dim strMsg As String
    ''' <summary>
    ''' Set False when PeriodEnd starts and True only when it completes, and also on form load and
    ''' close.
    ''' </summary>
    Dim blnFinished As Boolean

#Region "Upgrade Support "
    ''' <summary>
    ''' Emulates a single default form instance. m_InitializingDefInstance is raised only while
    ''' DefInstance constructs the form, so the constructor knows to record itself.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmPeriodEndProgress
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' The new instance becomes the default only when it is built through DefInstance, or when this
    ''' form is the type that declares the entry point. If the entry-point lookup throws, the Catch
    ''' ignores it and the instance is simply not recorded.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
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
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Builds a fresh form whenever none exists or the stored one is disposed. Both button handlers
    ''' dispose the form, so the next access after them gets a new instance.
    ''' </summary>
    Public Shared Property DefInstance() As frmPeriodEndProgress
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmPeriodEndProgress()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmPeriodEndProgress)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Disposes instead of hiding, so no state such as blnFinished or the list contents survives to
    ''' the next use.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Dispose()
    End Sub

    Private Sub cmdProcess_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdProcess.Click
        Dim result As MsgBoxResult
        Dim strmsg As String
        strmsg = "Please make sure that the data for the current period is verified as this process will close the current period " & vbCrLf & "Are you sure you want to continue? "
        result = MsgBox(strmsg, MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If result = MsgBoxResult.Yes Then
            If optMonthend.Checked Then
                'check if current month is not greater than company month  
                If gintCompanyPeriod < 1 Or gintCompanyPeriod > gintCompanyPeriods Then
                    MsgBox("Period " & gintCompanyPeriod & " can't be processed." & vbCrLf & " Period must be from 1 until " & gintCompanyPeriods, vbInformation + MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                ' Validation uses code 0 for monthly and 1 for weekly. PeriodEnd below uses 3 and
                ' 1, which are the Wages.Interval values it filters on. A failed check exits
                ' before the Dispose at the end, so the form stays open.
                If ValidatePeriodEnd(0) = False Then Exit Sub
            ElseIf optweekly.Checked Then
                'check if current month is not greater than company month  
                If gintWeeklyPeriod < 1 Or gintWeeklyPeriod > gintWeeklyPeriodsinYear Then
                    MsgBox("Week " & gintWeeklyPeriod & " can't be processed." & vbCrLf & " Period must be from 1 until " & gintWeeklyPeriodsinYear, vbInformation + MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                If ValidatePeriodEnd(1) = False Then Exit Sub
            End If

            ' Disabled so the run cannot be started again while it is in progress. PeriodEnd
            ' re-enables the option buttons only on its successful path.
            cmdProcess.Enabled = False
            optweekly.Enabled = False
            optMonthend.Enabled = False
            If optMonthend.Checked Then PeriodEnd(3)
            If optweekly.Checked Then PeriodEnd(1)
            cmdProcess.Enabled = True
        End If


        ' Reached both after a completed run and when the user answers No, so either way the form
        ' closes.
        Me.Dispose()


    End Sub
    ''' <summary>
    ''' Returns False when no unprocessed wages exist for the current period, the company year, the
    ''' chosen interval and this company. CallInt 0 selects the monthly period and 1 selects the
    ''' weekly period.
    ''' </summary>
    Private Function ValidatePeriodEnd(ByRef CallInt As Short) As Boolean


        Dim intPeriod As Integer
        Dim strSQL As String
        Dim strMsg As String
        Dim rs As ADODB.Recordset
        ValidatePeriodEnd = True

        If CallInt = 0 Then
            intPeriod = gintCompanyPeriod
            ' The year is matched on Start_Date, so wages for the same period number in another
            ' year are not counted.
            strSQL = "Select * from wages INNER JOIN PersonData ON Wages.Wage_PersonID = PersonData.PersonData_PersonID INNER JOIN Person On Person.PersonID = PersonData.PersonData_PersonID where Year([Start_Date])=" & glngCompanyYear & " and Wages.Processed=0 and Wage_PayPeriodNumber = " & intPeriod & " AND PersonData.PersonData_Interval ='Monthly' And Person.CompanyId=" & CompanyID & ""
            rs = getRS(strSQL, False)
        ElseIf CallInt = 1 Then
            intPeriod = gintWeeklyPeriod
            strSQL = "Select * from wages INNER JOIN PersonData ON Wages.Wage_PersonID = PersonData.PersonData_PersonID INNER JOIN Person On Person.PersonID = PersonData.PersonData_PersonID where Year([Start_Date])=" & glngCompanyYear & " and Wages.Processed=0 and Wage_PayPeriodNumber = " & intPeriod & " AND PersonData.PersonData_Interval ='Weekly' And Person.CompanyId=" & CompanyID & ""
            rs = getRS(strSQL, False)
        End If
        If rs.RecordCount = 0 Then
            strMsg = "No wages to process. Can't continue to the next period."
            ValidatePeriodEnd = False
        End If
        ' The final result is what stdMessageBox returns when given the flag and the message built
        ' above.
        ValidatePeriodEnd = stdMessageBox(ValidatePeriodEnd, strMsg, MsgBoxStyle.Information, True, False, Date.MinValue)

    End Function

    ''' <summary>
    ''' LockInt 3 means the monthly interval and 1 means weekly. The steps run in this order: audit
    ''' entry, backup, wage query, marking wages processed, optional disabling of resigned staff,
    ''' period advance, log row, reload of globals, and WageUpdated row.
    ''' </summary>
    Private Sub PeriodEnd(ByRef LockInt As Integer)
        List1.Items.Clear()
        ' The handler is installed after the list is cleared. From here on, any runtime error
        ' jumps to L1.
        On Error GoTo L1
        Dim wgForm As New frmWages
        Dim strSQL As String
        Dim rs As New ADODB.Recordset

        blnFinished = False

        DropWageUpdateTable()
        List1.Items.Add("Period End Process Begin..")
        ' Selects enabled people joined to their data and wages. The interval and company filters
        ' are appended only after the backup has been taken.
        strSQL = "SELECT Person.PersonID,PersonData.PersonData_Interval,PersonData_ResignDate, Wages.Wage_PersonID AS PersonID " & " FROM (Person INNER JOIN PersonData ON Person.PersonID = PersonData.PersonData_PersonID) INNER JOIN Wages ON PersonData.PersonData_PersonID = Wages.Wage_PersonID " & " WHERE ( ((Person.Person_Disabled)=0)) "
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        List1.Items.Add("Backing Up The Database..")
        Dim AuditMessage As String
        AuditMessage = " has started Period End run"
        AuditTrack(AuditMessage)
        ' The backup runs before any row is changed, so the copy holds the pre-close state.
        frmLogin1.TakeBackup()

        If LockInt = 3 Then
            strSQL = strSQL & " AND PersonData.PersonData_Interval = 'Monthly' AND Wages.Interval = 3 and Person.CompanyId=" & CompanyID & " "
        ElseIf LockInt = 1 Then
            strSQL = strSQL & " AND PersonData.PersonData_Interval = 'Weekly' AND Wages.Interval = 1 and Person.CompanyId=" & CompanyID & " "
        End If
        rs = getRS(strSQL, False)
        List1.Items.Add("Please wait..Period End in progress....  ")
        SleepFor(2)

        ' only when a recordset is returned
        If rs.RecordCount <> 0 Then

            ' Process this month wage transactions
            If LockInt = 3 Then
                ' A join-style UPDATE that marks every wage of this company with the current
                ' period number and interval 3 as processed. The weekly branch uses
                ' gintWeeklyPeriod and interval 1. Unlike ValidatePeriodEnd, neither branch
                ' filters by year.
                cnnDB.Execute("UPDATE WAGES SET Processed = 1 From Person Where Person.PersonID=WAGES.Wage_PersonID and Person.CompanyId=" & CompanyID & " And Wage_PayPeriodNumber = " & gintCompanyPeriod & " AND [Interval] = 3")
            Else
                cnnDB.Execute("UPDATE WAGES SET Processed = 1 From Person Where Person.PersonID=WAGES.Wage_PersonID and Person.CompanyId=" & CompanyID & " And Wage_PayPeriodNumber = " & gintWeeklyPeriod & " AND [Interval] = 1")
            End If


            Dim rs1 As ADODB.Recordset
            ' Finds enabled people of this company who have a resign date, in either interval, not
            ' only those in the interval being closed.
            rs1 = getRS("SELECT PersonID, PersonData_ResignDate FROM ( PersonData INNER JOIN Person ON person.PersonID= PersonData.PersonData_PersonID) Where (PersonData_ResignDate is not null)  And Person_disabled = 0 and Person.CompanyId=" & CompanyID & "", False)
            If rs1.RecordCount <> 0 Then


                ' Asked once. Yes disables every person returned by the query above, and No leaves
                ' them all enabled.
                If MsgBox("Would you like to disable resigned employees ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    rs1.MoveFirst()
                    Do While rs1.EOF = False

                        If IsDBNull(rs1.Fields("PersonData_ResignDate").Value) = False Then
                            cnnDB.Execute("UPDATE Person set Person_Disabled = 1 Where PersonID = " & rs1.Fields("PersonID").Value)
                        End If
                        rs1.MoveNext()
                    Loop

                End If

            End If

        End If


        ' Change Period
        If LockInt = 3 Then
            ' Example: with 12 periods, closing period 12 gives period 1 of the next year, and
            ' closing period 5 gives period 6 of the same year. The weekly branch works the same
            ' way against gintWeeklyPeriodsinYear.
            If gintCompanyPeriod >= gintCompanyPeriods Then
                intPeriod = 1
                lngyear = glngCompanyYear + 1
            Else
                intPeriod = gintCompanyPeriod + 1
                lngyear = glngCompanyYear
            End If
        ElseIf LockInt = 1 Then
            If gintWeeklyPeriod >= gintWeeklyPeriodsinYear Then
                intPeriod = 1
                lngyear = glngCompanyYear + 1
            Else
                intPeriod = gintWeeklyPeriod + 1
                lngyear = glngCompanyYear
            End If
        End If
        'intPeriod will be 1, 2, 3 ..
        'lngyear is year.

        If LockInt = 3 Then
            ' getRS is used here to execute the UPDATE, and its result is ignored. Both intervals
            ' write the shared CompanyData_Year, so a weekly rollover also moves the year seen by
            ' the monthly interval.
            getRS("UPDATE CompanyData SET CompanyData_Period = " & intPeriod & ", CompanyData_Year = " & lngyear & " Where CompanyId=" & CompanyID & "", False)
        ElseIf LockInt = 1 Then
            getRS("UPDATE CompanyData SET WeeklyPeriodNo = " & intPeriod & ", CompanyData_Year = " & lngyear & " Where CompanyId=" & CompanyID & "", False)
        End If

        If LockInt = 3 Then
            ' Logs the period just closed. It reads the old global period and year because
            ' Load_CompanyData has not yet refreshed them, so this insert must stay before that
            ' call. The date is written as yyyy/MM/dd text.
            cnnDB.Execute("INSERT INTO PERIODENDLOG(PeriodEndDate,PayInterval,Wage_PayPeriodNumber,USERID,PeriodYear)" & vbCrLf & " VALUES( '" & VB6.Format(Today, "yyyy/MM/dd") & "','Monthly'," & gintCompanyPeriod & "," & UserID & ",'" & glngCompanyYear & "')")
        ElseIf LockInt = 1 Then
            cnnDB.Execute("INSERT INTO PERIODENDLOG(PeriodEndDate,PayInterval,Wage_PayPeriodNumber,USERID,PeriodYear)" & vbCrLf & " VALUES( '" & VB6.Format(Today, "yyyy/MM/dd") & "','Weekly'," & gintWeeklyPeriod & "," & UserID & ",'" & glngCompanyYear & "')")
        End If

        ' Reloads the company globals so that later code sees the new period and year written
        ' above.
        Load_CompanyData()

        List1.Items.Add("Period End Process Complete")
        If LockInt = 3 Then
            ' GetPeriodDesc formats the new monthly period. The weekly message shows the bare week
            ' number.
            MsgBox("Period end complete." & vbCrLf & "Now in Period " & GetPeriodDesc(intPeriod, False), MsgBoxStyle.OkOnly)
        ElseIf LockInt = 1 Then
            MsgBox("Period end complete." & vbCrLf & "Now in Period Week " & intPeriod, MsgBoxStyle.OkOnly)
        End If

        ' Adds the WageUpdated row for this company only after a successful run.
        cnnDB.Execute("Insert InTo WageUpdated(CompanyId) Values(" & CompanyID & ")")
        System.Windows.Forms.Cursor.Current = Cursors.Default

        optMonthend.Enabled = True
        optweekly.Enabled = True
        ' The success path ends here. Error handling below skips these lines, so on failure the
        ' cursor, option buttons and blnFinished stay as they were.
        blnFinished = True
L0:
        Exit Sub
L1:
        ' Error 70 resumes at the statement after the failing one, so that step is skipped and the
        ' run continues. Any other error is shown and the routine exits through L0.
        If Err.Number = 70 Then
            'something is busy in the database
            Resume Next
        Else
            MsgBox(Err.Number & "-" & Err.Description)
        End If
        Resume L0
    End Sub

    ''' <summary>
    ''' Posts this person's loan additions and deductions (code 900 in AllAdd and AllSub for the
    ''' current monthly period) as LoanTran rows, each continuing from the latest balance. Only the
    ''' current row of rsAdd and rsSub is read.
    ''' </summary>
    Private Sub PeriodEndLoanCalculation(ByVal lngPerson As Integer)
        Dim rs As ADODB.Recordset
        Dim rs1 As ADODB.Recordset
        Dim rsAdd As ADODB.Recordset
        Dim rsSub As ADODB.Recordset
        Dim CurrentLoan As Double
        Dim dblLoan As Double
        Dim addadded As Double
        Dim strSQL As String
        Dim dblAddAmount As Double

        Dim LoanBalance As Double

        rs = New ADODB.Recordset
        CurrentLoan = 0
        dblLoan = 0
        addadded = 0

        'Loan Processing for this Period
        '' *********************************************************************
        '' *** For Current Period process the additions as loan repayments
        '' *** Do the processing for additions
        '' *********************************************************************

        rs1 = getRS("select * from persondata where PersonData_PersonID = " & lngPerson, False) 'Whilst there is a table point at person  id in the personal info
        ' Look for all additions for the specific employer in this period

        rsAdd = getRS("SELECT AllAdd.AddID, AllAdd.Add_WageID, AllAdd.Add_AddCode, AllAdd.Add_AddName, AllAdd.ADd_AddAmount, Wages.Wage_PayPeriodNumber " & "FROM AllAdd INNER JOIN Wages ON AllAdd.Add_WageID = Wages.WageID " & "WHERE (((AllAdd.Add_AddCode)=900) AND ((Wages.Wage_PayPeriodNumber)=" & gintCompanyPeriod & ") AND ((Wages.Wage_PersonID)=" & lngPerson & "));", False)

        ' Look for all deductions for the specific employer in this period
        rsSub = getRS("SELECT AllSub.SubID, AllSub.Sub_WageID, AllSub.Sub_SubCode, AllSub.Sub_SubName, AllSub.Sub_SubAmount, Wages.Wage_PayPeriodNumber " & "FROM AllSub INNER JOIN Wages ON AllSub.Sub_WageID = Wages.WageID " & "WHERE (((AllSub.Sub_SubCode)=900) AND ((Wages.Wage_PayPeriodNumber)=" & gintCompanyPeriod & ") AND ((Wages.Wage_PersonID)=" & lngPerson & "));", False)


        dblLoan = GetFieldValueDouble(rs1, "PersonData_Loan") 'Whilst there is a element called loan


        ' Fetches the person's most recent LoanTran row, the one with the highest LoanTranID. New
        ' rows are appended to this same recordset, so it must be opened updatable.
        strSQL = "SELECT * FROM LOANTRAN WHERE PERSONID = " & lngPerson & " AND LoanTranID = (SELECT Max(LoanTranID) from LoanTran where PersonID =" & lngPerson & ")"
        rs = getRS(strSQL, False)
        LoanBalance = 0
        ' A LoanTran row is written only when an addition exists. With no earlier transaction, the
        ' balance starts at 0.
        If rsAdd.RecordCount <> 0 Then
            With rs
                If rs.RecordCount = 0 Then
                    LoanBalance = 0
                Else
                    LoanBalance = rs.Fields("Balance").Value
                End If
                ' If there is an addition of loan enter the values as per below
                .AddNew()
                .Fields("PersonID").Value = lngPerson
                .Fields("TranTypeID").Value = 1
                .Fields("TranAmt").Value = rsAdd.Fields("Add_AddAmount").Value
                .Fields("TranDate").Value = Today
                ' Example: with a latest balance of 500 and an addition of 200, the new row has
                ' TranTypeID 1, TranAmt 200 and Balance 700.
                .Fields("Balance").Value = LoanBalance + rsAdd.Fields("Add_AddAmount").Value
                .Fields("WagePeriodNumber").Value = gintCompanyPeriod
                .Update()
                dblAddAmount = rs1.Fields("PersonData_Loan").Value + rsAdd.Fields("Add_AddAmount").Value
                strSQL = "UPDATE persondata Set PersonData_Loan = PersonData_Loan + " & dblAddAmount & "  WHERE PersonData_PersonID=" & lngPerson
                getRS(strSQL, False)
            End With
        End If

        '' *********************************************************************
        '' *** Do the processing for Deductions from Allsub
        '' *********************************************************************
        If rsSub.RecordCount <> 0 Then
            ' After an addition, the recordset is positioned on the row just added. A deduction
            ' therefore continues from that balance; for example, 700 less 150 stores TranAmt -150
            ' and Balance 550.
            With rs
                If rs.RecordCount = 0 Then
                    LoanBalance = 0
                Else
                    ' A null Balance is treated as 0 here, whereas the addition branch reads
                    ' Balance without a null check.
                    LoanBalance = IIf(IsDBNull(rs.Fields("Balance").Value), 0, rs.Fields("Balance").Value)
                End If
                ' If there is a deduction of the loan enter the values as per below
                .AddNew()
                .Fields("PersonID").Value = lngPerson
                .Fields("TranTypeID").Value = 2
                .Fields("TranAmt").Value = rsSub.Fields("Sub_SubAmount").Value * -1
                .Fields("TranDate").Value = Today
                .Fields("Balance").Value = LoanBalance - rsSub.Fields("Sub_SubAmount").Value
                ' The period number written follows the option button, while rsSub was always
                ' filtered on gintCompanyPeriod.
                If optMonthend.Checked Then
                    .Fields("WagePeriodNumber").Value = gintCompanyPeriod
                ElseIf optweekly.Checked Then
                    .Fields("WagePeriodNumber").Value = gintWeeklyPeriod
                End If
                .Update()

                dblAddAmount = rs1.Fields("PersonData_Loan").Value - rsSub.Fields("Sub_SubAmount").Value
                strSQL = "UPDATE persondata Set PersonData_Loan = PersonData_Loan + " & dblAddAmount & " WHERE PersonData_PersonID = " & lngPerson
                getRS(strSQL, False)

            End With
        End If
    End Sub

    ''' <summary>
    ''' Starts in the finished state, so blnFinished is False only while PeriodEnd is running.
    ''' </summary>
    Private Sub frmPeriodEndProgress_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        blnFinished = True
    End Sub
    Private Sub frmPeriodEndProgress_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        blnFinished = True
    End Sub
    ''' <summary>
    ''' Removes .tmp files from the root of C: and report*.mdb files from serverPath, then disables
    ''' itself so the cleanup and backup run once per enabling. Dir with no argument returns the
    ''' next match of the previous pattern.
    ''' </summary>
    Private Sub tmrBackup_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrBackup.Tick
        Dim filename As String
        Dim myObject As Object
        filename = Dir("C:\*.tmp")
        Do While filename <> ""
            myObject.DeleteFile("C:\" & filename)
            filename = Dir()
        Loop
        filename = Dir(serverPath & "report*.mdb")
        Do While filename <> ""
            myObject.DeleteFile(serverPath & "" & filename)
            filename = Dir()
        Loop
        tmrBackup.Enabled = False
        backupDatabase()
    End Sub
    ''' <summary>
    ''' Compacts the live database file into dbbackup\&lt;name&gt;.bak and copies the result back
    ''' over the live file. It first saves a .bk0 copy of the live file, which the error handler
    ''' copies back. Returns True only when every step succeeds.
    ''' </summary>
    Public Function backupDatabase() As Boolean
        Dim lSourcePath As String
        Dim lDestinationPath As String
        Dim objJet As JRO.JetEngine
        Dim lStrDatabase As String
        Dim myObject As Object
        lStrDatabase = "4Clock2"
        ' Keeps the text before the database file name, so a value such as X:\data\4Clock2.mdb
        ' becomes X:\data\. This overwrites the shared serverPath that other routines also read.
        serverPath = Split(serverPath, "4Clock2.mdb")(0)
        'if the dbbackup directory doesn't exist lets create it
        If myObject.FolderExists(serverPath & "dbbackup") Then
            ' folder exists
        Else
            ' folder doesn't exists yet
            myObject.CreateFolder(serverPath & "dbbackup")
        End If
        ' The handler is set only here, so errors while checking or creating the dbbackup folder
        ' are not routed to it.
        On Error GoTo ErrHandaler

        ' The .bk0 copy is taken before the live file is touched, so the handler always has a
        ' pre-compaction copy to fall back on.
        myObject.CopyFile(serverPath & lStrDatabase & ".mdb", serverPath & "dbbackup\" & lStrDatabase & ".bk0", True)
        If myObject.FileExists(serverPath & "dbbackup\" & lStrDatabase & ".bak") Then
            ' The old .bak is removed because JRO CompactDatabase fails when its destination file
            ' already exists.
            myObject.DeleteFile(serverPath & "dbbackup\" & lStrDatabase & ".bak", True)
        End If
        lSourcePath = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & serverPath & "" & lStrDatabase & ".mdb;User Id=DB_USER;Password=DB_PASSWORD;Jet OLEDB:System Database=" & serverPath & "Secured.mdw"
        lDestinationPath = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & serverPath & "dbbackup\" & lStrDatabase & ".bak;User Id=DB_USER;Password=DB_PASSWORD;Jet OLEDB:System Database=" & serverPath & "Secured.mdw"
        'this section compacts pay db
        objJet = New JRO.JetEngine
        objJet.CompactDatabase(lSourcePath, lDestinationPath)
        objJet = Nothing

        'if successful copy bak to pay db
        myObject.DeleteFile(serverPath & lStrDatabase & ".mdb")
        myObject.CopyFile(serverPath & "dbbackup\" & lStrDatabase & ".bak", serverPath & lStrDatabase & ".mdb", True)

        '' return with success
        backupDatabase = True
        Exit Function

ErrHandaler:
        Dim tmpFile As String
        Dim strEdited As String
        tmpFile = serverPath & "" & lStrDatabase & ".bk0"
        strEdited = serverPath & "" & lStrDatabase & ".mdb"
        ' The nonzero fail-if-exists flag means this copy does not overwrite a live .mdb that is
        ' still present.
        apiCopyFile(tmpFile, strEdited, -1)

        backupDatabase = False
    End Function
    ''' <summary>
    ''' Copies the file at serverPath to a date-stamped copy in the same folder. On failure it
    ''' offers Retry until the copy succeeds or the user cancels.
    ''' </summary>
    Public Sub backup()
        Dim FuncReturnCode, Reply, appfilename, dbfilename As Object
        Dim filename As String

        Cursor = Cursors.WaitCursor
        ' The date gives 8 digits and "4CLOCK" adds 6 characters, so Right(filename, 14) below
        ' keeps the whole name.
        filename = VB6.Format(VB6.Format(Today, "yyyymmdd"), "000000") & "4CLOCK"
        On Error GoTo ErrHand
        'change db file and location here
        dbfilename = serverPath
        appfilename = Replace(serverPath, "4Clock.mdb", "") & Strings.Right(filename, 14) & ".mdb"

        ' Fail-if-exists is 0, so a copy made earlier the same day is overwritten. A first-attempt
        ' success shows no message.
        FuncReturnCode = apiCopyFile(dbfilename, appfilename, 0)
        If FuncReturnCode = 0 Then
            Do While FuncReturnCode <> 1
                Reply = MsgBox("Back-up failed....", vbRetryCancel)
                If Reply = vbRetry Then
                    'User chose Retry.
                    FuncReturnCode = apiCopyFile(dbfilename, appfilename, 0)
                    If FuncReturnCode = 1 Then
                        MsgBox("Back-up complete !!")
                        System.Windows.Forms.Cursor.Current = Cursors.Default
                    End If
                Else
                    'User chose Cancel.
                    MsgBox("WARNING - NO BACK-UP DONE !!!!")
                    ' Forcing the code to 1 ends the retry loop after the user chooses Cancel.
                    FuncReturnCode = 1
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                End If
            Loop
        Else
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
        Err.Clear()
        Exit Sub

ErrHand:
        ' Error 70 is reported and execution resumes. Error 75, a path/file access error, is
        ' resumed silently. Any other error is reported and ends the routine.
        Select Case Err.Number
            Case 70 'permission denied
                MsgBox("Error No. > " & Err.Number & " / " & Err.Description)
                Resume Next
            Case 75
                Resume Next
            Case Else
                MsgBox("Error No. > " & Err.Number & " / " & Err.Description)
                Exit Sub
        End Select
    End Sub
    ''' <summary>
    ''' Copies a date-named database file to the company's backup folder. A null backup path skips
    ''' the copy, an empty path falls back to the application folder, and any error is swallowed by
    ''' the empty handler.
    ''' </summary>
    Public Sub saveDatabase(ByRef lDatabase As String)
        Dim myObject As Object
        Dim lDestinationPath As String

        On Error GoTo ErrHand
        Dim rs As ADODB.Recordset
        ' The backup file name comes from the last character of Company_DayEndID, taken with
        ' VBA.Right inside the Jet query.
        rs = getRS("SELECT Company.Company_BackupPath, VBA.Right([Company_DayEndID],1) AS file FROM Company Where CompanyId=" & CompanyID & ";", False)

        If IsDBNull(rs.Fields("Company_BackupPath").Value) Then
            Exit Sub
        Else
            If rs.Fields("Company_BackupPath").Value = "" Then
                lDestinationPath = VB6.GetPath()
            Else
                lDestinationPath = rs.Fields("Company_BackupPath").Value
            End If
        End If
        If Strings.Right(lDestinationPath, 1) <> "\" Then lDestinationPath = lDestinationPath & "\"
        ' Example: if Company_DayEndID ends in 3, the destination is <folder>\3.bak, and any
        ' existing file with that name is deleted first.
        lDestinationPath = lDestinationPath & rs.Fields("file").Value & ".bak"
        If myObject.FileExists(lDestinationPath) Then
            myObject.DeleteFile(lDestinationPath, True)
        End If
        ' Today is converted to text by the default date format when the source file name is
        ' built.
        myObject.CopyFile(serverPath & "" & lDatabase & Today & ".mdb", lDestinationPath, True)

        Exit Sub
ErrHand:
    End Sub

    ''' <summary>
    ''' Archives one person's additions, deductions, coin breakdown and wage row into the Monthend
    ''' tables, tagged with the period number. All inserts are in one transaction, which the handler
    ''' rolls back on error. The person ID is a Short, so it must be no greater than 32767.
    ''' </summary>
    Private Sub ProcessPeriodend(ByRef lngPersonID As Short, ByRef CallInt As Short)
        On Error GoTo ErrHandler
        Dim dblLoan As Double
        Dim intcount As Short
        Dim strname As String
        Dim intCode As Object
        Dim intid As Short
        Dim rs As New ADODB.Recordset
        Dim rs1 As New ADODB.Recordset
        Dim strSQL, strMessage As String
        If CallInt = 0 Then
            strSQL = "SELECT * FROM QRY_GET_PERSONDATA WHERE Wage_PayPeriodNumber = " & gintCompanyPeriod & " AND PersonData_PersonID = " & lngPersonID & ""
        ElseIf CallInt = 1 Then
            strSQL = "SELECT * FROM QRY_GET_PERSONDATA WHERE Wage_PayPeriodNumber = " & gintWeeklyPeriod & " AND PersonData_PersonID = " & lngPersonID & ""
        End If
        rs = getRS(strSQL, False)
        ' Nothing is written, and no transaction is opened, unless the person has data for the
        ' selected period.
        If rs.RecordCount <> 0 Then
            cnnDB.BeginTrans()
            ' The period number is read from the person's row and reused as the period tag on
            ' every insert below.
            intCode = rs.Fields("Wage_PayPeriodNumber").Value
            rs1 = getRS(" SELECT * FROM QRY_GET_ALLADDS WHERE Wage_PersonID = " & lngPersonID & " ", False)
            If rs1.RecordCount <> 0 Then
                rs1.MoveFirst()
                Do While Not rs1.EOF
                    dblLoan = rs1.Fields("Add_AddAmount").Value
                    intid = rs1.Fields("Add_AddCode").Value
                    intcount = rs1.Fields("Add_WageID").Value
                    strname = rs1.Fields("Add_AddName").Value
                    ' Single quotes in the name are doubled so that it stays inside the SQL string
                    ' literal.
                    strMessage = " INSERT INTO MonthendAllAddS(Add_WageID,Add_AddCode,Add_AddName,Add_AddAmount,PersonID,Wage_PeriodNumber) " & " VALUES(" & intcount & "," & intid & " ,'" & Replace(strname, "'", "''") & "', " & dblLoan & "," & lngPersonID & "," & intCode & ")"
                    cnnDB.Execute(strMessage)
                    rs1.MoveNext()
                Loop
            End If
            rs1 = getRS(" SELECT * FROM QRY_GET_ALLSUBS WHERE Wage_PersonID = " & rs.Fields("PersonData_PersonID").Value & " ", False)
            If rs1.RecordCount <> 0 Then
                rs1.MoveFirst()
                Do While Not rs1.EOF
                    Dim dblsubsamount As Double
                    Dim strSubName As String
                    Dim intSubcode As Short
                    Dim intSubid As Short

                    dblsubsamount = rs1.Fields("Sub_SubAmount").Value
                    strSubName = rs1.Fields("Sub_SubName").Value
                    intSubcode = rs1.Fields("Sub_SubCode").Value
                    intSubid = rs1.Fields("Sub_WageID").Value
                    strMessage = " INSERT INTO MonthendAllSubs(Sub_WageID,Sub_SubCode,Sub_SubName,Sub_SubAmount,PersonID,Wage_PeriodNumber ) " & "VALUES(" & intSubid & "," & intSubcode & " ,'" & Replace(strSubName, "'", "''") & "', " & dblsubsamount & "," & lngPersonID & " ," & intCode & ")"
                    cnnDB.Execute(strMessage)
                    rs1.MoveNext()
                Loop
            End If
            rs1 = getRS(" SELECT * FROM QRY_GET_COIN WHERE WAGE_PersonID = " & rs.Fields("PersonData_PersonID").Value & " ", False)
            If rs1.RecordCount <> 0 Then
                ' Only the current row of the coin query is archived. The listed column names must
                ' match those of MonthendCoin.
                strMessage = " INSERT INTO MonthendCoin(WageID,200,100,50,20,10,5,2,1,050,020,010,005,002,001,CoinTotal,PersonID,WagePeriodNumber ) " & "VALUES(" & rs1.Fields("WageID").Value & "," _
                    & rs1.Fields("200").Value & ", " _
                    & rs1.Fields("100").Value & ", " _
                    & rs1.Fields("50").Value & "," _
                    & rs1.Fields("20").Value & "," _
                    & rs1.Fields("10").Value & "," _
                    & "" & rs1.Fields("5").Value & "," _
                    & rs1.Fields("2").Value & "," _
                    & rs1.Fields("1").Value & ", " _
                    & rs1.Fields("050").Value & " ," _
                    & rs1.Fields("020").Value & "," _
                    & rs1.Fields("010").Value & "," _
                    & rs1.Fields("005").Value & "," _
                    & "" & rs1.Fields("002").Value & "," _
                    & rs1.Fields("001").Value & "," _
                    & rs1.Fields("CoinTotal").Value & "," _
                    & lngPersonID & ", " & intCode & ")"
                cnnDB.Execute(strMessage)
            End If
            rs1 = getRS(" SELECT * FROM QRY_GET_WAGES WHERE WAGE_PersonID = " & rs.Fields("PersonData_PersonID").Value & " ", False)
            If rs1.RecordCount <> 0 Then
                ' Only the current wage row is archived. A null WageType becomes an empty string,
                ' and the start and end dates are inserted as quoted default-format text.
                strMessage = " INSERT INTO MonthendWages(WageID,Wage_PersonID,Wage_PayPeriod,Wage_PayPeriodNumber,TotalHRS,RegHRS,HRS13,HRS15,HRS20,NSHRS,TotNetPay,TotAdd,TotSub,WageType,TotHPay,UIF,TAX,Processed,UIFTAX,HRSamount,HRS13amount,HRS15amount,HRS20amount,NSHRSamount,TotGPay,ManHRS,Start_Date,End_Date,PUBHRS1,PUBHRS2,PUBHRS1amount,PUBHRS2amount,SDL,CashPaid,BankTransfer,Interval) " _
                    & "VALUES(" & rs1.Fields("WageID").Value & "," _
                    & lngPersonID & ",'" _
                    & rs1.Fields("Wage_PayPeriod").Value & "'," _
                    & intCode & ", " _
                    & rs1.Fields("TotalHRS").Value & ", " _
                    & rs1.Fields("RegHRS").Value & ", " _
                    & rs1.Fields("Hrs13").Value & ", " _
                    & rs1.Fields("Hrs15").Value & ", " _
                    & rs1.Fields("Hrs20").Value & "," _
                    & rs1.Fields("NSHRS").Value & "," _
                    & rs1.Fields("TotNetPay").Value & ", " _
                    & rs1.Fields("ToTAdd").Value & ", " _
                    & rs1.Fields("ToTSub").Value & ",'" _
                    & Replace(IIf(IsDBNull(rs1.Fields("WageType").Value), "", rs1.Fields("WageType").Value), "'", "''") & "', " _
                    & rs1.Fields("TotHPay").Value & ", " _
                    & rs1.Fields("UIF").Value & ", " _
                    & rs1.Fields("Tax").Value & ",  " _
                    & rs1.Fields("Processed").Value & "," _
                    & " " & rs1.Fields("UIFTAX").Value & "," _
                    & rs1.Fields("HRSamount").Value & ", " _
                    & rs1.Fields("HRS13amount").Value & "," _
                    & rs1.Fields("HRS15amount").Value & "," _
                    & rs1.Fields("HRS20amount").Value & ", " _
                    & rs1.Fields("NSHRSamount").Value & "," _
                    & rs1.Fields("TotGPay").Value & "," _
                    & rs1.Fields("ManHRS").Value & ", '" _
                    & rs1.Fields("Start_Date").Value & "','" _
                    & rs1.Fields("End_date").Value & "'," _
                    & rs1.Fields("PUBHRS1").Value & ", " _
                    & rs1.Fields("PUBHRS2").Value & "," _
                    & rs1.Fields("PUBHRS1amount").Value & "," _
                    & rs1.Fields("PUBHRS2amount").Value & ", " _
                    & rs1.Fields("SDL").Value & "," _
                    & rs1.Fields("CashPaid").Value & "," _
                    & rs1.Fields("BankTransfer").Value & ", " _
                    & rs1.Fields("Interval").Value & ")"
                cnnDB.Execute(strMessage)
            End If
            ' Commits only after all four copy steps have succeeded.
            cnnDB.CommitTrans()
        End If
Exiting:
        Exit Sub
ErrHandler:
        MsgBox(Err.Number & "-" & Err.Description)
        cnnDB.RollbackTrans()
        Resume Exiting
    End Sub
    ''' <summary>
    ''' Returns True when today's full weekday name equals the stored WeeklyPayDate text. Both
    ''' Weekday and WeekdayName count from Sunday, so a weekday value of 2 yields "Monday".
    ''' </summary>
    Private Function CheckWeeklyPayDate() As Boolean
        On Error Resume Next
        Dim rstCompanyData As New ADODB.Recordset
        CheckWeeklyPayDate = False
        rstCompanyData = getRS("SELECT WeeklyPayDate FROM CompanyData Where CompanyId=" & CompanyID & "", False)
        If WeekdayName(Weekday(Today), False, FirstDayOfWeek.Sunday) = rstCompanyData.Fields("WeeklyPayDate").Value Then
            CheckWeeklyPayDate = True
        End If
    End Function
End Class
