' Stand-in for the jmail.Message COM mail component (not to be had here): it keeps the
' members the program calls and hands the message on to System.Net.Mail.
Namespace jmail
    Public Class Message
        Public Property From As String = ""
        Public Property Subject As String = ""
        Public Property Body As String = ""
        Public Property MailServerUserName As String = ""
        Public Property MailServerPassWord As String = ""
        Private ReadOnly Recipients As New System.Collections.Generic.List(Of String)

        Public Sub AddRecipient(ByVal address As String)
            Recipients.Add(address)
        End Sub

        ' server is "host" or "host:port", as the component takes it.
        Public Function Send(ByVal server As String) As Boolean
            Dim parts() As String = server.Split(":"c)
            Dim port As Integer = If(parts.Length > 1, CInt(parts(1)), 25)
            Using mail As New System.Net.Mail.MailMessage(From, String.Join(",", Recipients), Subject, Body)
                Using client As New System.Net.Mail.SmtpClient(parts(0), port)
                    If MailServerUserName <> "" Then
                        client.Credentials = New System.Net.NetworkCredential(MailServerUserName, MailServerPassWord)
                    End If
                    client.Send(mail)
                End Using
            End Using
            Return True
        End Function
    End Class
End Namespace
