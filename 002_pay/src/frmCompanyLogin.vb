' Shows a searchable grid of companies and, on login, opens the main login form for the chosen
' company. Typing words and pressing Enter, or pressing Home to switch between active-only and all
' companies, re-runs doSearch, which rebuilds the grid from the Company table. The login button
' reads the hidden CompanyID of the current row, stores it in the shared CompanyID and loads that
' company's data. It then merges its users' security bits into frmLogin1.gBit and shows frmLogin1
' modally. Closing this form returns focus to frmLogin1.
Imports ADODB

Friend Class frmCompanyLogin

    Private gFilter As String
    Private gRS As Recordset
    Private gFilterSQL As String
    Private gID As Integer
    Private gAll As Boolean

    Private Sub frmCompanyList_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        doSearch()
    End Sub

    Private Sub frmCompanyList_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Home Then
            ' Each Home press flips between active-only and all companies and re-queries at once.
            gAll = Not gAll
            doSearch()
            KeyCode = 0
        End If
    End Sub

    Private Sub frmCompanyList_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' frmLogin1 stays open under this form, so focus is handed back to it when this form
        ' closes.
        frmLogin1.Activate()
        frmLogin1.Focus()
        Me.Dispose()

    End Sub

    Private Sub txtSearchh_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSearchh.Enter
        ' Selecting the whole text on entry lets a new search overwrite the previous one.
        txtSearchh.SelectionStart = 0
        txtSearchh.SelectionLength = 999
    End Sub

    Private Sub txtSearchh_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSearchh.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Return
                ' KeyAscii is zeroed so that the Enter key is marked handled below and not passed
                ' on to the text box.
                doSearch()
                KeyAscii = 0
        End Select

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the grid with active companies (or all companies when toggled) whose name contains every typed word.
    ''' </summary>
    Private Sub doSearch()
        Dim da As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        Dim FilterSQL As String

        FilterSQL = Trim(txtSearchh.Text)

        ' Each pass halves every run of spaces, so six passes reduce a run of up to 64 spaces to
        ' one; a run of 65 ends as two.
        FilterSQL = Replace(FilterSQL, "  ", " ")
        FilterSQL = Replace(FilterSQL, "  ", " ")
        FilterSQL = Replace(FilterSQL, "  ", " ")
        FilterSQL = Replace(FilterSQL, "  ", " ")
        FilterSQL = Replace(FilterSQL, "  ", " ")
        FilterSQL = Replace(FilterSQL, "  ", " ")

        If FilterSQL = "" Then
        Else
            ' Doubling quotes keeps a word such as it's inside the SQL string literal.
            FilterSQL = Replace(FilterSQL, "'", "''")
            ' Each space becomes a separate LIKE test, so "acme ltd" becomes AND (Company_Name
            ' LIKE '%acme%' AND Company_Name LIKE '%ltd%'), which matches both words in any order.
            FilterSQL = " AND (Company_Name LIKE '%" & Replace(FilterSQL, " ", "%' AND Company_Name LIKE '%") & "%')"

        End If

        If gAll Then
            ' WHERE 1 = 1 lets the optional AND clause attach the same way in both branches.
            FilterSQL = " WHERE 1 = 1 " & FilterSQL
        Else
            FilterSQL = " WHERE Active = 1 " & FilterSQL
        End If

        gRS = modRecordSet.getRS("SELECT DISTINCT CompanyID,  Company_Name FROM Company " & FilterSQL & " ORDER BY Company_Name", False)
        da = New OleDb.OleDbDataAdapter
        ds = New DataSet
        ' The rows are copied into a DataTable named CompanyList, so the grid does not depend on
        ' the recordset released below.
        ds = RsToDataTable(gRS, "CompanyList").DataSet

        'UPGRADE_NOTE: Object gRS may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        gRS.ActiveConnection = Nothing
        gRS = Nothing

        gvCompanyList.DataSource = ds.Tables("CompanyList")
        ' Column 0 holds CompanyID; it is hidden but read back when the user logs in.
        gvCompanyList.Columns(0).Visible = False
        gvCompanyList.Columns(1).Width = 350
        gvCompanyList.RowHeadersVisible = False
        gvCompanyList.ColumnHeadersVisible = False

        gvCompanyList.BorderStyle = BorderStyle.None
        gvCompanyList.CellBorderStyle = DataGridViewCellBorderStyle.None

        gvCompanyList.BackgroundColor = Color.White

    End Sub


    Private Sub btnlogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlogin.Click
        Try
            If gvCompanyList.CurrentRow Is Nothing = False Then
                Dim currentrow As Integer = gvCompanyList.CurrentCell.RowIndex
                ' The ID comes from the hidden first cell of the row that holds the current cell.
                Dim CurrCellID As Integer = gvCompanyList.Rows.Item(currentrow).Cells(0).Value
                If CurrCellID > 0 Then
                    CompanyID = CurrCellID
                    Load_CompanyData()
                    ' No user login: the menus open to the permissions (SecurityBit) of the company's users; a company with no user
                    ' yet opens Utilities (8), where Maintain Passwords gives it its first.
                    Dim rsUser As Recordset = getRSP("SELECT SecurityBit FROM UserPasswords WHERE Disabled = 0 AND CompanyID = ?", CompanyID)
                    ' Bits are ORed onto gBit's existing value, so users with bits 1 and 4 add 5;
                    ' appending "" lets Val turn a null into 0.
                    Do While Not rsUser.EOF : frmLogin1.gBit = frmLogin1.gBit Or Val(rsUser.Fields("SecurityBit").Value & "") : rsUser.MoveNext() : Loop
                    If rsUser.RecordCount = 0 Then frmLogin1.gBit = 8
                    frmLogin1.ShowDialog()
                Else
                    MsgBox("Please Select Company Name !", MsgBoxStyle.Information, "Select Company Name")
                End If
            Else
                MsgBox("Please Select Company Name !", MsgBoxStyle.Information, "Select Company Name")
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
