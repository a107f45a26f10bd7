' Partial web page class with a StringBuilder and an untyped field, which last one request because
' ASP.NET builds a new page object each time.
Imports System.Text

Partial Public Class Step_2
    Inherits System.Web.UI.Page

    Private textBuilder As StringBuilder
    Private storedValue As Object
End Class
