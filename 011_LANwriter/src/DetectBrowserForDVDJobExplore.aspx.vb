' Code-behind page that binds four server HTML elements, including spanVolume and spanVolumeLabel,
' through WithEvents fields.
Imports System.Web.UI

'File created for browser detection

Public Class DetectBrowserForDVDJobExplore
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    Protected WithEvents browser_vendor As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents label_uploads_folder_path As System.Web.UI.HtmlControls.HtmlGenericControl
    ''' <summary>
    ''' WithEvents lets Handles clauses attach to this element's server events.
    ''' </summary>
    Protected WithEvents spanVolume As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents spanVolumeLabel As System.Web.UI.HtmlControls.HtmlGenericControl

#End Region
    Private BrowserFolderName
End Class
