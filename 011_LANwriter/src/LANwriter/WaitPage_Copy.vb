Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.Mail
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.ComponentModel
Imports System.Timers
Imports System.Drawing
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports Microsoft.Web.UI.WebControls
Imports System.Security.Principal
Imports System.Management
Imports System.Security.Cryptography
Imports Scripting
Imports ClsUtility

Namespace LANwriter
Public Class WaitPage_Copy
    Inherits System.Web.UI.Page

#Region "Web Form Designer Generated Code"

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    End Sub

    ''' <summary>
    ''' This runs on the page's Init event, which fires before Load. Anything InitializeComponent
    ''' sets up is ready before Load handlers run.
    ''' </summary>
    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Protected WithEvents trTransfer2 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents trTransfer3 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents tdFTPMessage As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents trTransfer4 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents Form1 As System.Web.UI.HtmlControls.HtmlForm
    ''' <summary>
    ''' The transfer log is a server TextBox, so its contents are posted back with the form.
    ''' </summary>
    Protected WithEvents textboxTransferLog As System.Web.UI.WebControls.TextBox

End Class
End Namespace
