' Shows a report of employees who logged out today for a given reason, with one public method per
' reason keyword: customer, meeting, sick, demo, test and support. Each method reads the current
' company's name from the Company table, then joins Person to Clock1 for rows dated TODAY that
' have Tina_LogoutCheck1 set, belong to people not flagged disabled, and have Tina_Reason1
' containing the keyword. When rows come back, the recordset is bound to a report object, which is
' handed to CRViewer1, and the form opens modally. Otherwise only an information message appears.
' Option Strict Off lets the report objects, typed As Object, be called through late binding.
Option Strict Off
Option Explicit On

Partial Friend Class frmdetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists today's logouts whose reason mentions a customer. The function declares no return type
    ''' and has no Return, so it yields Nothing, and callers rely only on its side effects.
    ''' </summary>
    Public Function ForCustomer()
        Dim rsClock As ADODB.Recordset
        Dim rsCompany As ADODB.Recordset
        Dim DtaReptCust As Object
        rsClock = New ADODB.Recordset
        rsCompany = New ADODB.Recordset
        ' The company name is set on the report heading before the clock query runs, so the
        ' heading is filled even when no rows are found.
        rsCompany = modRecordSet.getRS("SELECT * FROM Company where CompanyID=" & CompanyID & "", False)
        DtaReptCust.txtCompanyName.SetText(rsCompany.Fields("Company_Name"))
        ' The #...# delimiters make TODAY a Jet/Access date literal. The LIKE pattern matches the
        ' keyword anywhere in the reason, so "Customer visit" and "at customer" both qualify.
        rsClock = modRecordSet.getRS("SELECT * FROM Person INNER JOIN Clock1 ON Person.PersonID = Clock1.PersonID WHERE ((Clock1.Tina_Date= #" & TODAY & "#) and (Clock1.Tina_LogoutCheck1=true) and (Person.Person_Disabled=0)and (Clock1.Tina_Reason1  like '%customer%'))", False)

        If rsClock.RecordCount > 0 Then
            ' The first report table and the report database are both bound to the same clock
            ' recordset.
            DtaReptCust.Database.Tables(1).SetDataSource(rsClock, 3)
            DtaReptCust.Database.SetDataSource(rsClock, 3)
            DtaReptCust.txtRepname.SetText(modRecordSet.LabelfForRep)
            CRViewer1.ReportSource = DtaReptCust

            ' Resets the wait cursor before the viewer appears.
            System.Windows.Forms.Cursor.Current = Cursors.Default
            DtaReptCust.VerifyOnEveryPrint = True
            focusMdi()
            ' ShowDialog is modal, so the method returns only after the user closes the viewer.
            Me.ShowDialog()
            focusMdi()
        ElseIf rsClock.RecordCount < 1 Then
            MsgBox("There are no employees that went to a Customer at the moment.", MsgBoxStyle.Information)
        End If
    End Function
    ''' <summary>
    ''' Same flow as ForCustomer with the keyword meeting. The join is written Clock1-first, but an
    ''' inner join returns the same rows in either order.
    ''' </summary>
    Public Function Meeting()
        Dim rsClock As ADODB.Recordset
        Dim rsCompany As ADODB.Recordset
        Dim DtaReptMeet As Object
        rsClock = New ADODB.Recordset
        rsCompany = New ADODB.Recordset
        rsCompany = modRecordSet.getRS("SELECT * FROM Company where CompanyID=" & CompanyID & "", False)
        DtaReptMeet.txtCompanyName.SetText(rsCompany.Fields("Company_Name"))

        ' Only rows for the current TODAY value count. A logout from an earlier date is not
        ' listed, even if it is still open.
        rsClock = modRecordSet.getRS("SELECT * FROM Clock1 INNER JOIN Person ON Clock1.PersonID = Person.PersonID WHERE ((Clock1.Tina_Date= #" & TODAY & "#) and (Clock1.Tina_LogoutCheck1=true) and (Person.Person_Disabled=0)and (Clock1.Tina_Reason1  like '%meeting%'))", False)

        If rsClock.RecordCount > 0 Then
            DtaReptMeet.Database.Tables(1).SetDataSource(rsClock, 3)
            DtaReptMeet.Database.SetDataSource(rsClock, 3)
            DtaReptMeet.txtRepname.SetText(modRecordSet.LabelfForRep)
            CRViewer1.ReportSource = DtaReptMeet

            System.Windows.Forms.Cursor.Current = Cursors.Default
            DtaReptMeet.VerifyOnEveryPrint = True
            focusMdi()
            Me.ShowDialog()
            focusMdi()
        ElseIf rsClock.RecordCount < 1 Then
            MsgBox("There are no employees gone to a meeting at the moment.", MsgBoxStyle.Information)
        End If
    End Function
    ''' <summary>
    ''' Same flow with the keyword sick, for staff who logged out ill today.
    ''' </summary>
    Public Function ForSick()
        Dim rsClock As ADODB.Recordset
        Dim rsCompany As ADODB.Recordset
        Dim DtaReptSick As Object
        rsClock = New ADODB.Recordset
        rsCompany = New ADODB.Recordset
        rsCompany = modRecordSet.getRS("SELECT * FROM Company where CompanyID=" & CompanyID & "", False)
        DtaReptSick.txtCompanyName.SetText(rsCompany.Fields("Company_Name"))

        ' A reason such as "sick leave" or "home sick" matches, because the pattern has wildcards
        ' on both sides.
        rsClock = modRecordSet.getRS("SELECT * FROM Clock1 INNER JOIN Person ON Clock1.PersonID = Person.PersonID WHERE ((Clock1.Tina_Date= #" & TODAY & "#) and (Clock1.Tina_LogoutCheck1=true) and (Person.Person_Disabled=0)and (Clock1.Tina_Reason1  like '%sick%'))", False)

        If rsClock.RecordCount > 0 Then
            DtaReptSick.Database.Tables(1).SetDataSource(rsClock, 3)
            DtaReptSick.Database.SetDataSource(rsClock, 3)
            DtaReptSick.txtRepname.SetText(modRecordSet.LabelfForRep)
            CRViewer1.ReportSource = DtaReptSick

            System.Windows.Forms.Cursor.Current = Cursors.Default
            DtaReptSick.VerifyOnEveryPrint = True
            focusMdi()
            Me.ShowDialog()
            focusMdi()
        ElseIf rsClock.RecordCount < 1 Then
            MsgBox("There are no employees that are out sick at the moment.", MsgBoxStyle.Information)
        End If
    End Function
    ''' <summary>
    ''' Same flow with the keyword demo.
    ''' </summary>
    Public Function ForDemo()
        Dim rsClock As ADODB.Recordset
        Dim rsCompany As ADODB.Recordset
        Dim DtaReptDemo As Object
        rsClock = New ADODB.Recordset
        rsCompany = New ADODB.Recordset
        rsCompany = modRecordSet.getRS("SELECT * FROM Company where CompanyID=" & CompanyID & "", False)
        DtaReptDemo.txtCompanyName.SetText(rsCompany.Fields("Company_Name"))

        rsClock = modRecordSet.getRS("SELECT * FROM Clock1 INNER JOIN Person ON Clock1.PersonID = Person.PersonID WHERE ((Clock1.Tina_Date= #" & TODAY & "#) and (Clock1.Tina_LogoutCheck1=true) and (Person.Person_Disabled=0)and (Clock1.Tina_Reason1  like '%demo%'))", False)

        If rsClock.RecordCount > 0 Then
            ' The recordset is bound only when it has at least one row.
            DtaReptDemo.Database.Tables(1).SetDataSource(rsClock, 3)
            DtaReptDemo.Database.SetDataSource(rsClock, 3)
            DtaReptDemo.txtRepname.SetText(modRecordSet.LabelfForRep)
            CRViewer1.ReportSource = DtaReptDemo

            System.Windows.Forms.Cursor.Current = Cursors.Default
            DtaReptDemo.VerifyOnEveryPrint = True
            focusMdi()
            Me.ShowDialog()
            focusMdi()
        ElseIf rsClock.RecordCount < 1 Then
            MsgBox("There are no employees that are out doing demo at the moment.", MsgBoxStyle.Information)
        End If
    End Function
    ''' <summary>
    ''' Same flow with the keyword test. Because the match is a substring, reasons like "retest" are
    ''' also included.
    ''' </summary>
    Public Function Fortest()
        Dim rsClock As ADODB.Recordset
        Dim rsCompany As ADODB.Recordset
        Dim dtaReptTest As Object
        rsClock = New ADODB.Recordset
        rsCompany = New ADODB.Recordset
        rsCompany = modRecordSet.getRS("SELECT * FROM Company where CompanyID=" & CompanyID & "", False)
        dtaReptTest.txtCompanyName.SetText(rsCompany.Fields("Company_Name"))

        rsClock = modRecordSet.getRS("SELECT * FROM Clock1 INNER JOIN Person ON Clock1.PersonID = Person.PersonID WHERE ((Clock1.Tina_Date= #" & TODAY & "#) and (Clock1.Tina_LogoutCheck1=true) and (Person.Person_Disabled=0)and (Clock1.Tina_Reason1  like '%test%'))", False)

        If rsClock.RecordCount > 0 Then
            dtaReptTest.Database.Tables(1).SetDataSource(rsClock, 3)
            dtaReptTest.Database.SetDataSource(rsClock, 3)
            dtaReptTest.txtRepname.SetText(modRecordSet.LabelfForRep)
            ' Assigning ReportSource is the step that lets CRViewer1 render the filled report.
            CRViewer1.ReportSource = dtaReptTest

            System.Windows.Forms.Cursor.Current = Cursors.Default
            dtaReptTest.VerifyOnEveryPrint = True
            focusMdi()
            Me.ShowDialog()
            focusMdi()
        ElseIf rsClock.RecordCount < 1 Then
            MsgBox("There are no employees on test at the moment.", MsgBoxStyle.Information)
        End If
    End Function

    ''' <summary>
    ''' Same flow with the keyword support.
    ''' </summary>
    Public Function ForSupport()
        Dim rsClock As ADODB.Recordset
        Dim rsCompany As ADODB.Recordset
        Dim DtaReptSupp As Object
        rsClock = New ADODB.Recordset
        rsCompany = New ADODB.Recordset
        rsCompany = modRecordSet.getRS("SELECT * FROM Company where CompanyID=" & CompanyID & "", False)
        DtaReptSupp.txtCompanyName.SetText(rsCompany.Fields("Company_Name"))

        ' Disabled people are left out by the Person_Disabled=0 test, even when they have a
        ' matching clock row.
        rsClock = modRecordSet.getRS("SELECT * FROM Clock1 INNER JOIN Person ON Clock1.PersonID = Person.PersonID WHERE ((Clock1.Tina_Date= #" & TODAY & "#) and (Clock1.Tina_LogoutCheck1=true) and (Person.Person_Disabled=0)and (Clock1.Tina_Reason1  like '%support%'))", False)

        If rsClock.RecordCount > 0 Then
            DtaReptSupp.Database.Tables(1).SetDataSource(rsClock, 3)
            DtaReptSupp.Database.SetDataSource(rsClock, 3)
            DtaReptSupp.txtRepname.SetText(modRecordSet.LabelfForRep)
            CRViewer1.ReportSource = DtaReptSupp

            System.Windows.Forms.Cursor.Current = Cursors.Default
            DtaReptSupp.VerifyOnEveryPrint = True
            focusMdi()
            Me.ShowDialog()
            focusMdi()
        ElseIf rsClock.RecordCount < 1 Then
            ' Shown when no matching logout is found for today.
            MsgBox("There are no employees on support call at the moment.", MsgBoxStyle.Information)
        End If
    End Function
End Class
