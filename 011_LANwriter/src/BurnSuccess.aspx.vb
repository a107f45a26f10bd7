' Declares the server controls of a page that offers success, failure and later buttons, separate
' pen and CD result tables, volume labels and a copies row, with no logic of its own.
Imports System.Web.UI.HtmlControls

Public Class burnsuccess
    Inherits System.Web.UI.Page
    Protected WithEvents Label1 As System.Web.UI.WebControls.Label
    ''' <summary>
    ''' WithEvents lets a method in this class attach to these buttons' Click events with a Handles
    ''' clause.
    ''' </summary>
    Protected WithEvents buttonSuccess As System.Web.UI.WebControls.Button
    Protected WithEvents buttonFailure As System.Web.UI.WebControls.Button
    Protected WithEvents buttonLater As System.Web.UI.WebControls.Button
    Protected WithEvents tableMain As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents tablePenSuccess As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents tableCDSuccess As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents labelVolume As System.Web.UI.WebControls.Label
    Protected WithEvents labelVolume1 As System.Web.UI.WebControls.Label
    Protected WithEvents trCopies As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents tdCopies As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents tdJobStatus As System.Web.UI.HtmlControls.HtmlTableCell

    Private designerPlaceholderDeclaration As System.Object

End Class
