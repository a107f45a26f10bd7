' Code-behind for a page that holds the state of an FTP upload run. That state covers an
' EnterpriseDT FTPConnection, an FTP server object, progress and timing strings, stop, complete
' and resume flags, and upload and remote folder paths for resuming. The page's controls include a
' tree view, progress tables, percent and status spans, elapsed-time labels and a stop button.
' ASP.NET builds a new Page instance for each request, so none of these plain fields keep their
' values from one request to the next on their own.
Imports Microsoft.Web.UI.WebControls
Imports System.Timers
Imports System.Runtime.CompilerServices
Imports System
Imports EnterpriseDT.Net
Imports System.Windows.Forms

Imports EnterpriseDT.Net.Ftp
Imports EnterpriseDT.Util

Namespace LANwriter
Public Class PostUploadFiles
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "
    Protected WithEvents literalJavaScript As System.Web.UI.WebControls.Literal

    Protected WithEvents trSuccess2 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents treeHierarchy As Microsoft.Web.UI.WebControls.TreeView
    Protected WithEvents panelFTPLog As System.Web.UI.WebControls.Panel
    Protected WithEvents trTransfer3 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents panelLocalProgress As System.Web.UI.WebControls.Panel
    Protected WithEvents Tr1 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents tableProgress As System.Web.UI.HtmlControls.HtmlTable
    ''' <summary>
    ''' Because this field is WithEvents, a method with a Handles clause on objFTPClient receives
    ''' the connection's events once the field is assigned. Assigning a new instance unhooks those
    ''' handlers from the old connection and attaches them to the new one.
    ''' </summary>
    Public WithEvents objFTPClient As EnterpriseDT.Net.Ftp.FTPConnection
    Protected WithEvents btnStop As System.Web.UI.WebControls.Button
    Protected WithEvents labelVolume As System.Web.UI.WebControls.Label
    Protected WithEvents labelVolume1 As System.Web.UI.WebControls.Label
    Protected WithEvents tableProgress1 As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents spanPercent As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents spanStatus As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents Label2 As System.Web.UI.WebControls.Label
    Protected WithEvents labelStarttime As System.Web.UI.WebControls.Label
    Protected WithEvents labelTimeElapsed As System.Web.UI.WebControls.Label
    Protected WithEvents Label4 As System.Web.UI.WebControls.Label
    Protected WithEvents labelTimeElapsedLocal As System.Web.UI.WebControls.Label
    Protected WithEvents Label5 As System.Web.UI.WebControls.Label

    Protected WithEvents tdJobStatus As System.Web.UI.HtmlControls.HtmlTableCell


#End Region

    Private intEBookId As Integer
    Dim objFTPServer As CreateCD_BL.CCDBase.clsFTPServer
    Dim blnFTPOK As Boolean
    Dim strPush As String
    Dim lgliVolume As Long
    Dim strStatus As String
    Dim blnComplete As Boolean
    Dim strTotalTransferTime As String
    Dim strTotalLocalCopyTime As String
    Dim blnStopped As Boolean
    Dim blnResume As Boolean
    ''' <summary>
    ''' This field and the volume size are Longs, so byte totals above the Integer limit of
    ''' 2,147,483,647 (about 2 GB) do not overflow.
    ''' </summary>
    Dim llTotalSizeInBytes As Long
    Public uploadpathResume As String
    Public remotefolderResume As String

    Private designerPlaceholderDeclaration As System.Object

    Public g As Guid

    Protected WithEvents label1 As System.Web.UI.WebControls.Label


End Class
End Namespace
