' Declares the controls of a database management page. They include buttons for backup,
' reinitialise, restore, archive backup, archive browsing and burning to media, hidden inputs and
' literals that carry values and script, and an ErrMsg user control with its error row.
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Public Class DatabaseManagement
    Inherits System.Web.UI.Page

    Protected WithEvents literalJavaScriptPostBack As System.Web.UI.WebControls.Literal
    Protected WithEvents buttonBackupDatabase As System.Web.UI.WebControls.Button
    Protected WithEvents buttonReinitializeDatabase As System.Web.UI.WebControls.Button
    Protected WithEvents buttonRestoreDatabase As System.Web.UI.WebControls.Button
    Protected WithEvents Form1 As System.Web.UI.HtmlControls.HtmlForm
    ''' <summary>
    ''' The values of HtmlInputHidden fields travel from client script to the server on each post
    ''' back.
    ''' </summary>
    Protected WithEvents textHiddenDriveMissing As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents buttonBackupArchiveJobs As System.Web.UI.WebControls.Button
    Protected WithEvents buttonBackupArchiveJobs1 As System.Web.UI.WebControls.Button
    ''' <summary>
    ''' The field name must match the ErrMsg control's ID in the markup for ASP.NET to assign it.
    ''' </summary>
    Protected WithEvents usrctrlErrMsg As ErrMsg
    Protected WithEvents textHiddenBackUp As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents literalJavaScript As System.Web.UI.WebControls.Literal
    Protected WithEvents textHidden As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents buttonBrowseArchiveVolumes As System.Web.UI.WebControls.Button
    Protected WithEvents buttonBurnArchivesToMedia As System.Web.UI.WebControls.Button
    Protected WithEvents trError As System.Web.UI.HtmlControls.HtmlTableRow

End Class
