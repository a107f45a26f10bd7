Option Strict Off
Option Explicit On

Partial Public Class About

    '''<summary>
    '''strongCompany control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents strongCompany As Global.System.Web.UI.HtmlControls.HtmlGenericControl
End Class
