''' <summary>
''' Shows the current company's additions in a grid, where each row gives the code, name, percentage
''' or amount, addition type and active status, filtered by the search box. Load_AddGrid rebuilds
''' the grid from the database and runs on form load, on every search text change, and after the
''' edit dialog closes. Double-clicking a row or pressing New passes an ID and an add flag to
''' frmAdditionEdit before showing it modally, so the refreshed grid reflects any save.
''' </summary>
Friend Class frmAdditionList
    Inherits System.Windows.Forms.Form
    Public CallInt As Integer
    Public blnAdd As Boolean
    ''' <summary>
    ''' Set from the hidden ID cell of the double-clicked row.
    ''' </summary>
    Public AdditionID As Integer
    Dim AdditionCode As String
    Private ID_Addition As Integer = 0
    Private Sub frmAdditionEdit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        txtSearch.Text = ""
        Load_AddGrid()
    End Sub
    ''' <summary>
    ''' The ID argument is only stored in ID_Addition and does not narrow the query.
    ''' </summary>
    Public Sub Load_AddGrid(Optional ByVal ID As Integer = 0)
        On Error GoTo FillAddError

        Dim Add As ADODB.Recordset
        Add = New ADODB.Recordset

        Dim lngAdditionID As Integer
        Dim lngPercAmountID As Integer

        Dim strSQL As String
        Dim strsq1 As String
        Dim temp As Object
        Dim I As Short
        Dim dblPercAmount As Object
        Dim strActive As String

        Dim msg As String

        ID_Addition = ID
        'Order by Addition_Code
        If Trim(txtSearch.Text) <> "" Then
            ' The filter matches the text anywhere in the name or the code, and doubles single
            ' quotes so that O'Neil becomes O''Neil inside the SQL literal.
            strsq1 = " AND (Addition.Addition_Name like '%" & Replace(Trim(txtSearch.Text), "'", "''") & "%' OR Addition.Addition_Code like '%" & Replace(Trim(txtSearch.Text), "'", "''") & "%')"
        End If

        ' Left joins keep additions that have no percentage/amount or earning type, and those
        ' cells show blank. ORDER BY 3 sorts on the third selected column, Addition_Code.
        strSQL = " SELECT  Addition.AdditionID, Addition.Addition_Name, Addition.Addition_Code, PercAmounts.PercAmount," & _
                "EarningTypes.EarningType,Active, Addition.CompanyID" & _
                " FROM( Addition LEFT JOIN PercAmounts ON Addition.PercAmountID = PercAmounts.PercAmountID )" & _
                " LEFT JOIN EarningTypes ON Addition.EarningTypeID = EarningTypes.EarningTypeID" & _
                " Where Addition.CompanyID=" & CompanyID & " " & strsq1 & " ORDER BY 3"
        Add = getRS(strSQL, False)
        ' Row 0 is the header, so three records need four grid rows.
        grdAdd.Rows = Add.RecordCount + 1
        grdAdd.Cols = 6

        grdAdd.set_TextMatrix(0, 0, "ID")
        grdAdd.set_TextMatrix(0, 1, "Code")
        grdAdd.set_TextMatrix(0, 2, "Name")
        grdAdd.set_TextMatrix(0, 3, "Percentage/Amount")
        grdAdd.set_TextMatrix(0, 4, "Addition Type")
        grdAdd.set_TextMatrix(0, 5, "Active Status")

        ' A width of 1 hides the ID column while keeping its value readable for the double-click
        ' handler.
        grdAdd.set_ColWidth(0, 1)
        grdAdd.set_ColWidth(1, 500)
        grdAdd.set_ColWidth(2, 1500)
        grdAdd.set_ColWidth(3, 1500)
        grdAdd.set_ColWidth(4, 1500)
        grdAdd.set_ColWidth(5, 1500)

        I = 1
        temp = 0
        Do While Not Add.EOF
            grdAdd.set_ColAlignment(0, 0)
            grdAdd.set_TextMatrix(I, 0, Add.Fields("AdditionID").Value)

            grdAdd.set_ColAlignment(1, 0)
            grdAdd.set_TextMatrix(I, 1, Add.Fields("Addition_Code").Value)

            grdAdd.set_ColAlignment(2, 0)
            grdAdd.set_TextMatrix(I, 2, Add.Fields("Addition_Name").Value)

            grdAdd.set_ColAlignment(3, 0)
            ' Database nulls become empty strings before they are written to the cell.
            grdAdd.set_TextMatrix(I, 3, IIf(IsDBNull(Add.Fields("PercAmount").Value), "", Add.Fields("PercAmount").Value))

            grdAdd.set_ColAlignment(4, 0)
            grdAdd.set_TextMatrix(I, 4, IIf(IsDBNull(Add.Fields("EarningType").Value), "", Add.Fields("EarningType").Value))

            grdAdd.set_ColAlignment(5, 0)
            If Add.Fields("Active").Value = True Then
                grdAdd.set_TextMatrix(I, 5, "Active")
            Else
                grdAdd.set_TextMatrix(I, 5, "Inactive")
            End If

            I = I + 1
            'UPGRADE_WARNING: MoveNext has a new behavior.
            Add.MoveNext()
        Loop
ExitFillAdd:
        Exit Sub
FillAddError:
        ' Any failure shows the error source and description, then leaves the rows filled so far
        ' in place.
        MsgBox(Err.Source & "-" & Err.Description)
        Resume ExitFillAdd
    End Sub
    Private Sub grdAdd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grdAdd.DblClick
        ' Val turns the hidden ID text into a number, and text that is not numeric gives 0.
        AdditionID = CInt(Val(grdAdd.get_TextMatrix(grdAdd.Row, 0)))
        blnAdd = False
        ' The edit form reads these public fields when it opens, and a False flag means it edits
        ' an existing record.
        frmAdditionEdit.AdditionID = AdditionID
        frmAdditionEdit.blnAdd = False
        Call focusMdi()
        frmAdditionEdit.ShowDialog(frmLogin1)
        Call focusMdi()
        ' Reloads so edits made in the dialog show up.
        Load_AddGrid()
    End Sub
    Private Sub frmAdditionEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmLogin1.Activate()
        frmLogin1.Focus()
        Dispose()
    End Sub
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        frmLogin1.Activate()
        frmLogin1.Focus()
        Dispose()
    End Sub
    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        ' An ID of 0 with the flag True asks the edit form for a new record.
        frmAdditionEdit.AdditionID = 0
        frmAdditionEdit.blnAdd = True
        Call focusMdi()
        frmAdditionEdit.ShowDialog(frmLogin1)
        Call focusMdi()
        Load_AddGrid()
    End Sub
    Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        ' Requeries the database on every keystroke.
        Load_AddGrid()
    End Sub
End Class
