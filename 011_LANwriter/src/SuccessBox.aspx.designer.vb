Option Strict On
Option Explicit On


Partial Public Class SuccessBox

    '''<summary>
    '''tdCenter control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdCenter As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''literalJavaScript control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents literalJavaScript As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''tdHeader control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdHeader As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>
    '''tdFooter control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdFooter As Global.System.Web.UI.HtmlControls.HtmlGenericControl
End Class
