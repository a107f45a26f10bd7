' Code-behind page whose WithEvents fields bind the browser_vendor and label_uploads_folder_path
' elements from its markup.
Imports System.Web.UI

'file created to supoort multiple browser types 

Public Class DetectBrowserExplore
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    ''' <summary>
    ''' The field name must match the element id in the markup.
    ''' </summary>
    Protected WithEvents label_uploads_folder_path As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents browser_vendor As System.Web.UI.HtmlControls.HtmlGenericControl

#End Region
    Private BrowserFolderName
End Class
