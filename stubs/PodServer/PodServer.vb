' Stand-in for podHack's web servers (updates.example, downloads.example, homepages.example) and for
' the connection check's http://www.microsoft.com/. The program reaches it as its HTTP proxy
' (http_proxy=http://127.0.0.1:<port>). It serves www/<host>/<path> for the host each request asks
' for, answers a bare "/" on any host with 200 and an empty body, and anything else with 404.
' Usage: mono PodServer.exe [port]   (default 8089)
Imports System.IO
Imports System.Net

Public Module PodServer
    Public Sub Main(ByVal Args As String())
        Dim Port As String = If(Args.Length > 0, Args(0), "8089")
        Dim Root As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "www")
        Dim Listener As New HttpListener()
        Listener.Prefixes.Add("http://*:" & Port & "/")
        Listener.Start()
        Console.WriteLine("PodServer serving " & Root & " on port " & Port)
        Do
            Dim Context As HttpListenerContext = Listener.GetContext()
            Dim Asked As Uri = Context.Request.Url
            Dim Served As String = Path.Combine(Root, Asked.Host, Uri.UnescapeDataString(Asked.AbsolutePath.TrimStart("/"c)))
            If Asked.AbsolutePath = "/" Then
                Context.Response.StatusCode = 200
            ElseIf File.Exists(Served) Then
                Dim Body As Byte() = File.ReadAllBytes(Served)
                Context.Response.ContentLength64 = Body.Length
                Context.Response.OutputStream.Write(Body, 0, Body.Length)
            Else
                Context.Response.StatusCode = 404
            End If
            Console.WriteLine(Context.Response.StatusCode & " " & Asked.ToString())
            Context.Response.Close()
        Loop
    End Sub
End Module
