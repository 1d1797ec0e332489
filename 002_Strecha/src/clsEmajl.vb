' Sends one test message over SMTP asynchronously and reports the result on the console. Main sets
' the credentials, builds the message and starts SendAsync. It then waits for Enter and blocks
' until client_SendCompleted sets sendDone, after which the message is disposed.
Imports System.Net.Mail
Imports System.Net
Imports System.Text
Imports System.ComponentModel


Public Class clsEmajl
    Private WithEvents client As SmtpClient = New SmtpClient("smtp.seznam.cz", 25)
    Dim mailSent As Boolean = False
    ''' <summary>
    ''' Reset before each send and set by the completion handler, so WaitOne in Main returns only
    ''' after that send finishes.
    ''' </summary>
    Private sendDone As New System.Threading.ManualResetEvent(False)


    Public Sub SendCompletedCallback(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    End Sub
    Public Sub Main()


        Dim MyNC As New NetworkCredential
        MyNC.Domain = "203.0.113.10"
        MyNC.UserName = "mailuser"
        MyNC.Password = "<password>"
        client.Credentials = MyNC


        ' Get the recipient's e-mail address.
        Dim [to] As New MailAddress("person@school.example")
        Dim from As New MailAddress("mailuser@mail.example")
        Dim message As New MailMessage(from, [to])
        message.Body = "This is a test e-mail message sent by an application. "
        Dim token As String = "test message1"
        message.Body &= Environment.NewLine
        message.BodyEncoding = Encoding.UTF8
        message.Subject = "test message 1"
        message.SubjectEncoding = Encoding.UTF8

        ' The userState can be any object that allows your callback 
        ' method to identify this send operation.
        ' For this example, the userToken is a string constant.
        sendDone.Reset()
        client.SendAsync(message, token)
        Console.WriteLine("Sending message... press c to cancel mail. Press any other key to exit.")
        Console.ReadLine()

        sendDone.WaitOne()
        ' Disposal waits for completion because the asynchronous send reads the message until
        ' then.
        message.Dispose()
        Console.WriteLine("Goodbye.")
    End Sub
    Private Sub client_SendCompleted(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs) Handles client.SendCompleted
        ' The token passed to SendAsync comes back as UserState and tags each console line.
        Dim token As String = CType(e.UserState, String)

        If e.Cancelled Then
            Console.WriteLine("[{0}] Send canceled.", token)
        End If
        If e.Error IsNot Nothing Then
            Console.WriteLine("[{0}] {1}", token, e.Error.ToString())
        Else
            Console.WriteLine("Message sent.")
            mailSent = True
        End If
        ' Runs for every outcome, so Main never stays blocked after a send finishes.
        sendDone.Set()
    End Sub
End Class
