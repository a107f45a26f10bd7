' Declares a web page class made up only of server control fields, which ASP.NET binds by ID to
' elements in the page markup. These include three separate ErrMsg user controls, a DataGrid,
' table rows and cells, and buttons that handlers can reach through the WithEvents fields.
Namespace LANwriter
    Public Class JobQueue
        Inherits System.Web.UI.Page

        Protected WithEvents buttonOk As System.Web.UI.WebControls.Button
        Protected WithEvents trCD As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents buttonReturn As System.Web.UI.WebControls.Button
        Protected WithEvents trCDTitle As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents trCDBase As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents Tr1 As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents labelTextCD As System.Web.UI.WebControls.Label
        Protected WithEvents labelText As System.Web.UI.WebControls.Label
        Protected WithEvents trPen As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents usrctrlErrMsg As ErrMsg
        Protected WithEvents usrctrlErrMsg2 As ErrMsg
        Protected WithEvents literalJavaScript As System.Web.UI.WebControls.Literal
        Protected WithEvents usrctrlErrMsg3 As ErrMsg
        Protected WithEvents tdJobStatus As System.Web.UI.HtmlControls.HtmlTableCell
        ''' <summary>
        ''' The field is typed as a DataGrid, so the markup control with this ID must be a DataGrid
        ''' to match.
        ''' </summary>
        Protected WithEvents datalistUsers As System.Web.UI.WebControls.DataGrid
        Protected WithEvents trPenTitle As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents trFTPTitle As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents Tr3 As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents tableHRForFTP As System.Web.UI.HtmlControls.HtmlTable
    End Class
End Namespace
