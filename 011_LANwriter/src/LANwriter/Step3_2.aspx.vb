' Declares the controls of a status page: separate tables for pen success, CD success, fatal
' error, erase, write and progress, and spans for time, percent and status. Because each outcome
' has its own server table, code can show one and hide the rest through Visible.
Namespace LANwriter
Public Class Step3_2
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    Protected WithEvents labelTitle As System.Web.UI.WebControls.Label
    Protected WithEvents hrefTryAgain As System.Web.UI.HtmlControls.HtmlAnchor
    Protected WithEvents tablePenSuccess As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents tableCDSuccess As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents tableFatal As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents tdResult As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents trerror As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents tableErase As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents tableWrite As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents spanTime As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents tableProgress As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents spanPercent As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents spanStatus As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents labelVolume As System.Web.UI.WebControls.Label
    Protected WithEvents labelVolume1 As System.Web.UI.WebControls.Label
    Protected WithEvents tdJobStatus As System.Web.UI.HtmlControls.HtmlTableCell

#End Region

    ''' <summary>
    ''' Private and Nothing at first. A new Page object serves each request, so this reference does
    ''' not outlive the request.
    ''' </summary>
    Dim csburner As LANwriterWrapper.clsBurner
    ''' <summary>
    ''' A structure, so it is never Nothing. Because it is Public, inline expressions in the page
    ''' markup can read it.
    ''' </summary>
    Public g As Guid

End Class

End Namespace
