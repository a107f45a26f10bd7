' Declares another markup-bound page class made up only of server control fields: two DataGrids,
' HtmlImage elements, labels, buttons, table rows and cells, and HtmlGenericControl elements for
' markup tags that have no dedicated HTML control class. Each Protected WithEvents field is filled
' by ASP.NET from the control with the same ID. Code in the class can then set visibility, image
' sources or text on these fields after page initialisation.
Namespace LANwriter
    Public Class JobQueueWait
        Inherits System.Web.UI.Page

        Protected WithEvents datalistUsers As System.Web.UI.WebControls.DataGrid
        Protected WithEvents Tr1 As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents trFTPTitle As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents tableHRForFTP As System.Web.UI.HtmlControls.HtmlTable
        Protected WithEvents Label1 As System.Web.UI.WebControls.Label
        Protected WithEvents Button1 As System.Web.UI.WebControls.Button
        Protected WithEvents trCD As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents trPen As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents buttonReturn As System.Web.UI.WebControls.Button
        Protected WithEvents trCDTitle As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents tdJobStatus As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents trPenTitle As System.Web.UI.HtmlControls.HtmlTableRow
        ''' <summary>
        ''' A Literal renders its Text verbatim into the page output, which makes it usable for
        ''' emitting script blocks. Text assigned to it is not HTML-encoded by default.
        ''' </summary>
        Protected WithEvents literalJavaScript As System.Web.UI.WebControls.Literal
        Protected WithEvents imgCD As System.Web.UI.HtmlControls.HtmlImage
        Protected WithEvents trCDBase As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents imgPen As System.Web.UI.HtmlControls.HtmlImage
        Protected WithEvents labelActiveCDUser As System.Web.UI.WebControls.Label
        Protected WithEvents labelActivePenUser As System.Web.UI.WebControls.Label
        Protected WithEvents datagridList As System.Web.UI.WebControls.DataGrid
        Protected WithEvents imgFTP As System.Web.UI.HtmlControls.HtmlImage
        Protected WithEvents currentQueue As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents currentQueueForCDPen As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents divdatagrid1 As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents divdatagrid As System.Web.UI.HtmlControls.HtmlGenericControl
    End Class
End Namespace
