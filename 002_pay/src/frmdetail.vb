' Builds the figures for one employee's tax certificate over a date range: income, fringe
' benefits, gross total and deductions, with fixed codes. PrintIRP5 first calls CreateRecordSet to
' replace the form-level recordset with a new open, disconnected one. It then runs a series of
' rsGet* queries that share one date filter and passes each result to AddRecordset as a code,
' description, annual amount and header type. Where a section has no rows, it adds a zero
' placeholder row under a fixed code.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic

Imports CrystalDecisions
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Friend Class frmdetail
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the form's fabricated recordset, which is recreated empty on every PrintIRP5 call.
    ''' </summary>
    Dim rsIRPRecordset As ADODB.Recordset
    ''' <summary>
    ''' Queries run in a fixed order so rows are added income first, then the gross figures, then
    ''' deductions.
    ''' </summary>
    Private Sub PrintIRP5(ID As String, strFrom As String, strTo As String)
        Dim rsInfo As ADODB.Recordset
        CreateRecordSet()
        rsInfo = New ADODB.Recordset
        Cursor.Current = Cursors.WaitCursor

        Dim strsearchstring As String
        Dim strFromLiteral As String = QuoteSqlLiteral(strFrom)
        Dim strToLiteral As String = QuoteSqlLiteral(strTo)
        ' A wage period counts only when both its start and end dates fall inside the range, so a
        ' period that crosses either boundary is left out. The comparison is on dates only,
        ' because casting drops the time part.
        strsearchstring = " and cast(Wages.Start_Date as date) between " & strFromLiteral & " and " & strToLiteral & " " & _
         " and cast(Wages.End_Date as date) between " & strFromLiteral & " and " & strToLiteral
        'INCOME

        rsInfo = rsGetINCOME(ID, strsearchstring)
        ' Every later section is nested here, so an employee with no income rows gets no rows at
        ' all, not even the placeholders.
        If rsInfo.RecordCount <> 0 Then
            ' Only the row at the cursor is read, since there is no loop. A null AnnualAmount
            ' becomes 0 before CDec.
            AddRecordset(CStr(rsInfo.Fields("EmpCode").Value), UCase(rsInfo.Fields("Desr").Value), CDec(IIf(IsDBNull(rsInfo.Fields("AnnualAmount").Value), 0, rsInfo.Fields("AnnualAmount").Value)), UCase(rsInfo.Fields("HeaderType").Value))
            rsInfo = rsGetFRINGEBENEFITS(ID, strsearchstring)
            If rsInfo.RecordCount <> 0 Then
                AddRecordset(CStr(rsInfo.Fields("EmpCode").Value), UCase(rsInfo.Fields("Desr").Value), CDec(IIf(IsDBNull(rsInfo.Fields("AnnualAmount").Value), 0, rsInfo.Fields("AnnualAmount").Value)), UCase(rsInfo.Fields("HeaderType").Value))
            Else
                ' The fallback keeps code 3605 present on the certificate with a zero amount.
                AddRecordset("3605", UCase("FRINGE BENEFITS"), CDec("0.00"), UCase("Income Sources"))
            End If
            rsInfo = rsGetGrossTotal(ID, strsearchstring)
            AddRecordset(CStr(rsInfo.Fields("EmpCode").Value), UCase(rsInfo.Fields("Desr").Value), CDec(IIf(IsDBNull(rsInfo.Fields("AnnualAmount").Value), 0, rsInfo.Fields("AnnualAmount").Value)), UCase(rsInfo.Fields("HeaderType").Value))
            ' Codes 3696 to 3698 are always zero and reuse the header type of the gross total row.
            AddRecordset("3696", "GROSS NON-TAXABLE INCOME", "0.00", UCase(rsInfo.Fields("HeaderType").Value))
            AddRecordset("3697", "GROSS RETIREMENT FUNDING INCOME", "0.00", UCase(rsInfo.Fields("HeaderType").Value))
            AddRecordset("3698", "GROSS NON-RETIREMENT FUNDING INCOME", "0.00", UCase(rsInfo.Fields("HeaderType").Value))
            ' Code 3699 repeats the gross total amount under a fixed code and description.
            AddRecordset("3699", "GROSS TOTAL", CDec(IIf(IsDBNull(rsInfo.Fields("AnnualAmount").Value), 0, rsInfo.Fields("AnnualAmount").Value)), UCase(rsInfo.Fields("HeaderType").Value))

            'DEDUCTIONS
            rsInfo = rsGetPension(ID, strsearchstring)
            If rsInfo.RecordCount <> 0 Then
                AddRecordset(CStr(rsInfo.Fields("EmpCode").Value), UCase(rsInfo.Fields("Desr").Value), CDec(IIf(IsDBNull(rsInfo.Fields("AnnualAmount").Value), 0, rsInfo.Fields("AnnualAmount").Value)), UCase(rsInfo.Fields("HeaderType").Value))
            Else
                ' Deduction fallbacks hard-code the "DEDUCTIONS" header instead of reading it from
                ' a query.
                AddRecordset("4001", UCase("Pension Fund Contributions"), CDec("0.00"), "DEDUCTIONS")
            End If
            rsInfo = rsGetProvident(ID, strsearchstring)
            If rsInfo.RecordCount <> 0 Then
                AddRecordset(CStr(rsInfo.Fields("EmpCode").Value), UCase(rsInfo.Fields("Desr").Value), CDec(IIf(IsDBNull(rsInfo.Fields("AnnualAmount").Value), 0, rsInfo.Fields("AnnualAmount").Value)), UCase(rsInfo.Fields("HeaderType").Value))
            Else
                AddRecordset("4003", UCase("Profident Fund Contributions"), CDec("0.00"), "DEDUCTIONS")
            End If
            rsInfo = rsGetMedicalAid(ID, strsearchstring)
            If rsInfo.RecordCount <> 0 Then
                AddRecordset(CStr(rsInfo.Fields("EmpCode").Value), UCase(rsInfo.Fields("Desr").Value), CDec(IIf(IsDBNull(rsInfo.Fields("AnnualAmount").Value), 0, rsInfo.Fields("AnnualAmount").Value)), UCase(rsInfo.Fields("HeaderType").Value))



            Else
                AddRecordset("4005", UCase("Medical AId Contributions"), CDec("0.00"), "DEDUCTIONS")
            End If
            rsInfo = rsGetTax(ID, strsearchstring)
            If rsInfo.RecordCount <> 0 Then
                ' Unlike the other deductions, tax has no zero fallback row.
                AddRecordset(CStr(rsInfo.Fields("EmpCode").Value), UCase(rsInfo.Fields("Desr").Value), CDec(IIf(IsDBNull(rsInfo.Fields("AnnualAmount").Value), 0, rsInfo.Fields("AnnualAmount").Value)), UCase(rsInfo.Fields("HeaderType").Value))
            End If
            'add empty detail
            AddRecordset("4102", "PAYE AS YOU EARN-PAYE", "0.00", UCase(rsInfo.Fields("HeaderType").Value))
            rsInfo = rsGetUIF(ID, strsearchstring)
            ' The UIF row is always filed as 4141, whatever EmpCode the query returns.
            AddRecordset("4141", UCase(rsInfo.Fields("Desr").Value), CDec(IIf(IsDBNull(rsInfo.Fields("AnnualAmount").Value), 0, rsInfo.Fields("AnnualAmount").Value)), UCase(rsInfo.Fields("HeaderType").Value))
            'add empty detail

            AddRecordset("4103", "TOTAL EMPLOYEES TAX", "0.00", UCase(rsInfo.Fields("HeaderType").Value))
        End If
    End Sub
    ''' <summary>
    ''' Doubles embedded quotes and wraps the result, so O'Brien becomes 'O''Brien'. Nothing is
    ''' treated as an empty string.
    ''' </summary>
    Private Shared Function QuoteSqlLiteral(value As String) As String
        If value Is Nothing Then value = ""
        Return "'" & value.Replace("'", "''") & "'"
    End Function
    Private Sub CreateRecordSet()
        rsIRPRecordset = New ADODB.Recordset
        With rsIRPRecordset
            ' Text fields hold up to 50 characters, and AnnualAmount uses the currency type.
            .Fields.Append("Empcode", ADODB.DataTypeEnum.adVarWChar, 50)
            .Fields.Append("Desr", ADODB.DataTypeEnum.adVarWChar, 50)
            .Fields.Append("AnnualAmount", ADODB.DataTypeEnum.adCurrency)
            .Fields.Append("HeaderType", ADODB.DataTypeEnum.adVarWChar, 50)
            ' Fields must all be appended before Open, because a fabricated recordset cannot
            ' change its columns once it is open.
            .Open()
        End With
    End Sub
End Class
