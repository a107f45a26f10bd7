' Declares the controls of a Page subclass made of several Panel groups, each with its own
' buttons, plus labels, a table cell, an image and one private untyped field. A Panel renders its
' children only while its Visible property is true, so setting those flags chooses which group of
' buttons the response shows. Every field except failureState is Protected WithEvents and is bound
' by control ID from the markup.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace LANwriter
Public Class FTPFailure
    Inherits System.Web.UI.Page

    Protected WithEvents buttonRetry As System.Web.UI.WebControls.Button
    Protected WithEvents buttonFailure As System.Web.UI.WebControls.Button
    Protected WithEvents btnInterruptRetry As System.Web.UI.WebControls.Button
    Protected WithEvents btnLaterInterrupt As System.Web.UI.WebControls.Button
    Protected WithEvents FTpDefaultError As System.Web.UI.WebControls.Panel
    Protected WithEvents FTPInternetConnectivity As System.Web.UI.WebControls.Panel
    Protected WithEvents FTPComponentAvailability As System.Web.UI.WebControls.Panel
    Protected WithEvents FTPServerUnreachable As System.Web.UI.WebControls.Panel
    Protected WithEvents btnDefaultRetry As System.Web.UI.WebControls.Button
    Protected WithEvents btnFTPComponent As System.Web.UI.WebControls.Button
    Protected WithEvents btnserverReachable As System.Web.UI.WebControls.Button
    Protected WithEvents btnLaterDefault As System.Web.UI.WebControls.Button
    Protected WithEvents btnLaterComponent As System.Web.UI.WebControls.Button
    Protected WithEvents btnLaterUnreachable As System.Web.UI.WebControls.Button
    Protected WithEvents FTPLocalServer As System.Web.UI.WebControls.Panel
    Protected WithEvents btnLocalServer As System.Web.UI.WebControls.Button
    Protected WithEvents btnLater_Local As System.Web.UI.WebControls.Button
    Protected WithEvents btnResumeNow As System.Web.UI.WebControls.Button
    Protected WithEvents btnResumeLater As System.Web.UI.WebControls.Button
    Protected WithEvents FtpUploadInterrupted As System.Web.UI.WebControls.Panel
    ''' <summary>
    ''' Declared As Object, so any value fits and member access on it is late-bound. As a Private
    ''' page field, it is reset on each request.
    ''' </summary>
    Dim failureState As Object
    Protected WithEvents labelVolume As System.Web.UI.WebControls.Label
    Protected WithEvents labelVolume1 As System.Web.UI.WebControls.Label
    Protected WithEvents Button1 As System.Web.UI.WebControls.Button
    Protected WithEvents Button2 As System.Web.UI.WebControls.Button
    Protected WithEvents FTPLocalServerFileError As System.Web.UI.WebControls.Panel
    Protected WithEvents FTpInterrupt As System.Web.UI.WebControls.Panel
    ''' <summary>
    ''' A server-side HtmlTableCell can have its content replaced through InnerText or InnerHtml
    ''' before the page renders.
    ''' </summary>
    Protected WithEvents tdJobStatus As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents imgFTPInterrupted As System.Web.UI.HtmlControls.HtmlImage

End Class
End Namespace
