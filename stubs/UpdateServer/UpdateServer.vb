' Stand-in for the BeldaNix update server (www.beldanix.example), which can't be had: a small
' HTTP server on this machine that serves the files under www/ (e.g. www/updates/Stock.txt and
' www/updates/Update.txt) as the program asks for them. Start it as root (port 80) after the
' hosts file names 127.0.0.1 for www.beldanix.example:
'     mono stubs/UpdateServer/bin/Debug/net48/UpdateServer.exe [folder] [host]
' It listens only when the host name resolves to this machine, and runs until it is stopped.
Imports System.IO
Imports System.Net

Module UpdateServer

    Function Main(ByVal Args() As String) As Integer
        Dim Folder As String = If(Args.Length > 0, Args(0), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../www"))
        Dim Host As String = If(Args.Length > 1, Args(1), "www.beldanix.example")
        Folder = Path.GetFullPath(Folder)
        For Each Address As IPAddress In Dns.GetHostAddresses(Host)
            If Not IPAddress.IsLoopback(Address) Then
                Console.Error.WriteLine(Host & " is " & Address.ToString() & ", not this machine: add ""127.0.0.1 " & Host & """ to /etc/hosts")
                Return 1
            End If
        Next
        Dim Listener As New HttpListener()
        Listener.Prefixes.Add("http://" & Host & ":80/")
        Listener.Start()
        Console.WriteLine("Serving " & Folder & " at http://" & Host & "/")
        Do
            Dim Context As HttpListenerContext = Listener.GetContext()
            Dim FileName As String = Path.GetFullPath(Path.Combine(Folder, Uri.UnescapeDataString(Context.Request.Url.AbsolutePath).TrimStart("/"c)))
            Context.Response.KeepAlive = False
            Try
                If FileName.StartsWith(Folder & Path.DirectorySeparatorChar) AndAlso File.Exists(FileName) Then
                    Dim Data() As Byte = File.ReadAllBytes(FileName)
                    Context.Response.ContentType = "text/plain"
                    Context.Response.ContentLength64 = Data.Length
                    Context.Response.OutputStream.Write(Data, 0, Data.Length)
                Else
                    Context.Response.StatusCode = 404
                End If
                Console.WriteLine(Context.Response.StatusCode & " " & Context.Request.Url.AbsolutePath)
            Catch Failed As Exception
                Console.Error.WriteLine(Failed.Message)
            End Try
            Context.Response.Close()
        Loop
    End Function

End Module
