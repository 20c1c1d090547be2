' Stands in for JRO (Microsoft Jet and Replication Objects): JetEngine.CompactDatabase.
Namespace JRO
    Public Class JetEngine
        ' Writes the source database to the destination (no Jet engine here: a straight copy of the file).
        ' Both arguments are connection strings naming the file as "Data Source=…"; like Jet, the destination must not exist.
        Public Sub CompactDatabase(SourceConnection As String, Destconnection As String)
            IO.File.Copy(DataSource(SourceConnection), DataSource(Destconnection), False)
        End Sub
        Private Shared Function DataSource(conn As String) As String
            For Each part In conn.Split(";"c)
                Dim kv = part.Split({"="c}, 2)
                If kv.Length = 2 AndAlso kv(0).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then Return kv(1).Trim()
            Next
            Return conn
        End Function
    End Class
End Namespace
