Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Web
Imports System.Web.Hosting
Imports System.Web.Mail
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports ClsUtility.Generic.Utility
Imports netDumbster.smtp

''' <summary>
''' xUnit builds a new instance for each test, so each test gets a fresh sink on loopback port 25,
''' and Dispose stops it afterwards.
''' </summary>
Public Class MailingTests
    Implements IDisposable

    ' The SMTP sink (netDumbster) on this machine; System.Web.Mail always speaks to port 25 of SmtpServer.
    Private ReadOnly sink As SimpleSmtpServer = netDumbster.smtp.Configuration.Configure().WithAddress(IPAddress.Loopback).WithPort(25).Build()

    Public Sub New()
        ' SmtpServer is shared state that a test changes, so each test resets it to the loopback
        ' address first.
        ClsMailing.SmtpServer = "127.0.0.1"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        sink.Stop()
    End Sub

    <Fact>
    Public Sub TheMessageReachesTheServerWithItsReplyTo()
        Assert.True(ClsMailing.SendMail("lanwriter@example.org", "ann@example.org", "CD written", "Project 7 is on the disc.", "admin@example.org"))

        ' Single fails unless exactly one message arrived, so a sent duplicate also fails the
        ' test.
        Dim mail As SmtpMessage = sink.ReceivedEmail.Single()
        Assert.Equal("lanwriter@example.org", mail.FromAddress.Address)
        Assert.Equal("ann@example.org", mail.ToAddresses.Single().Address)
        Assert.Equal("CD written", mail.Subject)
        Assert.Equal("Project 7 is on the disc.", mail.MessageParts.Single().BodyData)
        Assert.Equal("admin@example.org", mail.ReplyToAddresses.Single().Address)
    End Sub

    <Fact>
    Public Sub TheLongestOverloadNamesTheServerAndKeepsFormatAndPriority()
        ' Sets an unreachable host first. The last argument of this overload then replaces it, and
        ' afterwards SmtpServer reads "localhost".
        ClsMailing.SmtpServer = "nowhere.invalid"
        ' The empty reply-to argument must produce no Reply-To address at all.
        Assert.True(ClsMailing.SendMail("lanwriter@example.org", "ann@example.org", "Report", "<b>done</b>", "", MailFormat.Html, MailPriority.High, "localhost"))

        Assert.Equal("localhost", ClsMailing.SmtpServer)
        Dim mail As SmtpMessage = sink.ReceivedEmail.Single()
        Assert.Contains("Content-Type: text/html", mail.Data)
        ' MailPriority.High reaches the message as the Importance "high".
        Assert.Equal("high", mail.Importance)
        Assert.Empty(mail.ReplyToAddresses)
    End Sub

    <Fact>
    Public Sub AServerThatCannotBeReachedGivesFalse()
        ' With the sink stopped nothing listens on port 25, and SendMail must report this as False
        ' rather than throw.
        sink.Stop()
        Assert.False(ClsMailing.SendMail("lanwriter@example.org", "ann@example.org", "CD written", "body"))
    End Sub

End Class

Public Class FileHandlingTests
    Implements IDisposable

    ''' <summary>
    ''' Shared, so one hosted application and its application domain serve every test of the class.
    ''' </summary>
    Private Shared ReadOnly site As UploadSite = UploadSite.Start()

    ''' <summary>
    ''' Ends in "/" because the tests append file names directly (baseDir &amp; "report.txt"), and
    ''' UploadFile receives the path in that form.
    ''' </summary>
    Private ReadOnly baseDir As String = Path.Combine(Path.GetTempPath(), "lanwriter-base-" & Guid.NewGuid().ToString("N")) & "/"
    Private ReadOnly otherDir As String = Path.Combine(Path.GetTempPath(), "lanwriter-other-" & Guid.NewGuid().ToString("N")) & "/"

    Public Sub New()
        Directory.CreateDirectory(baseDir)
        Directory.CreateDirectory(otherDir)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(baseDir, True)
        Directory.Delete(otherDir, True)
    End Sub

    <Fact>
    Public Sub APostedFileIsDescribedAndSavedToBaseDirAndToAPath()
        ' Post returns the page's Results table, keyed by the utility call that produced each
        ' entry.
        Dim results As Hashtable = site.Post("report.txt", "burn me", baseDir, otherDir)

        Assert.Equal("report.txt", results("GetFileName"))
        Assert.Equal(".txt", results("GetFileExtension"))
        ' "burn me" is 7 bytes in UTF-8, the encoding Post uses for the body.
        Assert.Equal(7, results("GetFileLength"))
        Assert.True(CBool(results("IsFileExist")))
        ' The posted filename has no directory part, so the path comes back as the bare
        ' "report.txt".
        Assert.Equal("report.txt", results("GetAbsolutePath"))
        Assert.True(CBool(results("UploadFile(BaseDir)")))
        Assert.True(CBool(results("UploadFile(path)")))
        Assert.Equal("burn me", File.ReadAllText(baseDir & "report.txt"))
        Assert.Equal("burn me", File.ReadAllText(otherDir & "report.txt"))
    End Sub

    <Fact>
    Public Sub AnEmptyFileControlOrNoBaseDirSavesNothing()
        ' An empty filename in the multipart part leaves the control without a file: the length is
        ' -1, the file does not exist, and neither upload saves anything.
        Dim empty As Hashtable = site.Post("", "", baseDir, otherDir)
        Assert.False(CBool(empty("IsFileExist")))
        Assert.Equal(-1, empty("GetFileLength"))
        Assert.False(CBool(empty("UploadFile(BaseDir)")))
        Assert.False(CBool(empty("UploadFile(path)")))

        ' With BaseDir empty, the one-argument UploadFile returns False while the explicit path
        ' still works, and baseDir remains empty.
        Dim noBaseDir As Hashtable = site.Post("report.txt", "burn me", "", otherDir)
        Assert.False(CBool(noBaseDir("UploadFile(BaseDir)")))
        Assert.True(CBool(noBaseDir("UploadFile(path)")))
        Assert.Empty(Directory.GetFiles(baseDir))
    End Sub

End Class

''' <summary>An ASP.NET application of System.Web's own hosting, in its own application domain, whose page holds an
''' HtmlInputFile: a browser's GET and multipart POST are played to it, and the page calls the utilities on the posted file.</summary>
Public Class UploadSite
    Inherits MarshalByRefObject

    Public Shared Function Start() As UploadSite
        Dim site As String = Path.Combine(Path.GetTempPath(), "lanwriter-upload-site")
        Directory.CreateDirectory(site)
        ' ln -sfn replaces any earlier link, so the site's bin points at this build's output,
        ' where the hosted domain loads its assemblies. The link must exist before the host is
        ' created.
        Process.Start("ln", "-sfn """ & AppDomain.CurrentDomain.BaseDirectory & """ """ & Path.Combine(site, "bin") & """").WaitForExit()
        ' CreateApplicationHost creates an application domain rooted at the site folder and
        ' returns a proxy to an UploadSite made in it. MarshalByRefObject is what lets calls reach
        ' it across domains.
        Return CType(ApplicationHost.CreateApplicationHost(GetType(UploadSite), "/", site), UploadSite)
    End Function

    Public Function Post(ByVal fileName As String, ByVal content As String, ByVal baseDir As String, ByVal savePath As String) As Hashtable
        ' A GET first renders the form, whose __VIEWSTATE field the POST must echo. ASP.NET
        ' decides IsPostBack from posted fields such as this, and OnLoad only calls the utilities
        ' on a postback.
        Dim form As String = Request(New UploadPage, Nothing, Nothing)
        ' If the field is missing, the match fails and Groups(1).Value is "", which is then posted
        ' as an empty view state.
        Dim viewState As String = Regex.Match(form, "name=""__VIEWSTATE"" id=""__VIEWSTATE"" value=""([^""]*)""").Groups(1).Value
        ' The body has two parts split by the boundary "b": the view state, then a part named
        ' File1 with the filename and content. The closing "--b--" ends it.
        Dim body As String = "--b" & vbCrLf & "Content-Disposition: form-data; name=""__VIEWSTATE""" & vbCrLf & vbCrLf & viewState & vbCrLf &
            "--b" & vbCrLf & "Content-Disposition: form-data; name=""File1""; filename=""" & fileName & """" & vbCrLf &
            "Content-Type: text/plain" & vbCrLf & vbCrLf & content & vbCrLf & "--b--" & vbCrLf
        ' Posts to a fresh page whose directories are set before processing, because OnLoad reads
        ' them.
        Dim page As New UploadPage With {.BaseDir = baseDir, .SavePath = savePath}
        Request(page, "multipart/form-data; boundary=b", Encoding.UTF8.GetBytes(body))
        Return page.Results
    End Function

    Private Shared Function Request(ByVal page As Page, ByVal contentType As String, ByVal body As Byte()) As String
        Dim output As New StringWriter
        ' Sets HttpContext.Current so that code consulting the current context during processing
        ' sees this request.
        HttpContext.Current = New HttpContext(New BrowserRequest(output, contentType, body))
        page.ProcessRequest(HttpContext.Current)
        ' Flush pushes the rendered response into the StringWriter before it is read.
        HttpContext.Current.Response.Flush()
        Return output.ToString()
    End Function

    Private Class UploadPage
        Inherits Page

        ''' <summary>
        ''' The ID "File1" matches the part name in Post's body, which is how the posted file binds
        ''' to this control.
        ''' </summary>
        Private ReadOnly File1 As New HtmlInputFile With {.ID = "File1"}
        Public BaseDir, SavePath As String
        Public ReadOnly Results As New Hashtable

        ''' <summary>
        ''' The form and control are added before the base OnInit, so they exist before post data is
        ''' loaded. The HtmlForm also renders the __VIEWSTATE field that Post extracts.
        ''' </summary>
        Protected Overrides Sub OnInit(ByVal e As EventArgs)
            Dim form As New HtmlForm With {.ID = "Form1"}
            form.Controls.Add(File1)
            Controls.Add(form)
            MyBase.OnInit(e)
        End Sub

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            MyBase.OnLoad(e)
            ' On the GET the method returns here, so Results stays empty.
            If Not IsPostBack Then Return
            Results("GetFileName") = ClsFileHandling.GetFileName(File1)
            Results("GetFileExtension") = ClsFileHandling.GetFileExtension(File1)
            Results("GetAbsolutePath") = ClsFileHandling.GetAbsolutePath(File1)
            Results("GetFileLength") = ClsFileHandling.GetFileLength(File1)
            Results("IsFileExist") = ClsFileHandling.IsFileExist(File1)
            ' BaseDir is shared on ClsFileHandling and read by the one-argument UploadFile, so it
            ' is set just before that call.
            ClsFileHandling.BaseDir = BaseDir
            Results("UploadFile(BaseDir)") = ClsFileHandling.UploadFile(File1)
            Results("UploadFile(path)") = ClsFileHandling.UploadFile(File1, SavePath)
        End Sub
    End Class

    ''' <summary>A browser's request for the page: a GET, or a POST of the given body.</summary>
    Private Class BrowserRequest
        Inherits SimpleWorkerRequest

        Private ReadOnly contentType As String, body As Byte()

        Public Sub New(ByVal output As TextWriter, ByVal contentType As String, ByVal body As Byte())
            ' Requests "upload.aspx" with an empty query and writes the response to the given
            ' writer.
            MyBase.New("upload.aspx", "", output)
            Me.contentType = contentType
            Me.body = body
        End Sub

        Public Overrides Function GetHttpVerbName() As String
            ' A body of Nothing marks the GET made by Post; any body makes it a POST.
            Return If(body Is Nothing, "GET", "POST")
        End Function

        ''' <summary>
        ''' Supplies only the content type and length, and only for a POST; every other header comes
        ''' back as Nothing.
        ''' </summary>
        Public Overrides Function GetKnownRequestHeader(ByVal index As Integer) As String
            If body IsNot Nothing AndAlso index = HeaderContentType Then Return contentType
            If body IsNot Nothing AndAlso index = HeaderContentLength Then Return body.Length.ToString()
            Return Nothing
        End Function

        Public Overrides Function GetPreloadedEntityBody() As Byte()
            Return body
        End Function

        ''' <summary>
        ''' The whole body is preloaded, so the runtime never asks to read more of it.
        ''' </summary>
        Public Overrides Function IsEntireEntityBodyIsPreloaded() As Boolean
            Return True
        End Function
    End Class

End Class
