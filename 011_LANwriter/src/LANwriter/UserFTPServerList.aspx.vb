Namespace LANwriter
Partial Public Class UserFTPServerList
    Inherits System.Web.UI.Page

End Class
End Namespace
