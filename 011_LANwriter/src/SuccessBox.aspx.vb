' Partial web page class with one untyped field that lasts only for the current request's page
' instance.
Partial Public Class SuccessBox
    Inherits System.Web.UI.Page

    Private storedValue As Object
End Class
