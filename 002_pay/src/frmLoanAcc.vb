' Shows one person's loan transactions in a seven-column grid, with a running balance. On load,
' LoadGrid queries the transactions for PersonID, so callers must set PersonID (and
' gstrLoanInterval, used for the dates) before the form loads. Each record becomes one grid row.
' The shared DefInstance property creates a single instance on demand and builds a new one once
' the old one is disposed, which the back button does.
Option Strict Off
Option Explicit On
Imports ADODB
Friend Class frmLoanAcc
    Inherits System.Windows.Forms.Form
    Private Shared m_vb6FormDefInstance As frmLoanAcc
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Filters the transaction query, and it is read only when the form loads, so later changes
    ''' have no effect until the grid reloads.
    ''' </summary>
    Public PersonID As Integer
    Public gstrLoanInterval As String

    Public Shared Property DefInstance() As frmLoanAcc
        Get
            ' A disposed form cannot be shown again, so a fresh instance is built after the back
            ' button disposes the current one.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmLoanAcc()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmLoanAcc)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Private Sub cmdBackToMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBackToMain.Click
        Me.Dispose()
    End Sub

    Private Sub frmLoanAcc_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        LoadGrid()
    End Sub

    Private Sub LoadGrid()

        Dim rs As New Recordset
        Dim strSQL As String
        Dim i As Short
        With grdLoanTrans
            ' Columns 0, 5 and 6 get zero width below, so the transaction ID, type ID and
            ' EffectOnBalance are held in the grid but hidden.
            .Cols = 7
            .Clear()
            .set_TextMatrix(0, 0, "LoanTranID")
            .set_TextMatrix(0, 1, "TranDate")
            .set_TextMatrix(0, 2, "Tran Type")
            .set_TextMatrix(0, 3, "Amount")
            .set_TextMatrix(0, 4, "Current Balance")
            .set_TextMatrix(0, 5, "TranTypeID")
            .set_TextMatrix(0, 6, "EffectOnBalance")
            .set_ColWidth(0, 0)
            .set_ColWidth(1, 1000)
            .set_ColWidth(2, 1500)
            .set_ColWidth(3, 1500)
            .set_ColWidth(4, 1500)
            .set_ColWidth(5, 0)
            .set_ColWidth(6, 0)
            Dim j As Integer
            For j = 0 To .Cols - 1
                .set_ColAlignment(j, 0)
            Next j
        End With

        ' PersonID is inserted into the SQL text directly. Ordering by LoanTranID fixes the row
        ' order that the running balance accumulates in.
        strSQL = " SELECT LoanTran.LoanTranID, LoanTran.Trandate, LoanTranTypes.TranType, LoanTran.TranAmt, LoanTran.PersonID, PersonData.PersonData_Loan, LoanTran.TranTypeID , LoanTran.Balance,  LoanTranTypes.EffectOnBalance,WagePeriodNumber  FROM (LoanTranTypes INNER JOIN LoanTran ON LoanTranTypes.LoanTranTypeID = LoanTran.TranTypeID) INNER JOIN (PersonData INNER JOIN Person ON PersonData.PersonData_PersonID = Person.PersonID) ON LoanTran.PersonID = PersonData.PersonData_PersonID  WHERE LoanTran.PersonID = " & PersonID & " ORDER BY LoanTran.LoanTranID,Trandate"

        rs = getRS(strSQL, False)
        ' With no records the loop is skipped, leaving only the headers written above.
        If rs.RecordCount <> 0 Then
            rs.MoveFirst()
            i = 1
            ' One row per record plus the header row at index 0.
            grdLoanTrans.Rows = rs.RecordCount + 1
            Do While Not rs.EOF
                With grdLoanTrans
                    .set_TextMatrix(i, 0, CStr(rs.Fields("LoanTranID").Value))
                    ' The displayed date comes from GetEndDate using the loan interval and the
                    ' wage period number, not from the stored Trandate.
                    .set_TextMatrix(i, 1, GetEndDate(gstrLoanInterval, rs.Fields("WagePeriodNumber").Value))
                    .set_TextMatrix(i, 2, CStr(rs.Fields("TranType").Value))
                    .set_TextMatrix(i, 3, FormatCurrency(rs.Fields("TranAmt").Value, 2, Microsoft.VisualBasic.TriState.True, Microsoft.VisualBasic.TriState.True, Microsoft.VisualBasic.TriState.UseDefault))
                    If i > 1 Then
                        ' The balance is parsed back from the previous row's formatted text and
                        ' the amount is added as stored. For example, amounts 500 and -100 show
                        ' balances of 500.00 and then 400.00.
                        .set_TextMatrix(i, 4, FormatCurrency(CDec(.get_TextMatrix(i - 1, 4)) + rs.Fields("TranAmt").Value, 2, Microsoft.VisualBasic.TriState.True, Microsoft.VisualBasic.TriState.True, Microsoft.VisualBasic.TriState.UseDefault))
                    Else
                        .set_TextMatrix(i, 4, FormatCurrency(rs.Fields("TranAmt").Value, 2, Microsoft.VisualBasic.TriState.True, Microsoft.VisualBasic.TriState.True, Microsoft.VisualBasic.TriState.UseDefault))
                    End If
                    .set_TextMatrix(i, 5, CStr(rs.Fields("TranTypeID").Value))
                    .set_TextMatrix(i, 6, CStr(rs.Fields("EffectOnBalance").Value))
                End With
                i += 1
                rs.MoveNext()
            Loop
        End If

    End Sub

    Private Sub GetBalance(ByRef EffectOnBalance As Object)
        Dim rs As Recordset
        rs = New Recordset
        rs = getRS("Select PersonData_loan WHere PersonData_PersonID =" & PersonID, False)
    End Sub
End Class
