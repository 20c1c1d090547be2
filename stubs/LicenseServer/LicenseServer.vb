' Stands in for the 4PAY licence server, Licensing.svc (WCF, basicHttp, SOAP 1.1), whose contract the payroll program
' holds in LicensingServicereference/Licensing.vb (GetUTCDate, VerifyVoucherNumber, CompanyNameChangeStatus,
' UpdateNewCompanyName, SendMailtoCompanyNameChange). It refuses every operation, always: each request is answered
' with a SOAP fault naming the operation. Listens on http://127.0.0.1:<port>/ (LicenseServer.exe <port> <folder>).
' It stands in for the update server on that host too: GET /4POSUpdate/<file> sends that file from the folder (404 when
' the folder lacks it).
Imports System.Net
Imports System.Text

Module LicenseServer
    Sub Main(args As String())
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("licence server stand-in on 127.0.0.1:" & args(0) & ", refusing every operation")
        Do
            Dim c = listener.GetContext()
            If c.Request.HttpMethod = "GET" AndAlso c.Request.Url.AbsolutePath.StartsWith("/4POSUpdate/") Then
                Dim file = IO.Path.Combine(args(1), IO.Path.GetFileName(Uri.UnescapeDataString(c.Request.Url.AbsolutePath)))
                Console.WriteLine(Now.ToString("s") & " GET " & c.Request.Url.AbsolutePath & ": " & If(IO.File.Exists(file), "sent", "not found"))
                If IO.File.Exists(file) Then
                    Dim bytes = IO.File.ReadAllBytes(file)
                    c.Response.ContentType = "application/octet-stream"
                    c.Response.ContentLength64 = bytes.Length
                    c.Response.OutputStream.Write(bytes, 0, bytes.Length)
                Else
                    c.Response.StatusCode = 404
                End If
                c.Response.Close()
                Continue Do
            End If
            Dim operation = (c.Request.Headers("SOAPAction") & "").Trim(""""c).Split("/"c).Last()
            Console.WriteLine(Now.ToString("s") & " " & c.Request.Url.AbsolutePath & " " & operation & ": refused")
            Dim fault = "<s:Envelope xmlns:s=""http://schemas.xmlsoap.org/soap/envelope/""><s:Body><s:Fault><faultcode>s:Client</faultcode>" &
                "<faultstring xml:lang=""en-US"">The licence server refuses " & System.Security.SecurityElement.Escape(operation) & ".</faultstring></s:Fault></s:Body></s:Envelope>"
            Dim body = Encoding.UTF8.GetBytes(fault)
            c.Response.StatusCode = 500
            c.Response.ContentType = "text/xml; charset=utf-8"
            c.Response.ContentLength64 = body.Length
            c.Response.OutputStream.Write(body, 0, body.Length)
            c.Response.Close()
        Loop
    End Sub
End Module
