' Builds the wage-period report screen. It loads the company row, the employees (Person joined to
' PersonData), and the AllAdd and AllSub rows through getRS. It then chooses one of four report
' branches based on which of the addition and subtraction sets are empty, hands that report to
' CRViewer1, and shows this form modally.
Imports System.Data.SqlClient
Imports ADODB
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Friend Class frmdetail
    Inherits System.Windows.Forms.Form

    Public Function WP() As Object
        ' Any failing statement is skipped and execution continues, so later steps still run after
        ' a failed query or assignment.
        On Error Resume Next
        Dim objrpt As Object
        Dim report As Object
        Dim report1 As Object
        Dim report2 As Object
        Dim report3 As Object
        Dim rsco As New Recordset
        Dim rsAdd As Recordset
        Dim rsp As Recordset
        Dim rsSub As Recordset
        Dim rst As New Recordset

        rsp = New Recordset
        Cursor.Current = Cursors.WaitCursor

        rsco = getRS("SELECT * FROM Company where CompanyID=" & CompanyID & "", False)


        report.txtCompanyName.SetText(rsco("Company_Name"))

        ' The inner join keeps only people who have a PersonData row, so the count tested below
        ' covers employees with payroll data only.
        rsp = getRS("SELECT Person.PersonID, Person.Person_Title, Person.Person_FirstName, Person.Person_LastName, Person.Person_Position, PersonData.PersonData_Sex, PersonData.PersonData_Race, " & _
                    "PersonData.PersonData_RaceCode, PersonData.PersonData_MStatus, PersonData.PersonData_MStatusCode, " & _
                    "PersonData.PersonData_Loan, PersonData.PersonData_SickLeave, PersonData.PersonData_Leave, PersonData.PersonData_Children, PersonData.PersonData_Department, PersonData.PersonData_DepartmentC, " & _
                    "PersonData.PersonData_Salary FROM Person INNER JOIN PersonData ON Person.PersonID = PersonData.PersonData_PersonID;", False)


        rsAdd = getRS("select * from AllAdd", False)
        rsSub = getRS("select * from AllSub", False)

        ' With no employee rows the function exits before the viewer or form is touched.
        If rsp.RecordCount = 0 Then
            MsgBox("No data to display", MsgBoxStyle.Information)
            Exit Function

        ElseIf rsAdd.RecordCount = 0 And rsSub.RecordCount = 0 Then 'no sub, no add

            report1 = objrpt
            ' Asks the Crystal engine to verify against the database before each print.
            report1.VerifyOnEveryPrint = True
            CRViewer1.ReportSource = report1


        ElseIf rsAdd.RecordCount = 0 Then 'with sub, no add

            report2 = objrpt
            report2.VerifyOnEveryPrint = True
            CRViewer1.ReportSource = report2


        ElseIf rsSub.RecordCount = 0 Then   'no sub, with add

            report3 = objrpt
            report3.VerifyOnEveryPrint = True
            CRViewer1.ReportSource = report3


        Else    'with sub, with add

            report = objrpt
            report.VerifyOnEveryPrint = True
            CRViewer1.ReportSource = report


        End If

        Me.Text = "Wages Period Update"
        Cursor.Current = Cursors.Default
        focusMdi()
        ' ShowDialog blocks until the form closes, and focusMdi runs again after it returns.
        Me.ShowDialog()
        focusMdi()
    End Function
End Class
