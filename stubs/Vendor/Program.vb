' Stand-in for the vendor's web server (www.vendor.example): serves the files of the www folder
' beside it by their path, on 127.0.0.1 at the port given (default 8080). The program reaches it
' through http_proxy, so each request names the vendor's host, and only its path counts. (The
' framework's HttpListener refuses a request for a host other than its own, so this reads the
' request line itself.)
Imports System.Net

Module Program
    Sub Main(ByVal args() As String)
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 8080)
        Dim root As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "www")
        Dim listener As New Sockets.TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("vendor stand-in on 127.0.0.1:" & port)
        Do
            Using client As Sockets.TcpClient = listener.AcceptTcpClient(), stream As IO.Stream = client.GetStream()
                Dim reader As New IO.StreamReader(stream)
                ' "GET http://www.vendor.example/psinp/GetNews.txt HTTP/1.1", then the headers.
                Dim line As String = reader.ReadLine()
                If line Is Nothing Then Continue Do
                Dim request() As String = line.Split(" "c)
                Do While reader.ReadLine() <> ""
                Loop
                Dim file As String = IO.Path.Combine(root, New Uri(New Uri("http://localhost/"), request(1)).AbsolutePath.TrimStart("/"c))
                Dim body() As Byte = New Byte() {}
                Dim status As String = "404 Not Found"
                If IO.File.Exists(file) Then
                    body = IO.File.ReadAllBytes(file)
                    status = "200 OK"
                End If
                Dim head() As Byte = Text.Encoding.ASCII.GetBytes("HTTP/1.0 " & status & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(body, 0, body.Length)
            End Using
        Loop
    End Sub
End Module
