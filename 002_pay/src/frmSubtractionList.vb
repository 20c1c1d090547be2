' Shows the current company's subtraction records in a grid, filtered by the search box, and opens
' frmSubtractionEdit to add or change one. Load_SubGrid builds the query, reads it through getRS
' and refills the grid. It runs when the form loads, on every change to the search text, and after
' each modal edit dialog closes, so the grid reflects saved changes. Leaving the form hands focus
' back to frmLogin1.
Option Strict Off
Option Explicit On

Imports ADODB
Friend Class frmSubtractionList
	Inherits System.Windows.Forms.Form
	Public CallInt As Integer
	Public SubtractionID As Integer
	Public SubtractionCode As String
	Public blnAdd As Boolean
    
    Private ID_Substraction As Integer = 0

    Private Sub frmSubtractionEdit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        txtSearch.Text = ""
        Load_SubGrid()
    End Sub

    Public Sub Load_SubGrid(Optional ByVal ID As Integer = 0)
        Dim stSQL, SerchTxt, strNet As String
        Dim ss As Short
        Dim rsDisp As Recordset : rsDisp = New Recordset
        Dim vXItemNo As Object
        ' A blank or spaces-only search leaves SerchTxt empty, so only the company condition
        ' applies. Otherwise the filter matches the text anywhere in the name or the code. Single
        ' quotes are doubled so the text stays inside the SQL literal: O'Brien becomes O''Brien.
        If Trim(txtSearch.Text) <> "" Then
            SerchTxt = " AND (Subtraction.Subtraction_Name like '%" & Replace(Trim(txtSearch.Text), "'", "''") & "%' OR Subtraction.Subtraction_Code like '%" & Replace(Trim(txtSearch.Text), "'", "''") & "%')"
        End If

        ' ORDER BY 2 sorts on the second selected column, Subtraction_Code.
        strNet = "SELECT Subtraction.SubtractionId, Subtraction.Subtraction_Code, Subtraction.Subtraction_Name, PercAmounts.PercAmount,DEDUCTIONTYPES.DeductionDescr,Active, Subtraction.CompanyID " & _
            " FROM (Subtraction" & _
            " LEFT JOIN PercAmounts ON Subtraction.PercAmountID = PercAmounts.PercAmountID) " & _
            " LEFT JOIN DEDUCTIONTYPES ON DEDUCTIONTYPES.DEDUCTIONTYPEID =Subtraction.DEDUCTIONTYPEID " & _
            " Where CompanyID=" & CompanyID & SerchTxt & "  ORDER BY 2"
        stSQL = strNet
        rsDisp = getRS(stSQL, False)

        ' There is one header row plus one row per record. With 3 records the grid gets 4 rows,
        ' and the data fills rows 1 to 3.
        grdSub.Rows = rsDisp.RecordCount + 1
        grdSub.Cols = 6

        grdSub.set_TextMatrix(0, 0, "ID")
        grdSub.set_TextMatrix(0, 1, "Code")
        grdSub.set_TextMatrix(0, 2, "Name")
        grdSub.set_TextMatrix(0, 3, "Percentage/Amount")
        grdSub.set_TextMatrix(0, 4, "Deduction Type")
        grdSub.set_TextMatrix(0, 5, "Active Status")

        ' A width of 1 hides the ID column but keeps its value in the grid for the double-click
        ' handler to read.
        grdSub.set_ColWidth(0, 1)
        grdSub.set_ColWidth(1, 500)
        grdSub.set_ColWidth(2, 1500)
        grdSub.set_ColWidth(3, 1500)
        grdSub.set_ColWidth(4, 1500)
        grdSub.set_ColWidth(5, 1500)
        ss = 1
        vXItemNo = 0
        Do While Not rsDisp.EOF
            grdSub.set_ColAlignment(0, 0)
            grdSub.set_TextMatrix(ss, 0, rsDisp("SubtractionID").Value)
            grdSub.set_ColAlignment(1, 0)
            grdSub.set_TextMatrix(ss, 1, rsDisp("Subtraction_Code").Value)
            grdSub.set_ColAlignment(2, 0)
            grdSub.set_TextMatrix(ss, 2, rsDisp("Subtraction_Name").Value)
            grdSub.set_ColAlignment(3, 0)
            ' Null percentages and deduction types are shown as blank cells.
            grdSub.set_TextMatrix(ss, 3, IIf(IsDBNull(rsDisp("PercAmount").Value), "", rsDisp("PercAmount").Value))
            grdSub.set_ColAlignment(4, 0)
            grdSub.set_TextMatrix(ss, 4, IIf(IsDBNull(rsDisp("DeductionDescr").Value), "", rsDisp("DeductionDescr").Value))
            grdSub.set_ColAlignment(5, 0)
            ' Only a True value shows "Active"; any other value shows "Inactive".
            grdSub.set_TextMatrix(ss, 5, IIf(rsDisp("Active").Value = True, "Active", "Inactive"))
            ss = ss + 1
            rsDisp.MoveNext()
        Loop
        rsDisp.Close()
    End Sub

	Private Sub frmSubtractionEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmLogin1.Activate()
        frmLogin1.Focus()
        Me.Dispose()
    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        frmLogin1.Activate()
        frmLogin1.Focus()
        Me.Dispose()
    End Sub

	Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
		' The editor's fields are set before ShowDialog. The grid is reloaded after the dialog
		' returns.
		frmSubtractionEdit.SubtractionID = 0
		frmSubtractionEdit.blnAdd = True
		focusMdi
		frmSubtractionEdit.ShowDialog(frmLogin1)
		focusMdi
        Call Load_SubGrid()
	End Sub

	Private Sub grdSub_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grdSub.DblClick
		' The record ID is read from the hidden column 0 of the clicked row.
		SubtractionID = Val(grdSub.get_TextMatrix(grdSub.Row, 0))
		blnAdd = False
        frmSubtractionEdit.SubtractionID = SubtractionID
        frmSubtractionEdit.blnAdd = False
		focusMdi
		frmSubtractionEdit.ShowDialog(frmLogin1)
		focusMdi
		Call Load_SubGrid()
	End Sub

    Private Sub txtSearch_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSearch.TextChanged
        Load_SubGrid()
    End Sub
End Class
