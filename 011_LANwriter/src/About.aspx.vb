' Web Forms page that defines no handlers, so the inherited Page base class handles every request.
Partial Public Class About
    Inherits System.Web.UI.Page

    Private designerPlaceholderDeclaration As System.Object

End Class
