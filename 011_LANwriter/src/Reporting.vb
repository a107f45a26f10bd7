Public Partial Class Reporting
    Inherits System.Web.UI.Page

End Class
