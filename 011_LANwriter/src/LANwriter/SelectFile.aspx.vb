' Holds the controls of a page with a TreeView, select and close buttons, a title label and an
' ErrMsg user control; no handlers or logic appear here.
Namespace LANwriter
Public Class SelectFile
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    Protected WithEvents buttonClose As System.Web.UI.WebControls.Button
    Protected WithEvents treeHierarchy As Microsoft.Web.UI.WebControls.TreeView
    Protected WithEvents tdHeader As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents labelTitle As System.Web.UI.WebControls.Label
    Protected WithEvents usrctrlErrMsg As ErrMsg
    Protected WithEvents buttonSelect As System.Web.UI.WebControls.Button

#End Region

    Dim objValue As Object
End Class
End Namespace
