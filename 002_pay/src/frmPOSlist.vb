Option Strict Off
Option Explicit On

''' <summary>
''' Maintain Terminals: the POS table's terminals (name and IP address or host name). Rows are
''' edited in the grid and written back by Save; a new row is added at the grid's last line.
''' </summary>
Friend Class frmPOSlist
    Inherits System.Windows.Forms.Form
    Private grdPOS As New DataGridView With {.AllowUserToDeleteRows = False, .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
    Private WithEvents cmdSave As New Button
    Private WithEvents cmdDelete As New Button
    Private WithEvents cmdExit As New Button

    Public Sub New()
        Text = "Maintain Terminals"
        ClientSize = New Size(460, 330)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False : MinimizeBox = False
        Place(Me, grdPOS, 12, 12, 436, 270)
        grdPOS.Columns.Add("POSID", "ID")
        grdPOS.Columns.Add("POS_Name", "Terminal Name")
        grdPOS.Columns.Add("POS_IPAddress", "IP Address / Host")
        grdPOS.Columns(0).ReadOnly = True : grdPOS.Columns(0).Width = 50
        grdPOS.Columns(1).Width = 180 : grdPOS.Columns(2).Width = 180
        Place(Me, cmdSave, 188, 292, 80, 28, "&Save")
        Place(Me, cmdDelete, 276, 292, 80, 28, "&Delete")
        Place(Me, cmdExit, 368, 292, 80, 28, "E&xit")
    End Sub

    Private Sub LoadTerminals()
        Dim rs As ADODB.Recordset = getRS("SELECT POSID, POS_Name, POS_IPAddress FROM POS ORDER BY POSID", False)
        grdPOS.Rows.Clear()
        Do While Not rs.EOF
            grdPOS.Rows.Add(rs.Fields("POSID").Value, rs.Fields("POS_Name").Value & "", rs.Fields("POS_IPAddress").Value & "")
            rs.MoveNext()
        Loop
    End Sub

    Private Sub frmPOSlist_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        LoadTerminals()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click
        grdPOS.EndEdit()
        For Each r As DataGridViewRow In grdPOS.Rows
            If r.IsNewRow Then Continue For
            Dim name As String = r.Cells(1).Value & "", address As String = r.Cells(2).Value & ""
            If r.Cells(0).Value & "" <> "" Then
                getRSP("UPDATE POS SET POS_Name = ?, POS_IPAddress = ? WHERE POSID = ?", name, address, CInt(r.Cells(0).Value))
            ElseIf Trim(name & address) <> "" Then
                getRSP("INSERT INTO POS (POS_Name, POS_IPAddress) VALUES (?, ?)", name, address)
            End If
        Next
        LoadTerminals()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDelete.Click
        If grdPOS.CurrentRow Is Nothing OrElse grdPOS.CurrentRow.IsNewRow Then Exit Sub
        If grdPOS.CurrentRow.Cells(0).Value & "" = "" Then Exit Sub
        If MsgBox("Delete terminal " & grdPOS.CurrentRow.Cells(1).Value & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        getRSP("DELETE FROM POS WHERE POSID = ?", CInt(grdPOS.CurrentRow.Cells(0).Value))
        LoadTerminals()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdExit.Click
        Close()
    End Sub
End Class
