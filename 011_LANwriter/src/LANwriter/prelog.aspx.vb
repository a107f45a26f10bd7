' Declares the same connected and not-connected panels and FTP server name label as the log page,
' with no code of its own acting on them.
Namespace LANwriter
Public Class prelog
    Inherits System.Web.UI.Page

    Protected WithEvents panelNotConnected11 As System.Web.UI.WebControls.Panel
    Protected WithEvents panelConnected11 As System.Web.UI.WebControls.Panel
    Protected WithEvents panelConnected As System.Web.UI.WebControls.Panel
    Protected WithEvents panelNotConnected As System.Web.UI.WebControls.Panel
    Protected WithEvents labelFTPservername As System.Web.UI.WebControls.Label

    Private designerPlaceholderDeclaration As System.Object

End Class
End Namespace
