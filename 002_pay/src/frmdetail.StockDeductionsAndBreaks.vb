' Builds Crystal reports on this form: one lists stock deductions for the current pay period, and
' five list today's clock-outs whose reason text contains a given word. Every method reads rows
' through getRS and tests RecordCount. With rows, it binds them to a report, gives the report to
' CRViewer1 and shows the form modally between two focusMdi calls. Without rows, it shows a
' message box and returns. The methods share CompanyID, CRViewer1, and, in StockDeductions and
' ForLunches, the mReport field.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports ADODB
Partial Friend Class frmdetail
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Reports wage subtraction rows with code '100' for the company's current period
    ''' (gintCompanyPeriod) in the year glngCompanyYear, matched by year(Start_date).
    ''' </summary>
    Public Sub StockDeductions()
        Dim RptObj As CrystalDecisions.CrystalReports.Engine.ReportDocument = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' The ReportDocument made on the line above is replaced here, so the cryStockDeductions
        ' instance is the one that gets bound and shown.
        RptObj = New cryStockDeductions
        Dim rsDeds, rs As ADODB.Recordset
        ' Both queries use the same joins and WHERE clause, so rsDeds has rows exactly when rs
        ' does. rsDeds selects only PersonID because only its count is used, while rs carries the
        ' columns the report prints.
        rsDeds = getRS("SELECT Person.PersonID FROM (Person INNER JOIN Wages ON Person.PersonID = Wages.Wage_PersonID) INNER JOIN WageSub ON Wages.WageID = WageSub.WageSub_WageID" & _
        " WHERE WageSub.WageSub_SubtractionCode='100' AND Wage_PayPeriodNumber = " & gintCompanyPeriod & " and year(Start_date)=" & glngCompanyYear & " And Person.CompanyId=" & CompanyID & ";", False) : rs = getRS("SELECT Person.PersonID, Person.Person_Title, Person.Person_FirstName, Person.Person_LastName, WageSub.WageSub_SubtractionCode, WageSub.WageSub_SubtractionName, WageSub.WageSub_Amount" & _
                                           " FROM (Person INNER JOIN Wages ON Person.PersonID = Wages.Wage_PersonID) INNER JOIN WageSub ON Wages.WageID = WageSub.WageSub_WageID" & _
        " WHERE WageSub.WageSub_SubtractionCode='100' and Wage_PayPeriodNumber = " & gintCompanyPeriod & " and year(Start_date)=" & glngCompanyYear & " And Person.CompanyId=" & CompanyID & ";", False)
        ' Only a positive count builds the report; zero, or -1 when ADO cannot tell the count,
        ' goes to the message.
        If rsDeds.RecordCount > 0 Then
            ' rsDeds is reused for the company row once the count test has passed, and
            ' Company_Name is read from the first returned row.
            rsDeds = getRS("SELECT Company_Name FROM Company Where CompanyId=" & CompanyID & "", False)
            ' Text objects named txtCompanyName and txtrepname must exist in Section1 of the
            ' report design for these lookups.
            CType(RptObj.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = rsDeds.Fields("Company_Name").Value
            CType(RptObj.ReportDefinition.Sections("Section1").ReportObjects("txtrepname"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "Stock deductions"
            rsDeds.MoveFirst()
            ' rs is converted to a DataSet, and that DataSet's first table feeds the report's
            ' first table.
            RptObj.Database.Tables(0).SetDataSource(RsToDataSet(rs).Tables(0))
            CRViewer1.ReportSource = RptObj
            CRViewer1.Refresh()
            Cursor.Current = System.Windows.Forms.Cursors.Default
            ' mReport keeps the report that is being shown.
            mReport = RptObj
            focusMdi()
            ' The form opens modally with frmLogin1 as owner, so the second focusMdi runs only
            ' after the dialog closes.
            ShowDialog(frmLogin1)
            focusMdi()
        Else
            MsgBox("The Report you requested has no data to display.", MsgBoxStyle.Information) : Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Lists today's Clock1 rows with Tina_LogoutCheck1 set, joined to people who are not disabled,
    ''' whose Tina_Reason1 contains "lunch". Goinghome, Fortea, ForDelivery and Forsmoking repeat
    ''' these steps with another word in the pattern and the message.
    ''' </summary>
    Function ForLunches()
        Dim RptObj As Object
        Dim rs, rsComp As Recordset
        rs = New Recordset
        rsComp = New Recordset
        rsComp = getRS("SELECT * FROM Company where CompanyID=" & CompanyID & "", False)
        RptObj.txtCompanyName.SetText(rsComp.Fields("Company_Name"))
        ' The wildcards let the word appear anywhere in the reason, so "after lunch" matches.
        rs = getRS("SELECT * FROM Clock1 INNER JOIN Person ON Clock1.PersonID = Person.PersonID WHERE ((Clock1.Tina_Date= #" & Today & "#) and (Clock1.Tina_LogoutCheck1=true) and (Person.Person_Disabled=0)and (Clock1.Tina_Reason1  like '%lunch%'))", False)
        If rs.RecordCount > 0 Then
            RptObj.Database.Tables(1).SetDataSource(rs, 3)
            RptObj.Database.SetDataSource(rs, 3)
            ' The report title comes from LabelfForRep, not a fixed string.
            RptObj.txtRepname.SetText(LabelfForRep)
            CRViewer1.ReportSource = RptObj
            mReport = RptObj
            Cursor.Current = Cursors.Default
            RptObj.VerifyOnEveryPrint = True
            focusMdi()
            ShowDialog()
            focusMdi()
        ElseIf rs.RecordCount < 1 Then
            MsgBox("There are no employees on Lunch at the moment.", MsgBoxStyle.Information) : Exit Function
        End If
    End Function
    ''' <summary>
    ''' Same steps as ForLunches with the word "home", except that mReport is not assigned here, so
    ''' it keeps whatever report it held before.
    ''' </summary>
    Function Goinghome()
        Dim RptObj As Object
        Dim rs, rsComp As Recordset
        rs = New Recordset
        rsComp = New Recordset
        rsComp = getRS("SELECT * FROM Company where CompanyID=" & CompanyID & "", False)
        RptObj.txtCompanyName.SetText(rsComp.Fields("Company_Name"))
        ' A reason such as "went home early" matches '%home%'.
        rs = getRS("SELECT * FROM Clock1 INNER JOIN Person ON Clock1.PersonID = Person.PersonID WHERE ((Clock1.Tina_Date= #" & Today & "#) and (Clock1.Tina_LogoutCheck1=true) and (Person.Person_Disabled=0) and (Clock1.Tina_Reason1 like '%home%'))", False)
        If rs.RecordCount > 0 Then
            RptObj.Database.Tables(1).SetDataSource(rs, 3)
            RptObj.Database.SetDataSource(rs, 3)
            RptObj.txtRepname.SetText(LabelfForRep)
            CRViewer1.ReportSource = RptObj
            Cursor.Current = Cursors.Default
            RptObj.VerifyOnEveryPrint = True
            focusMdi()
            ShowDialog()
            focusMdi()
        ElseIf rs.RecordCount < 1 Then
            MsgBox("There are no employees Gone Home at the moment.", MsgBoxStyle.Information) : Exit Function
        End If
    End Function
    ''' <summary>
    ''' Same steps as Goinghome with the word "tea".
    ''' </summary>
    Function Fortea()
        Dim RptObj As Object
        Dim rs, rsComp As Recordset
        rs = New Recordset
        rsComp = New Recordset
        rsComp = getRS("SELECT * FROM Company where CompanyID=" & CompanyID & "", False)
        RptObj.txtCompanyName.SetText(rsComp.Fields("Company_Name"))
        ' '%tea%' matches any reason containing those letters, so "team meeting" is listed as well
        ' as "tea break".
        rs = getRS("SELECT * FROM Clock1 INNER JOIN Person ON Clock1.PersonID = Person.PersonID WHERE ((Clock1.Tina_Date= #" & Today & "#) and (Clock1.Tina_LogoutCheck1=true) and (Person.Person_Disabled=0)and (Clock1.Tina_Reason1  like '%tea%'))", False)
        If rs.RecordCount > 0 Then
            RptObj.Database.Tables(1).SetDataSource(rs, 3)
            RptObj.Database.SetDataSource(rs, 3)
            RptObj.txtRepname.SetText(LabelfForRep)
            CRViewer1.ReportSource = RptObj
            Cursor.Current = Cursors.Default
            RptObj.VerifyOnEveryPrint = True
            focusMdi()
            ShowDialog()
            focusMdi()
        ElseIf rs.RecordCount < 1 Then
            MsgBox("There are no employees on tea time at the moment.", MsgBoxStyle.Information) : Exit Function
        End If
    End Function
    ''' <summary>
    ''' Same steps as Goinghome with the word "delivery".
    ''' </summary>
    Function ForDelivery()
        Dim RptObj As Object
        Dim rs, rsComp As Recordset
        rs = New Recordset
        rsComp = New Recordset
        rsComp = getRS("SELECT * FROM Company where CompanyID=" & CompanyID & "", False)
        RptObj.txtCompanyName.SetText(rsComp.Fields("Company_Name"))
        ' The pattern needs the full word, so a reason reading only "deliver" is not listed.
        rs = getRS("SELECT * FROM Clock1 INNER JOIN Person ON Clock1.PersonID = Person.PersonID WHERE ((Clock1.Tina_Date= #" & Today & "#) and (Clock1.Tina_LogoutCheck1=true) and (Person.Person_Disabled=0)and (Clock1.Tina_Reason1  like '%delivery%'))", False)
        If rs.RecordCount > 0 Then
            RptObj.Database.Tables(1).SetDataSource(rs, 3)
            RptObj.Database.SetDataSource(rs, 3)
            RptObj.txtRepname.SetText(LabelfForRep)
            CRViewer1.ReportSource = RptObj
            Cursor.Current = Cursors.Default
            RptObj.VerifyOnEveryPrint = True
            focusMdi()
            ShowDialog()
            focusMdi()
        ElseIf rs.RecordCount < 1 Then
            MsgBox("There are no employees that went to deliver at the moment.", MsgBoxStyle.Information) : Exit Function
        End If
    End Function
    ''' <summary>
    ''' Same steps as Goinghome with the word "smoking".
    ''' </summary>
    Function Forsmoking()
        Dim RptObj As Object
        Dim rs, rsComp As Recordset
        rs = New Recordset
        rsComp = New Recordset
        rsComp = getRS("SELECT * FROM Company where CompanyID=" & CompanyID & "", False)
        RptObj.txtCompanyName.SetText(rsComp.Fields("Company_Name"))
        ' A reason reading "smoke break" does not contain "smoking" and is not listed.
        rs = getRS("SELECT * FROM Clock1 INNER JOIN Person ON Clock1.PersonID = Person.PersonID WHERE ((Clock1.Tina_Date= #" & Today & "#) and (Clock1.Tina_LogoutCheck1=true) and (Person.Person_Disabled=0)and (Clock1.Tina_Reason1  like '%smoking%'))", False)
        If rs.RecordCount > 0 Then
            RptObj.Database.Tables(1).SetDataSource(rs, 3)
            RptObj.Database.SetDataSource(rs, 3)
            RptObj.txtRepname.SetText(LabelfForRep)
            CRViewer1.ReportSource = RptObj
            Cursor.Current = Cursors.Default
            RptObj.VerifyOnEveryPrint = True
            focusMdi()
            ShowDialog()
            focusMdi()
        ElseIf rs.RecordCount < 1 Then
            ' Reached when RecordCount is zero or -1.
            MsgBox("There are no employees that went out to Smoke at the moment.", MsgBoxStyle.Information) : Exit Function
        End If
    End Function
End Class
