' Stand-in for the program's update server, which can't be reached from here. Usage:
' UpdateServer.exe <folder> <port>. It serves the files of the folder over HTTP at that port of this
' machine (127.0.0.1), with Content-Length. The program reaches it through http_proxy, which hands
' it the request unchanged; the file is the last part of the URL's path.
Imports System.IO
Imports System.Net

Module UpdateServer
    Sub Main(ByVal Args() As String)
        Dim Folder As String = Args(0)
        Dim Listener As New HttpListener()
        Listener.Prefixes.Add("http://*:" & Args(1) & "/")
        Listener.Start()
        Console.WriteLine("Serving {0} at http://127.0.0.1:{1}/", Folder, Args(1))
        Do
            Dim Context As HttpListenerContext = Listener.GetContext()
            Dim FileName As String = Path.GetFileName(Uri.UnescapeDataString(Context.Request.Url.AbsolutePath))
            Dim FilePath As String = Path.Combine(Folder, FileName)
            If FileName <> "" AndAlso File.Exists(FilePath) Then
                Dim Data() As Byte = File.ReadAllBytes(FilePath)
                Context.Response.ContentLength64 = Data.Length
                Context.Response.OutputStream.Write(Data, 0, Data.Length)
            Else
                Context.Response.StatusCode = 404
            End If
            Console.WriteLine("{0} {1}", Context.Response.StatusCode, Context.Request.Url)
            Context.Response.Close()
        Loop
    End Sub
End Module
