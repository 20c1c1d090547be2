' Adds or edits one row of the Subtraction table. The caller sets SubtractionID (and blnAdd and
' CallInt) before showing the form. On load the two lookup combos are filled, and when the ID is
' positive the fields are copied from that row. Saving validates the fields, checks that the code
' is unique, writes the row through an ADODB recordset, refreshes the earnings and deduction list
' for some callers, then returns focus to frmLogin1 and disposes the form. Closing or undoing does
' the same return without saving.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Friend Class frmSubtractionEdit
    Inherits System.Windows.Forms.Form

    Public CallInt As Integer
    Public SubtractionID As Integer
    Public SubtractionCode As String
    Public blnAdd As Boolean
    ''' <summary>
    ''' Save handler, wired to cmdExit's Click. When SubtractionID is 0 the query returns no rows,
    ''' so a new row is added with Visible and Editable set to 1 and the current CompanyID.
    ''' </summary>
    Private Sub cmd_Add_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        On Error GoTo Err_Renamed

        Dim RS As New ADODB.Recordset

        If Valid() = True Then
            RS = getRS("Select * from Subtraction Where SubtractionID = " & SubtractionID, False)
            If RS.RecordCount = 0 Then
                RS.AddNew()
                RS.Fields("Visible").Value = 1
                RS.Fields("Editable").Value = 1
                RS.Fields("CompanyID").Value = CompanyID
            End If
            RS.Fields("Subtraction_Name").Value = txtName.Text
            ' For codes 900, 051, 052, 088 and 100 the code and deduction type are not written and
            ' uniqueness is not checked. Any other code that duplicates an existing one exits
            ' before Update.
            If (SubtractionCode <> "900") And (SubtractionCode <> "051") And (SubtractionCode <> "052") And (SubtractionCode <> "088") And (SubtractionCode <> "100") Then
                If CheckCode() Then
                    MsgBox("This code already exists", MsgBoxStyle.Information)
                    txtCode.Focus()
                    Exit Sub
                End If
                RS.Fields("DeductionTypeID").Value = cboDeductionType.BoundText
                RS.Fields("Subtraction_Code").Value = txtCode.Text
            End If

            RS.Fields("PercAmountID").Value = cboPercAmount.BoundText
            RS.Fields("Active").Value = chkActive.CheckState
            RS.Update()

            ' The fields and the ID are reset so that any later save on this instance is treated
            ' as a new row.
            txtName.Text = ""
            txtCode.Text = ""
            cboPercAmount.CtlText = ""
            cboDeductionType.defText = ""
            chkActive.CheckState = System.Windows.Forms.CheckState.Checked

            SubtractionCode = ""
            SubtractionID = 0
            ' Only callers marked with CallInt 4 or 6 get their list view reloaded.
            If (CallInt = 4) Or (CallInt = 6) Then
                frmEarningsDeductionList.LoadListView()
            End If

            frmLogin1.Activate()
            frmLogin1.Focus()

            Me.Dispose()
        End If
Exit_Renamed:
        Exit Sub
' Any runtime error shows its number and description, and the rest of the save is skipped.
Err_Renamed:
        MsgBox(Err.Number & "-" & Err.Description)
        Resume Exit_Renamed
    End Sub

    ''' <summary>
    ''' This must run before Load assigns BoundText, so that the stored IDs can match rows in the
    ''' combos.
    ''' </summary>
    Public Sub LoadCombo()
        Dim RS As New ADODB.Recordset

        RS = getRS("SELECT * FROM PERCAMOUNTS", False)
        cboPercAmount.RowSource = RS
        RS = getRS("SELECT * FROM DEDUCTIONTYPES", False)
        cboDeductionType.RowSource = RS


    End Sub

    Private Sub frmSubtractionEdit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim RS As ADODB.Recordset

        LoadCombo()


        ' An ID of zero or less leaves the form blank for a new entry. blnAdd is cleared only when
        ' the row is found, and otherwise keeps the caller's value.
        If SubtractionID > 0 Then
            RS = getRS("SELECT * FROM Subtraction WHERE SubtractionID = " & SubtractionID, False)
            If RS.RecordCount <> 0 Then
                SubtractionID = SubtractionID
                SubtractionCode = RS.Fields("Subtraction_Code").Value
                txtCode.Text = RS.Fields("Subtraction_Code").Value
                txtName.Text = RS.Fields("Subtraction_Name").Value
                cboPercAmount.BoundText = RS.Fields("PercAmountID").Value
                cboDeductionType.BoundText = RS.Fields("DeductionTypeID").Value
                chkActive.Checked = IIf(RS.Fields("Active").Value, True, False)
                blnAdd = False
            End If
        End If


    End Sub

    Private Sub txtCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCode.Leave
        If CheckCode() Then
            MsgBox("This code already exists", MsgBoxStyle.Information)
            txtCode.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Returns True when another row already has the typed code, with apostrophes doubled for the
    ''' SQL literal. In edit mode the current row is excluded, so re-saving ID 12 with its own code
    ''' does not match itself.
    ''' </summary>
    Private Function CheckCode() As Boolean
        Dim RS2 As New ADODB.Recordset

        Dim strSQL As String

        CheckCode = False

        If blnAdd Then
            strSQL = "SELECT * FROM Subtraction WHERE Subtraction_Code = '" & Replace(txtCode.Text, "'", "''") & "'"
        Else
            strSQL = "SELECT * FROM Subtraction WHERE Subtraction_Code = '" & Replace(txtCode.Text, "'", "''") & "' AND SubtractionID <> " & SubtractionID
        End If
        RS2 = getRS(strSQL, False)
        If RS2.RecordCount > 0 Then
            CheckCode = True
        End If

    End Function

    ''' <summary>
    ''' Fields are checked in a fixed order: code, name, deduction type, then percentage/amount. The
    ''' first empty one gets a message and the focus.
    ''' </summary>
    Private Function Valid() As Boolean
        Valid = False

        If txtCode.Text = "" Then
            MsgBox(" Please enter the subtraction Code", MsgBoxStyle.Information)
            txtCode.Focus()
            Exit Function
        End If

        If txtName.Text = "" Then
            MsgBox(" Please enter the subtraction Name", MsgBoxStyle.Information)
            txtName.Focus()
            Exit Function
        End If

        If cboDeductionType.CtlText = "" Then
            MsgBox(" Please select the deduction type from the dop down options", MsgBoxStyle.Information)
            cboDeductionType.Focus()
            Exit Function
        End If

        If cboPercAmount.CtlText = "" Then
            MsgBox(" Please select the Percentage / Amount option from the dropdown list", MsgBoxStyle.Information)
            cboPercAmount.Focus()
            Exit Function
        End If

        Valid = True

    End Function
    ''' <summary>
    ''' Closing the form returns to frmLogin1 without saving, the same way Undo does.
    ''' </summary>
    Private Sub frmSubtractionEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmLogin1.Activate()
        frmLogin1.Focus()
        Me.Dispose()
    End Sub

    Private Sub cmdUndo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUndo.Click
        frmLogin1.Activate()
        frmLogin1.Focus()
        Me.Dispose()
    End Sub
End Class
