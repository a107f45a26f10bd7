Option Strict On
Option Explicit On

Partial Public Class LWS_DatabaseRecovery

    '''<summary>
    '''buttonRestore control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents buttonRestore As System.Web.UI.WebControls.Button

    '''<summary>
    '''tdResult control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdResult As System.Web.UI.HtmlControls.HtmlGenericControl
End Class
