Option Strict On
Option Explicit On

Partial Public Class LWError

    '''<summary>
    '''Table1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Table1 As System.Web.UI.HtmlControls.HtmlTable

    '''<summary>
    '''trServerError control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents trServerError As System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''trSQLError control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents trSQLError As System.Web.UI.HtmlControls.HtmlTableRow
End Class
