' Code-behind for the MediaUnavailable page that only declares handles to its server controls: two
' buttons, two labels, table rows and a cell, two data grids, generic containers, a table and a
' literal. ASP.NET assigns each WithEvents field to the markup control with the same ID. Renaming
' only one side leaves that field Nothing at run time, and any Handles clause on it then never
' fires.
Namespace LANwriter
Public Class MediaUnavailable
    Inherits System.Web.UI.Page

    
    Protected WithEvents buttonOk As System.Web.UI.WebControls.Button
    Protected WithEvents trCD As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents labelText As System.Web.UI.WebControls.Label
    Protected WithEvents buttonReturn As System.Web.UI.WebControls.Button
    Protected WithEvents trCDTitle As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents trCDBase As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents Tr1 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents tdJobStatus As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents trFTPTitle As System.Web.UI.HtmlControls.HtmlTableRow
    ''' <summary>
    ''' Despite its name, this field is typed as a DataGrid, so the markup control with this ID has
    ''' to be a DataGrid too.
    ''' </summary>
    Protected WithEvents datalistUsers As System.Web.UI.WebControls.DataGrid
    Protected WithEvents trPenTitle As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents datagridList As System.Web.UI.WebControls.DataGrid
    Protected WithEvents currentQueue As System.Web.UI.HtmlControls.HtmlGenericControl

    Protected WithEvents currentQueueForCDPen As System.Web.UI.HtmlControls.HtmlGenericControl

    Protected WithEvents divdatagrid1 As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents tableHRForFTP As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents divdatagrid As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents trPen As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents labelTextCD As System.Web.UI.WebControls.Label
    ''' <summary>
    ''' A Literal writes its text into the response as given, which lets script text be emitted at
    ''' this spot in the page.
    ''' </summary>
    Protected WithEvents literalJavaScript As System.Web.UI.WebControls.Literal

End Class
End Namespace
