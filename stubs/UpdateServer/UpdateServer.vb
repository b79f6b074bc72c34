' Stand-in for the maker's update and feedback server, which is not to be had here: a small
' HttpListener on 127.0.0.1. Every GET gets the update page (a file); every POST (the program's
' feedback: form fields qq and content) is appended to the feedback file with the time.
' Usage: mono UpdateServer.exe [port] [page file] [feedback file]
' (defaults: 8080, update.htm beside the program, feedback.txt in the current folder)
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Web

Module UpdateServer
    Sub Main(ByVal args As String())
        Dim port As String = If(args.Length > 0, args(0), "8080")
        Dim pageFile As String = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "update.htm"))
        Dim feedbackFile As String = If(args.Length > 2, args(2), "feedback.txt")
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Console.WriteLine("Serving " & pageFile & " on http://127.0.0.1:" & port & "/, feedback to " & feedbackFile)
        Do
            Dim c As HttpListenerContext = listener.GetContext()
            Console.WriteLine(c.Request.HttpMethod & " " & c.Request.Url.AbsolutePath)
            Dim reply As String = "OK"
            Try
                If c.Request.HttpMethod = "POST" Then
                    Using r As New StreamReader(c.Request.InputStream, Encoding.UTF8)
                        Dim form = HttpUtility.ParseQueryString(r.ReadToEnd())
                        File.AppendAllText(feedbackFile, Now.ToString("yyyy-MM-dd HH:mm:ss") & " QQ " & form("qq") & vbLf & form("content") & vbLf & vbLf)
                    End Using
                Else
                    reply = File.ReadAllText(pageFile, Encoding.UTF8)
                End If
            Catch ex As Exception
                c.Response.StatusCode = 500
                reply = ex.Message
            End Try
            Dim bytes As Byte() = Encoding.UTF8.GetBytes(reply)
            c.Response.ContentType = "text/html; charset=utf-8"
            c.Response.OutputStream.Write(bytes, 0, bytes.Length)
            c.Response.Close()
        Loop
    End Sub
End Module
