Namespace LANwriter
Partial Public Class UserList
    Inherits System.Web.UI.Page

End Class
End Namespace
