''' <summary>
''' Page class whose fields fall into matching CD, pen and FTP sets, each with a DataGrid, header
''' row, empty-state row, count span and image button. It also has a close button, a delete button
''' and a hidden first-load field. It holds only these declarations, with no handlers or Init
''' wiring, and sits outside the LANwriter namespace block that the other page classes use.
''' </summary>
Public Class LoggedInUsers
    Inherits System.Web.UI.Page

#Region "Designer Generated Code"

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

    ''' <summary>
    ''' Like every field here, this one is filled only if the markup has a control with exactly this
    ''' ID.
    ''' </summary>
    Protected WithEvents buttonUserLogClose As System.Web.UI.WebControls.Button
    Protected WithEvents spanNumberOfCDJobs As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents spanNumberOfPenJobs As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents spanNumberOfFTPJobs As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents tdUserLogFTP As System.Web.UI.HtmlControls.HtmlTableCell
    ''' <summary>
    ''' An ImageButton posts the form back and raises Click with the clicked image coordinates, so
    ''' any handler gets ImageClickEventArgs rather than plain EventArgs.
    ''' </summary>
    Protected WithEvents imagebuttonPenQueue As System.Web.UI.WebControls.ImageButton
    Protected WithEvents imagebuttonCDQueue As System.Web.UI.WebControls.ImageButton
    Protected WithEvents imagebuttonFTP As System.Web.UI.WebControls.ImageButton
    Protected WithEvents deleteButton As System.Web.UI.WebControls.ImageButton
    Protected WithEvents thUserLogCD As System.Web.UI.HtmlControls.HtmlTableCell
    ''' <summary>
    ''' A DataGrid shows rows only after a data source is assigned and DataBind is called.
    ''' </summary>
    Protected WithEvents tableActiveUserCD As System.Web.UI.WebControls.DataGrid
    Protected WithEvents tableActiveUserPen As System.Web.UI.WebControls.DataGrid
    Protected WithEvents tableActiveUserFTP As System.Web.UI.WebControls.DataGrid
    Protected WithEvents trUserLogCD As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents thUserLogPen As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents trUserLogPen As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents thUserLogFTP As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents trUserLogFTP As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents trCDHeader As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents trPenHeader As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents trFTPHeader As System.Web.UI.HtmlControls.HtmlTableRow
    ''' <summary>
    ''' HtmlTableRow Visible set to False leaves the row out of the rendered table entirely, not
    ''' merely hidden.
    ''' </summary>
    Protected WithEvents trNoCDJobs As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents trNoPenJobs As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents trNoFTPJobs As System.Web.UI.HtmlControls.HtmlTableRow
    ''' <summary>
    ''' The hidden input's Value is posted back with the form, so it keeps its value across round
    ''' trips.
    ''' </summary>
    Protected WithEvents hiddenLoadFirstTime As System.Web.UI.HtmlControls.HtmlInputHidden

#End Region


End Class
