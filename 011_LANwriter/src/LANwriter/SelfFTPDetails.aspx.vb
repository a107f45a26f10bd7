' Declares the controls of a form with text boxes for a server name, user name, password and
' display name, plus save and cancel buttons and an ErrMsg user control. No save or validation
' logic is present, so the fields are only bound to the markup.
Namespace LANwriter
Public Class SelfFTPDetails
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    Protected WithEvents labelSelfFTPServer As System.Web.UI.WebControls.Label
    Protected WithEvents textboxSelfFtpServerName As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label1 As System.Web.UI.WebControls.Label
    Protected WithEvents Label2 As System.Web.UI.WebControls.Label
    Protected WithEvents buttonSave As System.Web.UI.WebControls.Button
    Protected WithEvents buttonCancel As System.Web.UI.WebControls.Button
    Protected WithEvents textboxSelfFtpUserName As System.Web.UI.WebControls.TextBox
    Protected WithEvents tableForm As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents textboxSelfFtppassword As System.Web.UI.WebControls.TextBox
    Protected WithEvents Table1 As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents Label3 As System.Web.UI.WebControls.Label
    Protected WithEvents textDisplayName As System.Web.UI.WebControls.TextBox
    Protected WithEvents spanJobName As System.Web.UI.HtmlControls.HtmlGenericControl
    ''' <summary>
    ''' Typed as ErrMsg rather than a framework control, so code can use that control's own members
    ''' directly once the field is bound.
    ''' </summary>
    Protected WithEvents usrctrlErrMsg As ErrMsg

#End Region
End Class
End Namespace
