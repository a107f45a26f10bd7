' Web Forms page that defines no handlers, so the inherited Page base class handles every request.
Partial Public Class _500_error_landing
    Inherits System.Web.UI.Page

    Private designerPlaceholderDeclaration As System.Object

End Class
