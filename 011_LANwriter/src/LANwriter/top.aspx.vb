' Declares a web page class that adds nothing to System.Web.UI.Page.
Namespace LANwriter
Public Class top
    Inherits System.Web.UI.Page
End Class
End Namespace
