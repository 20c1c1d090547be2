' Builds Crystal Reports detail views for a payroll details form, lets the user print the report
' or email it as a PDF, and defines an in-memory ADO recordset for loan transaction rows.
' Forcollection and ForReasons each read the company row and the matching Clock1 rows, bind them
' to a report, and show the form modally; ForReasons also stores its report in mReport. The print
' and email handlers act on mReport, so a report must have been assigned to it before either
' button is used. CreateRS must run before AddRs, because AddRs appends rows to the recordset that
' CreateRS opens.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Imports System.Net.Mail
Imports _CYRETIACommon

Friend Partial Class frmdetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Disconnected recordset shared by CreateRS, which defines and opens it, and AddRs, which
    ''' appends rows to it.
    ''' </summary>
    Private rsTLoan As ADODB.Recordset
    ''' <summary>
    ''' Shows today's clock-outs whose reason contains "col", limited to employees who are not
    ''' disabled. If no row matches, only a message box appears and the form is not shown.
    ''' </summary>
    Public Function Forcollection()


        Dim clock As New ADODB.Recordset
        Dim dclock As ADODB.Recordset
        Dim c2 As Object
        dclock = New ADODB.Recordset
        dclock = getRS("SELECT * FROM Company where CompanyID=" & CompanyID & "", False)
        c2.txtCompanyName.SetText(dclock.Fields("Company_Name"))
        ' The date goes into a # literal, so only today's clock rows match; the LIKE pattern
        ' '%col%' matches any reason that contains "col".
        clock = getRS("SELECT * FROM Clock1 INNER JOIN Person ON Clock1.PersonID = Person.PersonID WHERE ((Clock1.Tina_Date= #" & Today & "#) and (Clock1.Tina_LogoutCheck1=true) and (Person.Person_Disabled=0)and (Clock1.Tina_Reason1  like '%col%'))", False)
        If clock.RecordCount > 0 Then
            c2.Database.Tables(1).SetDataSource(clock, 3)
            c2.Database.SetDataSource(clock, 3)
            c2.txtRepname.SetText(LabelfForRep)
            CRViewer1.ReportSource = c2
            Cursor.Current = Cursors.Default
            c2.VerifyOnEveryPrint = True
            ' focusMdi runs before and after the modal ShowDialog, so focus is handled both when
            ' the report opens and when it closes.
            focusMdi()
            Me.ShowDialog()
            focusMdi()

        ElseIf clock.RecordCount < 1 Then

            MsgBox("There are no employees that went to collect at the moment.", MsgBoxStyle.Information)
        End If
    End Function
    ''' <summary>
    ''' Lists logged-out clock rows whose reason exactly equals Res. The report gets two tables: the
    ''' matching Clock1 rows, and every person who is not disabled.
    ''' </summary>
    Public Function ForReasons(ByRef Res As String)

        Dim cr As New crydetailsreportlunch
        Dim clock1 As New ADODB.Recordset
        Dim dclock As ADODB.Recordset
        Dim p As ADODB.Recordset
        dclock = New ADODB.Recordset
        dclock = getRS("SELECT * FROM Company where CompanyID=" & CompanyID & "", False)
        CType(cr.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = dclock.Fields("Company_Name").Value
        ' Single quotes are doubled so the reason can sit inside the SQL string literal; for
        ' example Doctor's visit becomes Doctor''s visit.
        clock1 = getRS1("SELECT * FROM Clock1  WHERE  Clock1.Tina_LogoutCheck1=1 and Clock1.Tina_Reason1 = '" & Replace(Res, "'", "''") & "'")
        p = getRS1("Select * from Person where Person.Person_Disabled=0")

        If clock1.RecordCount > 0 Then
            ' Table 0 takes the clock rows and table 1 takes the person rows, both turned into
            ' DataSets first; this order must match the tables in the report design.
            cr.Database.Tables(0).SetDataSource(RsToDataSet(clock1))
            cr.Database.Tables(1).SetDataSource(RsToDataSet(p))
            CType(cr.ReportDefinition.Sections("Section1").ReportObjects("txtRepname"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "Logged Out Employees"
            Me.CRViewer1.ReportSource = cr
            ' Saving the report in mReport lets btnPrint_Click and btnEmail_Click act on the
            ' report that is shown now.
            mReport = cr
            Cursor.Current = Cursors.Default
            focusMdi()
            Me.ShowDialog()
            focusMdi()
        ElseIf clock1.RecordCount = 0 Then
            MsgBox("There are no records to be shown. ", MsgBoxStyle.Information)
        End If


    End Function
    Public Sub PrintReport()

    End Sub
    ''' <summary>
    ''' Defines ten fields on a new client-side recordset and opens it empty. Only the local
    ''' reference is cleared afterwards, so rsTLoan stays open for AddRs.
    ''' </summary>
    Private Sub CreateRS()

        rsTLoan = New ADODB.Recordset
        Dim tRs As ADODB.Recordset

        tRs = rsTLoan

        '   *********************************
        tRs.Fields.Append("TranDate", ADODB.DataTypeEnum.adDate, 50, ADODB.FieldAttributeEnum.adFldUnspecified)
        tRs.Fields.Append("TranAmt", ADODB.DataTypeEnum.adDouble, 0, ADODB.FieldAttributeEnum.adFldUnspecified)
        tRs.Fields.Append("TranType", ADODB.DataTypeEnum.adVarChar, 50, ADODB.FieldAttributeEnum.adFldUnspecified)
        tRs.Fields.Append("Balance", ADODB.DataTypeEnum.adDouble, 0, ADODB.FieldAttributeEnum.adFldUnspecified)
        tRs.Fields.Append("PersonID", ADODB.DataTypeEnum.adInteger, 0, ADODB.FieldAttributeEnum.adFldUnspecified)
        tRs.Fields.Append("Person_FirstName", ADODB.DataTypeEnum.adVarChar, 50, ADODB.FieldAttributeEnum.adFldUnspecified)
        tRs.Fields.Append("Person_LastName", ADODB.DataTypeEnum.adVarChar, 50, ADODB.FieldAttributeEnum.adFldUnspecified)
        tRs.Fields.Append("Company_Name", ADODB.DataTypeEnum.adVarChar, 50, ADODB.FieldAttributeEnum.adFldUnspecified)
        tRs.Fields.Append("Company_PhysicalAddress", ADODB.DataTypeEnum.adVarChar, 50, ADODB.FieldAttributeEnum.adFldUnspecified)
        tRs.Fields.Append("Company_Telephone", ADODB.DataTypeEnum.adVarChar, 50, ADODB.FieldAttributeEnum.adFldUnspecified)
        '   **************************************************************
        tRs.Open()
        tRs = Nothing
    End Sub
    ''' <summary>
    ''' Adds one row to rsTLoan and commits it with Update. TranDate is not passed in; it comes from
    ''' GetEndDate for the given interval and wage period number.
    ''' </summary>
    Private Sub AddRs(ByRef TranType As String, ByRef Balance As Decimal, ByRef TranAmt As Decimal, ByRef PersonID As Integer, _
                      ByRef Person_FirstName As String, ByRef Person_Lastname As String, ByRef Company_Name As String, ByRef Interval As String, ByRef WagePeriodNumber As Short, ByRef Company_PhysicalAddress As String, ByRef company_telephone As String)

        Dim tRs As ADODB.Recordset
        tRs = Me.rsTLoan
        tRs.AddNew()
        '   ************************************************************
        tRs.Fields("TranDate").Value = GetEndDate(Interval, WagePeriodNumber)
        tRs.Fields("TranAmt").Value = TranAmt
        tRs.Fields("TranType").Value = TranType
        tRs.Fields("Balance").Value = Balance
        tRs.Fields("PersonID").Value = PersonID
        tRs.Fields("Person_FirstName").Value = Person_FirstName
        tRs.Fields("Person_Lastname").Value = Person_Lastname
        tRs.Fields("Company_Name").Value = Company_Name
        tRs.Fields("Company_PhysicalAddress").Value = Company_PhysicalAddress
        tRs.Fields("company_telephone").Value = company_telephone
        tRs.Update()
        tRs = Nothing

    End Sub
    ''' <summary>
    ''' Exports mReport to a PDF and emails it to the address stored in btnEmail.Tag. A blank
    ''' address stops the process before any file is written, and every failure ends in a message
    ''' box, not an exception.
    ''' </summary>
    Private Sub btnEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmail.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim s_toEmail As String
            Dim s_filename As String
            Dim subject As String
            s_toEmail = btnEmail.Tag

            If Not IO.Directory.Exists("C:\DALRAZO\Email\") Then
                IO.Directory.CreateDirectory("C:\DALRAZO\Email\")
            End If


            If Trim(s_toEmail) <> "" Then
                ' The file name joins btnPrint.Tag with a dd-MM-yyyy_hh-mm-ss_tt timestamp, so
                ' each export gets its own name down to the second.
                s_filename = "C:\DALRAZO\Email\" & btnPrint.Tag & "_" & Date.Now.ToString("dd-MM-yyyy_hh-mm-ss_tt") & ".pdf"
                ' Removes *, @, %, $, double quotes and then spaces from the whole path; for
                ' example a tag of Pay Slip* gives PaySlip_ followed by the timestamp.
                s_filename = Replace(Replace(Replace(Replace(Replace(s_filename, "*", ""), "@", ""), "%", ""), "$", ""), """", "")
                s_filename = Replace(s_filename, " ", "")


                Try

                    ' The subject prefix depends on the form caption. SendMail then appends the
                    ' company name and " is attached.".
                    If Me.Text = "IRP5 FORM" Then
                        subject = "Your IRP5 from "
                    ElseIf Me.Text = "Wages Period Update" Then
                        subject = "Your Wage slip from "
                    End If
                    mReport.ExportToDisk(ExportFormatType.PortableDocFormat, s_filename)

                    ' 5000 is passed through as the Timeout argument of the helper's send call.
                    If SendMail(s_toEmail, s_filename, subject, 5000) Then
                        MsgBox("Email Sent successfully to : " & s_toEmail)
                    Else
                        Cursor.Current = Cursors.Default
                        MsgBox("Error while sending email", MsgBoxStyle.Information)
                    End If
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MsgBox("Error while sending email", MsgBoxStyle.Information)
                End Try

            Else
                MsgBox("Email Address not found...")
            End If

        Catch ex As Exception
            MsgBox("Error while sending email", MsgBoxStyle.Information)
            Cursor.Current = Cursors.Default

        End Try


    End Sub
    ''' <summary>
    ''' Reads the company name and sender address from the current company's row, then sends one
    ''' attachment through EmailHelper. Any exception, whether from the query or the send, is turned
    ''' into a False return.
    ''' </summary>
    Public Function SendMail(ByVal ToEmail As String, ByVal AttachmentPath As String, ByVal Subject As String, ByVal Timeout As Integer) As Boolean
        Try
            Dim smtp As New System.Net.Mail.SmtpClient
            Dim mail As New System.Net.Mail.MailMessage
            Dim s_FromEmail As String
            Dim s_companyName As String
            Dim email As New EmailHelper
            Dim rs As New ADODB.Recordset

            rs = getRS("Select Company_Name, Company_Email from company Where CompanyID=" & CompanyID & "", False)
            s_companyName = rs.Fields("Company_Name").Value
            s_FromEmail = rs.Fields("Company_Email").Value

            ' The body text is Subject, then the company name, then " is attached.".
            Return email.SendMailOneAttachment_PAY(ToEmail, s_FromEmail, s_companyName, AttachmentPath, Subject & s_companyName & " is attached.", _
                                               "Processed by CYRETIA - www.vendor.example", _
                                               Timeout)
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Fills the print dialog with the report's page range, then prints the chosen range once for
    ''' each copy requested. Errors are handled by the LocalError block at the end.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        On Error GoTo LocalError

        Dim lLoop As Integer
        System.Windows.Forms.Application.DoEvents()

        With cdbPrinterPrint
            .PrinterSettings.MinimumPage = 1
            ' Moving to the last page makes GetCurrentPageNumber return the page count; for a
            ' 7-page report this sets MaximumPage and ToPage to 7. ShowFirstPage then sets
            ' FromPage to 1.
            CRViewer1.ShowLastPage()
            System.Windows.Forms.Application.DoEvents()
            .PrinterSettings.MaximumPage = CRViewer1.GetCurrentPageNumber
            System.Windows.Forms.Application.DoEvents()
            .PrinterSettings.ToPage = CRViewer1.GetCurrentPageNumber
            CRViewer1.ShowFirstPage()
            .PrinterSettings.FromPage = CRViewer1.GetCurrentPageNumber
            System.Windows.Forms.Application.DoEvents()
            If .ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        End With
        System.Windows.Forms.Application.DoEvents()
        mReport.PrintOptions.PrinterName = cdbPrinterPrint.PrinterSettings.PrinterName
        ' Each copy is printed with its own PrintToPrinter call. From the second copy on, the
        ' report title gets the copy number as a suffix; copy 2 gets the caption followed by _2.
        For lLoop = 1 To cdbPrinterPrint.PrinterSettings.Copies
            If lLoop > 1 Then
                mReport.SummaryInfo.ReportTitle = Me.Text & "_" & lLoop
            End If
            mReport.PrintToPrinter(0, False, cdbPrinterPrint.PrinterSettings.FromPage, cdbPrinterPrint.PrinterSettings.ToPage)
        Next lLoop
        System.Windows.Forms.Application.DoEvents()
        'Reset to 1 for next time
        cdbPrinterPrint.PrinterSettings.Copies = 1
        cmdPrint.Focus()
        Exit Sub

LocalError:
        ' These codes and any message containing "Cancel" end the sub with no message shown.
        If Err.Number = 2 Then
            'Let them go
        ElseIf Err.Number = 32755 Then
            'Pressed Cancel
        ElseIf InStr(1, Err.Description, "Cancel") Then
            'Rubbish!
        Else
            ' Any other error is reported to the user and printing stops.
            MsgBox("Error while printing: " & Err.Description, MsgBoxStyle.Information)
        End If
    End Sub

End Class
