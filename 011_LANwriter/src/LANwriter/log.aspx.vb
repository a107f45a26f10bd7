' Code-behind for the log page that declares a label for the FTP server name and two pairs of
' connected and not-connected panels, with no code here that switches between them.
Namespace LANwriter
Public Class log
    Inherits System.Web.UI.Page

    Protected WithEvents panelNotConnected11 As System.Web.UI.WebControls.Panel
    Protected WithEvents panelConnected11 As System.Web.UI.WebControls.Panel
    Protected WithEvents panelConnected As System.Web.UI.WebControls.Panel
    Protected WithEvents panelNotConnected As System.Web.UI.WebControls.Panel
    Protected WithEvents labelFTPservername As System.Web.UI.WebControls.Label

    Private designerPlaceholderDeclaration As System.Object

End Class
End Namespace
