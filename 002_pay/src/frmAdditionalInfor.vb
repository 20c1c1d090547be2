' Form for entering or editing one person's visa and passport details in the VISADetails table.
' The caller sets PersonID before the form loads. Load then reads that person's rows: none puts
' the form in add mode, otherwise the first row fills the controls. Save checks three required
' text boxes, builds an INSERT or an UPDATE with embedded quotes doubled, runs it on the shared
' connection and disposes the form.
Option Strict Off
Option Explicit On
Imports ADODB
Friend Class frmAdditionalInfor
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Read by the load query, the save statement and the warning button; DisplayDataForEditing
	''' overwrites it with the stored row's value.
	''' </summary>
	Public PersonID As Integer
	''' <summary>
	''' Set on load and decides whether SaveDetails inserts a new row or updates the existing one.
	''' </summary>
	Public blnAdd As Boolean
	
	Dim rst As New ADODB.Recordset
	
    Private Sub SaveDetails()
        On Error GoTo L1

        If Validate_Renamed() = True Then
            Dim SQL As String
            If blnAdd = True Then
                SQL = " INSERT INTO VISADetails(VisaNo,VisaPersonID,VisaDesc,DocumentNo,PermitNo,Conditions,VisaDateOfIssue," & "VisaDateOfexpiry,IssuedAt,PassportDateOfIssue,PassportDateOfexpiry,Other) " & " Values ('" & SqlText(txtVisaNumber.Text) & "'," & PersonID & ", '" & SqlText(txtVisaDescription.Text) & "','" & SqlText(txtDocumentNo.Text) & "','" & SqlText(txtPermitNo.Text) & "','" & SqlText(txtConditions.Text) & "','" & dtVisaDateOfIssue.Value & "','" & dtVisaDateOfExpiry.Value & "','" & SqlText(txtIssuedAt.Text) & "','" & dtPassportDateOfIssue.Value & "','" & dtPassportDateOfExpiry.Value & "' ,'" & SqlText(txtOther.Text) & "' )"
            Else
                ' Keyed only on VisaPersonID, so every row for that person receives the same
                ' values.
                SQL = " UPDATE VISADetails set VisaNo ='" & SqlText(txtVisaNumber.Text) & "', VisaDesc ='" & SqlText(txtVisaDescription.Text) & "', " & "DocumentNo = '" & SqlText(txtDocumentNo.Text) & "',PermitNo ='" & SqlText(txtPermitNo.Text) & "'," & "Conditions='" & SqlText(txtConditions.Text) & "',VisaDateOfIssue = '" & dtVisaDateOfIssue.Value & "',VisaDateOfexpiry ='" & dtVisaDateOfExpiry.Value & "' ,IssuedAt='" & SqlText(txtIssuedAt.Text) & "', " & " PassportDateOfIssue ='" & dtPassportDateOfIssue.Value & "' ,PassportDateOfexpiry = '" & dtPassportDateOfExpiry.Value & "', Other ='" & SqlText(txtOther.Text) & "' " & " Where VisaPersonID = " & PersonID
            End If

            cnnDB.Execute(SQL)
            ' Reached only after Execute succeeds; on an error control jumps to L1, the message is
            ' shown and the form stays open.
            Me.Dispose()
        End If
L0:
        Exit Sub
L1:
        MsgBox(Err.Number & "-" & Err.Description)
        Resume L0
    End Sub

    Private Function SqlText(ByVal value As String) As String
        ' Doubles each single quote so text stays inside its SQL literal, e.g. O'Neil becomes
        ' O''Neil.
        Return Replace(value, "'", "''")
    End Function
	
    Private Function Validate_Renamed() As Boolean
        Dim blnOK As Boolean = False

        ' Checks stop at the first empty field, whose message is shown and which gets focus; when
        ' all three are filled the result is True.
        If txtVisaNumber.Text = "" Then
            MsgBox("Please Enter the Visa Number ")
            txtVisaNumber.Focus()
        ElseIf txtVisaDescription.Text = "" Then
            MsgBox(" Please Enter the Description of the VISA", MsgBoxStyle.Information)
            txtVisaDescription.Focus()
        ElseIf txtDocumentNo.Text = "" Then
            MsgBox("Please enter the document number ")
            txtDocumentNo.Focus()
        Else
            blnOK = True
        End If
        Return blnOK
    End Function
	
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        SaveDetails()
    End Sub
	
    Private Sub cmdUndo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUndo.Click
        Me.Close()
    End Sub
	
    Private Sub frmAdditionalInfor_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        rst = getRS("SELECT * FROM VISADetails WHERE VisaPersonID = " & PersonID & "", False)

        ' Both flags true means the query returned no rows.
        If rst.BOF And rst.EOF Then
            blnAdd = True
        Else
            blnAdd = False
            DisplayDataForEditing()
        End If
    End Sub

    Private Sub DisplayDataForEditing()
        ' A failing assignment is skipped and its control keeps its previous value.
        On Error Resume Next
        With rst
            txtVisaNumber.Text = .Fields("VisaNo").Value
            txtVisaDescription.Text = .Fields("VisaDesc").Value
            txtPermitNo.Text = .Fields("PermitNo").Value
            txtDocumentNo.Text = .Fields("DocumentNo").Value
            txtConditions.Text = .Fields("Conditions").Value
            dtVisaDateOfIssue.Value = .Fields("VisaDateOfIssue")
            dtVisaDateOfExpiry.Value = .Fields("VisaDateOfexpiry")
            dtPassportDateOfIssue.Value = .Fields("PassportDateOfIssue")
            dtPassportDateOfExpiry.Value = .Fields("PassportDateOfexpiry")
            ' Null IssuedAt and Other values become empty strings.
            txtIssuedAt.Text = IIf(IsDBNull(.Fields("IssuedAt").Value) = True, "", .Fields("IssuedAt").Value)
            txtOther.Text = IIf(IsDBNull(.Fields("Other").Value) = True, "", .Fields("Other").Value)
            PersonID = .Fields("VisaPersonID").Value
        End With
    End Sub

    Private Sub cmdWarning_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWarning.Click
        ' The warning list opens only for a positive PersonID.
        If PersonID > 0 Then
            frm4PAYWarningList.PersonId = PersonID
            focusMdi()
            frm4PAYWarningList.ShowDialog(frmLogin1)
            focusMdi()
        End If
    End Sub
End Class
