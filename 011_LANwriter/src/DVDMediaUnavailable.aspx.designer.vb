Option Strict On
Option Explicit On


Public Class DVDMediaUnavailable
    Inherits System.Web.UI.Page

    Protected WithEvents datagridList As System.Web.UI.WebControls.DataGrid
    Protected WithEvents Tr1 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents trCDTitle As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents spanUser As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents buttonReturn As System.Web.UI.WebControls.Button
    Protected WithEvents labelTextCD As System.Web.UI.WebControls.Label
    Protected WithEvents trSingleDriveForCDAndDVD As System.Web.UI.HtmlControls.HtmlTableRow

    Private designerPlaceholderDeclaration As System.Object

End Class
