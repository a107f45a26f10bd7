' Code-behind for the erase wait page, holding typed references to its server controls, such as
' transfer rows, progress and write tables, timing and percentage spans, volume labels, a job
' status cell and a transfer log box. The page runtime fills these fields from the markup.
' Page_Init then runs an empty InitializeComponent, so the class adds nothing beyond those
' references.
Imports System.Web
Imports System.Web.Mail
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.ComponentModel
Imports System.Timers
Imports System.Drawing
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports System.Security.Principal
Imports System.Security.Cryptography
Imports Scripting
Imports ClsUtility

Namespace LANwriter
Public Class WaitPage_Erase
    Inherits System.Web.UI.Page

#Region "Web Form Designer Generated Code"

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs on Init, so anything later placed in InitializeComponent is set up before later page
    ''' events touch the controls.
    ''' </summary>
    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' Each Protected WithEvents field is bound to the markup control whose ID matches its name, so
    ''' renaming only one side leaves the field Nothing at run time.
    ''' </summary>
    Protected WithEvents trTransfer2 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents trTransfer3 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents trTransfer4 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents tdFTPMessage As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents tableProgress As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents spanTime As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents spanPercent As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents spanTimeElapsed As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents labelVolume As System.Web.UI.WebControls.Label
    Protected WithEvents labelVolume1 As System.Web.UI.WebControls.Label
    Protected WithEvents tableWrite As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents tdJobStatus As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents textboxTransferLog As System.Web.UI.WebControls.TextBox

End Class
End Namespace
