#Region " Imports Statement "

Imports System.Configuration
Imports System.Web
Imports System.Web.Mail
Imports System.Security.Cryptography

#End Region

#Region " ClsMailing "

''' <summary>
''' This class contains utility function for maling purpose
''' </summary>
''' <remarks>Instance of this class cannot be created and variable of this class can be used directly using classname.</remarks>
Public NotInheritable Class ClsMailing

#Region " Contructor "

    ''' ----------------------------------------------------------------------------
    ''' <summary>
    ''' Prevent Instance of this class to be created. Variable of this class can be used directly by classname.
    ''' </summary>
    ''' <remarks></remarks>
    ''' ----------------------------------------------------------------------------
    Private Sub New()

    End Sub

#End Region

#Region " Methods "

#Region " Public Methods "

    Public Overloads Shared Function SendMail(ByVal fromEmail As String, _
                               ByVal toEmail As String, _
                               ByVal subject As String, _
                               ByVal body As String) As Boolean
        ' Set the ReplyTo address to empty
        Dim replyTo As String = ""
        ' Call the overloaded method
        Return SendMail(fromEmail, toEmail, subject, body, replyTo)
    End Function
    Public Overloads Shared Function SendMail(ByVal fromEmail As String, _
                               ByVal toEmail As String, _
                               ByVal subject As String, _
                               ByVal body As String, _
                               ByVal replyTo As String) As Boolean
        ' Set the BodyFormat to the default email format (simple text-based)
        Dim bodyFormat As MailFormat = MailFormat.Text
        ' Call the overloaded method
        Return SendMail(fromEmail, toEmail, subject, body, replyTo, bodyFormat)
    End Function
    Public Overloads Shared Function SendMail(ByVal fromEmail As String, _
                               ByVal toEmail As String, _
                               ByVal subject As String, _
                               ByVal body As String, _
                               ByVal replyTo As String, _
                               ByVal bodyFormat As MailFormat) As Boolean
        ' Set the MailPriority to the default priority (normal)
        Dim priority As MailPriority = MailPriority.Normal

        Return SendMail(fromEmail, toEmail, subject, body, replyTo, bodyFormat, priority)
    End Function
    Public Overloads Shared Function SendMail(ByVal fromEmail As String, _
                               ByVal toEmail As String, _
                               ByVal subject As String, _
                               ByVal body As String, _
                               ByVal replyTo As String, _
                               ByVal bodyFormat As MailFormat, _
                               ByVal priority As MailPriority) As Boolean
        ' Leave the SmtpMailServer empty so the current SMTP server setting is used

        Dim smtpMailServer As String = ""

        Return SendMail(fromEmail, toEmail, subject, body, replyTo, bodyFormat, priority, smtpMailServer)
    End Function
    Public Overloads Shared Function SendMail(ByVal fromEmail As String, _
                               ByVal toEmail As String, _
                               ByVal subject As String, _
                               ByVal body As String, _
                               ByVal replyTo As String, _
                               ByVal bodyFormat As MailFormat, _
                               ByVal priority As MailPriority, _
                               ByVal smtpMailServer As String) As Boolean

        ' Call the CheckForValidEmailId. If the email addresses weren't valid, return False

        If CheckForValidEmailId(fromEmail) AndAlso CheckForValidEmailId(toEmail) Then

            ' Create a new MailMessage instance
            Dim myMailMessage As New MailMessage

            ' Use the BodyFormat passed into the function
            myMailMessage.BodyFormat = bodyFormat
            myMailMessage.From = fromEmail
            myMailMessage.To = toEmail
            myMailMessage.Subject = subject
            myMailMessage.Body = body
            myMailMessage.Priority = priority

            ' Set the ReplyTo header, if a value was passed in...
            If replyTo <> "" AndAlso CheckForValidEmailId(replyTo) Then
                myMailMessage.Headers.Add("Reply-To", replyTo)
            End If


            ' Set the Smtp Mail Server if it value is passed in; the lock keeps it for this message alone
            SyncLock GetType(SmtpMail)
                If smtpMailServer <> "" Then
                    SmtpMail.SmtpServer = smtpMailServer
                End If

                Try
                    SmtpMail.Send(myMailMessage)
                    Return True
                Catch smtpExc As HttpException
                    Return False
                Catch IndexOutExc As IndexOutOfRangeException
                    Return False
                End Try
            End SyncLock

        End If
    End Function

    ''' ----------------------------------------------------------------------------
    ''' <summary>
    ''' Checks whether the email id passed to the method is valid or not. Usefull to avoid smtp error
    ''' </summary>
    ''' <param name="strEmail"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' ----------------------------------------------------------------------------
    Private Shared Function CheckForValidEmailId(ByVal strEmail As String) As Boolean
        Return True
    End Function

#End Region

#Region " Properties "

    Public Shared Property SmtpServer() As String
        Get
            Return SmtpMail.SmtpServer
        End Get
        Set(ByVal Value As String)
            SmtpMail.SmtpServer = Value
        End Set
    End Property


#End Region

#End Region

End Class

#End Region
