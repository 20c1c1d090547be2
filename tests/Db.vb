Imports System.Data
Imports System.Data.SqlClient

''' <summary>Test helper: a database reached straight through the SQL Server stand-in.</summary>
Public Module Db
    Public ReadOnly Port As String = If(Environment.GetEnvironmentVariable("SQLSERVER_PORT"), "1433")

    Public Sub Exec(database As String, sql As String, ParamArray values() As Object)
        Using c As New SqlConnection("Server=127.0.0.1," & Port & ";Database=" & database & ";User ID=sa;Password=sa")
            c.Open()
            Dim cmd As New SqlCommand(sql, c)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Function Rows(database As String, sql As String) As DataRowCollection
        Using c As New SqlConnection("Server=127.0.0.1," & Port & ";Database=" & database & ";User ID=sa;Password=sa")
            Dim t As New DataTable()
            Call New SqlDataAdapter(sql, c).Fill(t)
            Return t.Rows
        End Using
    End Function
End Module
