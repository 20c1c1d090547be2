Partial Friend Class frmEmployDet
    Inherits System.Windows.Forms.Form
    Public WithEvents txtAddress01 As System.Windows.Forms.TextBox
    Public WithEvents txtBankName As System.Windows.Forms.TextBox

    Private Sub txtAddrCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAddrCode.Leave
        If txtAddrCode.Text = "" Then
            Exit Sub
        End If
        Dim rs As Object = getRS("Update PersonData set " _
            + "PersonData_Code = '" + Replace(txtAddrCode.Text, "'", "''") + "' where " _
            + "PersonData_PersonID = " + CStr(Val(txtPersonID.Text)), False)
    End Sub
    Private Sub txtAddress01_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAddress01.Leave
        If txtAddress01.Text = "" Then
            Exit Sub
        End If
        Dim rs As Object = getRS("Update PersonData set " _
            + "PersonData_Address1 = '" + Replace(txtAddress01.Text, "'", "''") + "' where " _
            + "PersonData_PersonID = " + CStr(Val(txtPersonID.Text)), False)
    End Sub
    Private Sub txtAddress02_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAddress02.Leave
        If txtAddress02.Text = "" Then
            Exit Sub
        End If
        Dim rs As Object = getRS("Update PersonData set " _
            + "PersonData_Address2 = '" + Replace(txtAddress02.Text, "'", "''") + "' where " _
            + "PersonData_PersonID = " + CStr(Val(txtPersonID.Text)), False)
    End Sub
    Private Sub txtAddress03_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAddress03.Leave
        If txtAddress03.Text = "" Then
            Exit Sub
        End If
        Dim rs As Object = getRS("Update PersonData set " _
            + "PersonData_Address3 = '" + Replace(txtAddress03.Text, "'", "''") + "' where " _
            + "PersonData_PersonID = " + CStr(Val(txtPersonID.Text)), False)
    End Sub
    Private Sub txtBankCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBankCode.Leave
        If txtBankCode.Text = "" Then
            Exit Sub
        End If
        Dim rs As Object = getRS("Update PersonData set " _
            + "PersonData_BankCode = '" + Replace(txtBankCode.Text, "'", "''") + "' where " _
            + "PersonData_PersonID = " + CStr(Val(txtPersonID.Text)), False)
    End Sub
    Private Sub txtBankName_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBankName.Leave
        If txtBankName.Text = "" Then
            Exit Sub
        End If
        Dim rs As Object = getRS("Update PersonData set " _
            + "PersonData_BankName = '" + Replace(txtBankName.Text, "'", "''") + "' where " _
            + "PersonData_PersonID = " + CStr(Val(txtPersonID.Text)), False)
    End Sub
    Private Sub txtInterval_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInterval.Leave

        If txtInterval.Text = "" Then
        Else
            Dim rs As Object = getRS("Update PersonData set " _
                    + "PersonData_Interval = '" + Replace(txtInterval.Text, "'", "''") + "' where " _
                    + "PersonData_PersonID = " + CStr(Val(txtPersonID.Text)), False)
        End If
        Load_EDetails(QuickID)
    End Sub
    Private Sub txtLeave_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLeave.Leave
        If txtLeave.Text = "" Then
            Exit Sub
        End If
        Dim rs As Object = getRS("Update PersonData set " _
            + "PersonData_Leave = '" + Replace(txtLeave.Text, "'", "''") + "' where " _
            + "PersonData_PersonID = " + CStr(Val(txtPersonID.Text)), False)
    End Sub
    Private Sub txtLoan_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLoan.Leave
        If txtLoan.Text = "" Then
            Exit Sub
        End If
        Dim rs As Object = getRS("Update PersonData set " _
            + "PersonData_Loan = '" + Replace(txtLoan.Text, "'", "''") + "' where " _
            + "PersonData_PersonID = " + CStr(Val(txtPersonID.Text)), False)
    End Sub
    Private Sub txtPay_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPay.Leave
        Dim Update_Change As Boolean
        ImplyDecimal(txtPay.Text)
        txtPay.Text = CStr(sNumber)
        pay_Renamed = CDec(txtPay.Text)
        If PayChange01 <> pay_Renamed Then
            Update_Change = True
        Else
            Update_Change = False
        End If
        If txtPay.Text = "" Then
        Else
            Dim rs As Object = getRS("Update PersonData set " _
                + "PersonData_Salary = '" + txtPay.Text + "' where " _
                + "PersonData_PersonID = " + CStr(Val(txtPersonID.Text)), False)
        End If
        txtPay.Text = FormatCurrency(pay_Renamed, 2, TriState.True, TriState.True, TriState.True)
        If Update_Change Then
            Load_EDetails(QuickID)
        End If
    End Sub
    Private Sub txtSLeave_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSLeave.Leave
        If txtSLeave.Text = "" Then
            Exit Sub
        End If
        Dim rs As Object = getRS("Update PersonData set " _
            + "PersonData_SickLeave = '" + Replace(txtSLeave.Text, "'", "''") + "' where " _
            + "PersonData_PersonID = " + CStr(Val(txtPersonID.Text)), False)
    End Sub
End Class
