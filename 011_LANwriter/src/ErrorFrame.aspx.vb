Option Explicit On 

Imports ClsUtility.ClsUtility

Public Class ErrorFrame
    Inherits System.Web.UI.Page
 #Region " Web Form Designer Generated Code "

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object


#End Region
   ''' <summary>
   ''' Public field that is Nothing until something assigns it, so readers must allow for Nothing.
   ''' </summary>
   Public strErrorSource As String
End Class
