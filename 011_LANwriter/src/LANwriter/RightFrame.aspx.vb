' Page class with no members of its own, so it behaves exactly as System.Web.UI.Page.
Namespace LANwriter
Public Class RightFrame
    Inherits System.Web.UI.Page

End Class
End Namespace
