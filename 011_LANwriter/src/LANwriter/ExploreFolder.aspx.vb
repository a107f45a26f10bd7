' Declares the controls of a Page subclass built around a TreeView from
' Microsoft.Web.UI.WebControls, along with buttons, a link button, labels, an anchor, HTML spans
' and a table cell, plus two private working fields. The Protected WithEvents fields are bound by
' control ID from the markup.
Imports System.Data.SqlClient
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Xml
Imports CreateCD_BL
Imports System.Security.Principal
Imports System.Web.UI.WebControls.Image
Imports System.Web.UI.Page
Imports Microsoft.Web.UI.WebControls


Namespace LANwriter
Public Class ExploreFolder
    Inherits System.Web.UI.Page

    Protected WithEvents literalJavaScript As System.Web.UI.WebControls.Literal
    Protected WithEvents buttonSelect As System.Web.UI.WebControls.Button
    Protected WithEvents treeHierarchy As Microsoft.Web.UI.WebControls.TreeView
    ''' <summary>
    ''' A class-level Dim makes this field Private and not event-bound. The page object is recreated
    ''' for each request, so this reader and rootNode hold nothing across postbacks.
    ''' </summary>
    Dim srcXmlReader As XmlReader
    Private rootNode As Microsoft.Web.UI.WebControls.TreeNode
    Protected WithEvents labelTitle As System.Web.UI.WebControls.Label
    Protected WithEvents labelUser As System.Web.UI.WebControls.Label
    Protected WithEvents buttonBrowse As System.Web.UI.WebControls.Button
    Protected WithEvents usrctrlErrMsg As ErrMsg
    Protected WithEvents spanSubHeadingUser As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents spanSubHeadingTitle As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents tdMainTitle As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents linkbuttonBrowse As System.Web.UI.WebControls.LinkButton
    Protected WithEvents hrefExploreMedia As System.Web.UI.HtmlControls.HtmlAnchor

End Class
End Namespace
