Option Explicit On 

Partial Public Class failure
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object


#End Region

End Class
