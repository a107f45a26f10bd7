' Declares an icon size enumeration and a web page class that holds an FTP connection, table and
' label controls for job status and volume display, and several scratch fields, with no methods,
' so these members only carry state between whatever code assigns and reads them.
Imports DbConnection
Imports System
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Management
Imports System.Security
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports System.DirectoryServices
Imports LANwriter.LanWriterUtil
Imports LANwriter.DAOperations
Imports LANwriter.UserOperations
Imports LANwriter.TaskOperations
Imports LANwriter.TransactionOperations
Imports CreateCD_BL
Imports System.Runtime.Serialization.Formatters.Binary
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.DateInterval


Imports System.Messaging
Imports LANwriter.TransactionOperations.EmailDetails

Imports CreateCD_BL.CCDBase
Imports CreateCD_BL.DiskAndVolumeDetails
Imports System.Threading.Thread
Imports System.Runtime.InteropServices
Imports System.Exception
Imports System.Security.Cryptography

''' <summary>
''' Explicit values fix Small at 0 and Large at 1, so integers converted to this enum map directly
''' onto those two sizes.
''' </summary>
Public Enum IconSize
    Small = 0
    Large = 1
End Enum

Public Class UploadFiles
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' WithEvents lets Handles clauses in this class bind to the connection's events, and the field
    ''' stays Nothing until assigned.
    ''' </summary>
    Public WithEvents objFTPClient As EnterpriseDT.Net.Ftp.FTPConnection
    Protected WithEvents tdJobStatus As HtmlControls.HtmlTableCell
    Protected WithEvents tableWrite As HtmlControls.HtmlTable
    Protected WithEvents labelVolume1 As Label
    Protected WithEvents labelVolume As Label

    ''' <summary>
    ''' These scratch fields are private to the page and start at their type defaults: 0, Nothing or
    ''' False.
    ''' </summary>
    Dim intValue As Integer
    Dim objFTPServer As clsFTPServer
    Dim lngValue As Long
    Dim blnFlag As Boolean
    Dim strValue As String = ""
    Dim objValue As Object
    Public g As Guid
    Public strCreateDirectory As String
End Class
