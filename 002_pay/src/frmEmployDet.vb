Option Strict Off
Option Explicit On

''' <summary>
''' What the employee form's callers use beyond frmEmployDetH's files: add mode (blnAdd), the
''' employee number, the position list, the medical aid fields and saving the person's own fields.
''' </summary>
Partial Friend Class frmEmployDet
    ''' <summary>True when the form opens for a new employee (Create New in the staff list).</summary>
    Public blnAdd As Boolean
    Public WithEvents cmdSAVE As New Button With {.Text = "&Save", .BackColor = Color.White}
    Public WithEvents txtEmployeeNo As New TextBox
    Public WithEvents cboPosition As New ComboBox
    Public lblmedicalAid As New Label With {.Text = "Medical Aid"}
    Public txtSubAmount As New TextBox With {.ReadOnly = True}
    Public txtEmployeeContr As New TextBox With {.ReadOnly = True}
    Public txtEmployerContr As New TextBox With {.ReadOnly = True}

    Private Sub frmEmployDet_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Place(Me, New Label, 690, 12, 105, 17, "Employee No")
        Place(Me, txtEmployeeNo, 690, 30, 105, 19)
        Place(Me, cboPosition, 87, 93, 121, 19)
        txtPosition.Visible = False
        Place(Me, cmdSAVE, 810, 514, 66, 57)
        Place(Me, lblmedicalAid, 495, 612, 120, 19)
        Place(Me, txtSubAmount, 620, 612, 80, 19)
        Place(Me, txtEmployeeContr, 705, 612, 60, 19)
        Place(Me, txtEmployerContr, 770, 612, 60, 19)
        If blnAdd Then
            ' The new person's row comes first, so each field saves to it as it is left.
            getRSP("INSERT INTO Person (Person_FirstName, Person_LastName, Person_Disabled, CompanyID) VALUES ('', '', 0, ?)", CompanyID)
            PersonID = getRSP("SELECT Max(PersonID) AS NewID FROM Person WHERE CompanyID = ?", CompanyID).Fields("NewID").Value
            getRSP("UPDATE Person SET Person_QuickAccess = ? WHERE PersonID = ?", CStr(PersonID), PersonID)
            Load_EDetails(CStr(PersonID))
            lblname.Text = "NEW ENTRY RECORD"
            txtEmployeeNo.Text = PersonID
            SaveEmployeeNo()
        Else
            txtEmployeeNo.Text = GetFieldValueString(getRSP("SELECT EmployeeNo FROM PersonData WHERE PersonData_PersonID = ?", PersonID), "EmployeeNo")
        End If
        LoadPositions()
        cboPosition.Text = txtPosition.Text
    End Sub

    ''' <summary>Fills the position list from the company's Positions.</summary>
    Public Sub LoadPositions()
        Dim rs As ADODB.Recordset = getRSP("SELECT Position FROM Positions WHERE CompanyID = ? ORDER BY Position", CompanyID)
        cboPosition.Items.Clear()
        Do While Not rs.EOF
            cboPosition.Items.Add(rs.Fields("Position").Value & "")
            rs.MoveNext()
        Loop
    End Sub

    Private Sub SavePerson()
        txtPosition.Text = cboPosition.Text
        getRSP("UPDATE Person SET Person_FirstName = ?, Person_LastName = ?, Person_Cell = ?, Person_IDNo = ?, Person_Position = ?, Person_Telephone = ? WHERE PersonID = ?", txtFirstName.Text, txtLastName.Text, txtCell.Text, txtIDNO.Text, txtPosition.Text, txtTel.Text, PersonID)
    End Sub

    Private Sub SaveEmployeeNo()
        getRSP("UPDATE PersonData SET EmployeeNo = ? WHERE PersonData_PersonID = ?", txtEmployeeNo.Text, PersonID)
    End Sub

    Private Sub PersonField_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtFirstName.Leave, txtLastName.Leave, txtCell.Leave, txtIDNO.Leave, txtTel.Leave, cboPosition.Leave
        SavePerson()
    End Sub

    Private Sub txtEmployeeNo_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtEmployeeNo.Leave
        SaveEmployeeNo()
    End Sub

    Private Sub cmdSAVE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSAVE.Click
        SavePerson()
        SaveEmployeeNo()
        Dispose()
    End Sub

    ''' <summary>A new entry closed without a first name is not kept.</summary>
    Private Sub frmEmployDet_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        If blnAdd AndAlso Trim(txtFirstName.Text) = "" Then
            getRSP("DELETE FROM PersonData WHERE PersonData_PersonID = ?", PersonID)
            getRSP("DELETE FROM Person WHERE PersonID = ?", PersonID)
        End If
        blnAdd = False
    End Sub
End Class
