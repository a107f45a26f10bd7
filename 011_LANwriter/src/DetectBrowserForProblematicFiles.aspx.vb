' Code-behind page that declares the browser_vendor and label_uploads_folder_path elements as
' WithEvents fields.
Imports System.Web.UI

'file created for browser detection stage1

Public Class DetectBrowserForProblematicFiles
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    ''' <summary>
    ''' ASP.NET assigns this field from the markup element with the same id.
    ''' </summary>
    Protected WithEvents browser_vendor As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents label_uploads_folder_path As System.Web.UI.HtmlControls.HtmlGenericControl

#End Region
    Private BrowserFolderName
End Class
