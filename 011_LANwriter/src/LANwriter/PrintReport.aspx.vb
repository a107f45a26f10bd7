' Declares the server controls for a report page: three DataGrids, several DropDownLists, sort
' ImageButtons, and table rows, cells and divs that wrap the grids. No handlers or methods appear
' here, so nothing in this class reads or changes the controls. ASP.NET gives each Protected field
' the control in the markup whose ID matches the field's name. A field with no matching control
' stays Nothing, so renaming one side without the other leaves the field unset.
Imports Microsoft.Web.UI.WebControls
Imports System.Web.UI.WebControls

Namespace LANwriter
Public Class PrintReport
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    ''' <summary>
    ''' WithEvents lets a handler attach to this control through a Handles clause, so renaming the
    ''' field breaks both the markup binding and any such clause.
    ''' </summary>
    Protected WithEvents checkboxCopy As System.Web.UI.WebControls.CheckBox
    Protected WithEvents ImagebuttonHistoryAvailable As System.Web.UI.WebControls.ImageButton
    Protected WithEvents linkbuttonTUserName As System.Web.UI.WebControls.LinkButton
    Protected WithEvents hrefExplorer As System.Web.UI.HtmlControls.HtmlAnchor
    Protected WithEvents dropdownlistNameFieldsT As System.Web.UI.WebControls.DropDownList
    Protected WithEvents dropdownlistNameFields As System.Web.UI.WebControls.DropDownList
    Protected WithEvents dropdownlistNameFieldsApproved As System.Web.UI.WebControls.DropDownList
    Protected WithEvents datagridList As System.Web.UI.WebControls.DataGrid
    Protected WithEvents dropdownlistStatusHead As System.Web.UI.WebControls.DropDownList
    Protected WithEvents dropdownlistStatus As System.Web.UI.WebControls.DropDownList
    Protected WithEvents imgSortUp As System.Web.UI.WebControls.ImageButton
    Protected WithEvents imgSortUpApproved As System.Web.UI.WebControls.ImageButton
    Protected WithEvents imgSortUpT As System.Web.UI.WebControls.ImageButton
    ''' <summary>
    ''' Divs and table rows are declared as server controls so that code can set Visible on them. A
    ''' control with Visible set to False renders no HTML at all.
    ''' </summary>
    Protected WithEvents divdatagrid As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents trDatagridT As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents dropdownlistDepartment As System.Web.UI.WebControls.DropDownList
    Protected WithEvents dropdownlistPenCD As System.Web.UI.WebControls.DropDownList
    Protected WithEvents trHistoryAdmin As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents hrefExploreMedia As System.Web.UI.HtmlControls.HtmlAnchor
    Protected WithEvents dropdownlistDepartmentT As System.Web.UI.WebControls.DropDownList
    Protected WithEvents labelTitle As System.Web.UI.WebControls.Label
    Protected WithEvents tdTitle As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents tdPageTitle As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents datagridArchival As System.Web.UI.WebControls.DataGrid
    Protected WithEvents trDataGridArchival As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents divdatagrid2 As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents datagridTotal As System.Web.UI.WebControls.DataGrid
    Protected WithEvents trDatagrid As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents divdatagrid1 As System.Web.UI.HtmlControls.HtmlGenericControl

    ''' <summary>
    ''' Dim at class level makes this field Private, and it is Nothing until it is assigned. It has
    ''' no WithEvents and is not tied to any markup control.
    ''' </summary>
    Dim sb As System.Text.StringBuilder
#End Region
End Class


End Namespace
