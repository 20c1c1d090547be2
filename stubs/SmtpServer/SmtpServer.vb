' Stands in for a mail server (SMTP host): accepts every message on 127.0.0.1 and writes it, as received
' (headers and MIME body with its attachment), to <folder>/<n>.eml.
'   SmtpServer.exe <port> <folder>
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

Module SmtpServer
    Sub Main(args() As String)
        Dim folder = args(1)
        Directory.CreateDirectory(folder)
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Do
            Using client = listener.AcceptTcpClient(), stream = client.GetStream()
                Dim reader As New StreamReader(stream), writer As New StreamWriter(stream) With {.AutoFlush = True, .NewLine = vbCrLf}
                writer.WriteLine("220 127.0.0.1 SMTP ready")
                Dim envelope As New List(Of String)
                Do
                    Dim line = reader.ReadLine()
                    If line Is Nothing Then Exit Do
                    Dim verb = line.Split(" "c)(0).ToUpperInvariant()
                    If verb = "DATA" Then
                        writer.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                        Dim mail As New List(Of String)(envelope)
                        Do
                            line = reader.ReadLine()
                            If line Is Nothing OrElse line = "." Then Exit Do
                            mail.Add(If(line.StartsWith(".."), line.Substring(1), line))
                        Loop
                        File.WriteAllLines(Path.Combine(folder, (Directory.GetFiles(folder).Length + 1) & ".eml"), mail)
                        envelope.Clear()
                        writer.WriteLine("250 OK")
                    ElseIf verb = "QUIT" Then
                        writer.WriteLine("221 Bye") : Exit Do
                    Else
                        If verb = "MAIL" OrElse verb = "RCPT" Then envelope.Add("X-Envelope: " & line)
                        writer.WriteLine("250 OK")
                    End If
                Loop
            End Using
        Loop
    End Sub
End Module
