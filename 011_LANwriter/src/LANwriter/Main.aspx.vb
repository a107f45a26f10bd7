' Code-behind for Main that adds no members to the base Page class.
Namespace LANwriter
Public Class Main
    Inherits System.Web.UI.Page


End Class
End Namespace
