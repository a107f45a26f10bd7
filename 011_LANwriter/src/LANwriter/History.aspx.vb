' Code-behind for the History web page, holding a Win32 volume-information import and a string
' builder field within the partial page class.
Imports System.Text
Imports System.Web.UI.WebControls
Imports Generic


Imports System.Web

Namespace LANwriter
Partial Class History
    Inherits System.Web.UI.Page


    ''' <summary>
    ''' The alias binds to the ANSI entry point, so String arguments are marshaled as ANSI text.
    ''' </summary>
    Private Declare Function GetVolumeInformation Lib "kernel32" Alias "GetVolumeInformationA" (ByVal lpRootPathName As String, ByVal lpVolumeNameBuffer As String, ByVal nVolumeNameSize As Long, ByVal lpVolumeSerialNumber As Long, ByVal lpMaximumComponentLength As Long, ByVal lpFileSystemFlags As Long, ByVal lpFileSystemNameBuffer As String, ByVal nFileSystemNameSize As Long) As Long

    ''' <summary>
    ''' Stays Nothing until assigned.
    ''' </summary>
    Dim sbd As StringBuilder

End Class
End Namespace
