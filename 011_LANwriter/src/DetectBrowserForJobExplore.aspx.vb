' Code-behind page that binds two server HTML elements from its markup as WithEvents fields.
Imports System.Web.UI

'File created for browser detection


Public Class DetectBrowserForJobExplore
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    Protected WithEvents browser_vendor As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents label_uploads_folder_path As System.Web.UI.HtmlControls.HtmlGenericControl

#End Region
    ''' <summary>
    ''' Declared with no type, so it is an Object.
    ''' </summary>
    Private BrowserFolderName
End Class
