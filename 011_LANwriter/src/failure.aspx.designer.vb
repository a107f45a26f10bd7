Option Strict On
Option Explicit On


Partial Public Class failure

    Protected WithEvents labelVolume As System.Web.UI.WebControls.Label
    Protected WithEvents labelVolume1 As System.Web.UI.WebControls.Label
    Protected WithEvents tdResult As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents tdActualError As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents tableGeneralErrors As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents tdJobStatus As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents tableEraseErrors As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents tableSpaceInsufficient As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents tableFatal As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents Label1 As System.Web.UI.WebControls.Label
    Protected WithEvents hrefTryAgain As System.Web.UI.HtmlControls.HtmlAnchor
    Protected WithEvents tableMain As System.Web.UI.HtmlControls.HtmlTable

End Class
