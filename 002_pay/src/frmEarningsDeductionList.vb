Option Strict Off
Option Explicit On

''' <summary>
''' Picks an addition (odd CallInt) or a subtraction (even CallInt) from the company's list and
''' opens the form that adds it: 1/2 the company's rate (frmCompanyEarnDeduct); 3/4 an employee's
''' standing amount and 5/6 this period's wage amount (frmEarningsDeductionsAmount, or
''' frmEarningsDeductionPercentage for a percentage item). New adds an item to the list itself.
''' </summary>
Friend Class frmEarningsDeductionList
    Inherits System.Windows.Forms.Form
    Public CallInt As Short
    Public blnAdd As Boolean
    Public PersonID As Integer
    Public mlngCurrentID As Integer
    Public mlngSubID As Integer
    Public mstrCurrentCode As String
    Private WithEvents grdList As New DataGridView With {.ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False}
    Private WithEvents cmdSelect As New Button
    Private WithEvents cmdNew As New Button
    Private cmdExit As New Button With {.DialogResult = DialogResult.Cancel}

    Public Sub New()
        Name = "frmEarningsDeductionList"
        ClientSize = New Size(420, 380)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False : MinimizeBox = False
        Place(Me, grdList, 12, 12, 396, 320)
        grdList.Columns.Add("ID", "ID")
        grdList.Columns.Add("Code", "Code")
        grdList.Columns.Add("Name", "Name")
        grdList.Columns.Add("PercAmountID", "")
        grdList.Columns(0).Visible = False : grdList.Columns(3).Visible = False
        grdList.Columns(2).Width = 280
        Place(Me, cmdNew, 148, 342, 80, 28, "&New")
        Place(Me, cmdSelect, 236, 342, 80, 28, "&Select")
        Place(Me, cmdExit, 328, 342, 80, 28, "E&xit")
        CancelButton = cmdExit
    End Sub

    Private ReadOnly Property IsAddition() As Boolean
        Get
            Return CallInt Mod 2 = 1
        End Get
    End Property

    Public Sub LoadListView()
        Dim rs As ADODB.Recordset
        If IsAddition Then
            rs = getRSP("SELECT AdditionID, Addition_Code, Addition_Name, PercAmountID FROM Addition WHERE CompanyID = ? ORDER BY Addition_Code", CompanyID)
        Else
            rs = getRSP("SELECT SubtractionID, Subtraction_Code, Subtraction_Name, PercAmountID FROM Subtraction WHERE CompanyID = ? ORDER BY Subtraction_Code", CompanyID)
        End If
        grdList.Rows.Clear()
        Do While Not rs.EOF
            grdList.Rows.Add(rs.Fields(0).Value, rs.Fields(1).Value & "", rs.Fields(2).Value & "", rs.Fields(3).Value & "")
            rs.MoveNext()
        Loop
    End Sub

    Private Sub frmEarningsDeductionList_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        LoadListView()
    End Sub

    Private Sub cmdNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNew.Click
        If IsAddition Then
            frmAdditionEdit.AdditionID = 0
            frmAdditionEdit.blnAdd = True
            frmAdditionEdit.CallInt = CallInt
            frmAdditionEdit.ShowDialog(Me)
        Else
            frmSubtractionEdit.SubtractionID = 0
            frmSubtractionEdit.blnAdd = True
            frmSubtractionEdit.CallInt = CallInt
            frmSubtractionEdit.ShowDialog(Me)
        End If
    End Sub

    Private Sub grdList_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grdList.CellDoubleClick
        If e.RowIndex >= 0 Then cmdSelect.PerformClick()
    End Sub

    Private Sub cmdSelect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSelect.Click
        If grdList.CurrentRow Is Nothing Then Exit Sub
        Dim r As DataGridViewRow = grdList.CurrentRow
        Dim CodeID As Integer = CInt(r.Cells(0).Value)
        Dim Code As String = r.Cells(1).Value, CodeName As String = r.Cells(2).Value
        Hide()
        If CallInt <= 2 Then
            frmCompanyEarnDeduct.CallInt = CallInt
            frmCompanyEarnDeduct.CodeID = CodeID
            frmCompanyEarnDeduct.blnAdd = blnAdd
            frmCompanyEarnDeduct.txtCode.Text = Code & "-" & CodeName
            frmCompanyEarnDeduct.ShowDialog(frmLogin1)
        ElseIf Val(r.Cells(3).Value) = 3 Then
            With frmEarningsDeductionPercentage
                .CallInt = CallInt : .blnAdd = blnAdd : .PersonID = PersonID
                .CodeID = CodeID : .Code = Code : .CodeName = CodeName
                .txtCode.Text = Code & "-" & CodeName
                .ShowDialog(frmLogin1)
            End With
        Else
            With frmEarningsDeductionsAmount
                .CallInt = CallInt : .blnAdd = blnAdd : .PersonID = PersonID
                .CodeID = CodeID : .Code = Code : .CodeName = CodeName
                .txtcode.Text = Code & "-" & CodeName
                .ShowDialog(frmLogin1)
            End With
        End If
        Close()
    End Sub
End Class
