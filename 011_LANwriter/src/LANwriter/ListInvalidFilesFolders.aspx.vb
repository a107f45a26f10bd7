' Declares the code-behind class of an ASP.NET web form. Each Protected WithEvents field is filled
' by the page framework from the markup control with the same ID, so handlers can attach to it
' with Handles clauses. The controls cover several groups: link buttons and drop-down lists, data
' grids, server-side table rows and paragraphs that can be shown or hidden, and image buttons and
' anchors. Two private DataTable fields hold tabular data for the page instance. Option Strict and
' Option Explicit make the compiler reject implicit narrowing conversions, late binding and
' undeclared variables anywhere in the file.
Option Strict On
Option Explicit On

Imports System.Data.SqlClient
Imports DatabaseAdmin
Imports ClsUtility.ClsUtility
Imports System.Web.UI

Namespace LANwriter
    ''' <summary>
    ''' Inheriting Page puts the class in the ASP.NET page lifecycle. A new instance is built for
    ''' each request, so its fields start fresh on every postback.
    ''' </summary>
    Public Class ListInvalidFilesFolders : Inherits System.Web.UI.Page

        ''' <summary>
        ''' A Literal renders its Text as it stands, with no wrapping element, so whatever is
        ''' assigned reaches the browser unchanged.
        ''' </summary>
        Protected WithEvents literalExplore As System.Web.UI.WebControls.Literal
        Protected WithEvents linkbuttonPower As System.Web.UI.WebControls.LinkButton
        Protected WithEvents linkbuttonNormal As System.Web.UI.WebControls.LinkButton
        Protected WithEvents linkbuttonApprover As System.Web.UI.WebControls.LinkButton
        Protected WithEvents linkbuttonAdministrator As System.Web.UI.WebControls.LinkButton
        Protected WithEvents LinkbuttonCurrent As System.Web.UI.WebControls.LinkButton
        Protected WithEvents LinkbuttonSuspended As System.Web.UI.WebControls.LinkButton
        ''' <summary>
        ''' An ImageButton posts the form back when clicked. Its Click event also carries the x and
        ''' y of the click within the image.
        ''' </summary>
        Protected WithEvents imagebuttonDelete As System.Web.UI.WebControls.ImageButton
        Protected WithEvents imagebuttonDeleteAll As System.Web.UI.WebControls.ImageButton
        Protected WithEvents imagebuttonDeleteLong As System.Web.UI.WebControls.ImageButton
        Protected WithEvents imagebuttonDeleteAllLong As System.Web.UI.WebControls.ImageButton
        Protected WithEvents linkbuttonDepartment As System.Web.UI.WebControls.LinkButton
        ''' <summary>
        ''' With WithEvents, the grid's item, paging and sort events can be handled through Handles
        ''' clauses on this field.
        ''' </summary>
        Protected WithEvents datagridDepartmentMenu As System.Web.UI.WebControls.DataGrid
        Protected WithEvents linkbuttonLastName As System.Web.UI.WebControls.LinkButton
        Protected WithEvents dropdownlistDepartment As System.Web.UI.WebControls.DropDownList
        Protected WithEvents datagridList As System.Web.UI.WebControls.DataGrid
        Protected WithEvents imagebuttonSearch As System.Web.UI.WebControls.ImageButton
        ''' <summary>
        ''' This field is typed as ErrMsg rather than a framework control, so its members come from
        ''' that type and not from System.Web.UI.WebControls.
        ''' </summary>
        Protected WithEvents usrctrlErrMsg As ErrMsg
        Protected WithEvents dropdownlistNameFields As System.Web.UI.WebControls.DropDownList
        Protected WithEvents imgSortUp As System.Web.UI.WebControls.ImageButton
        Protected WithEvents checkboxCopy As System.Web.UI.WebControls.CheckBox
        Protected WithEvents linkbuttonUser As System.Web.UI.WebControls.LinkButton
        Protected WithEvents dropdownlistPrivilege As System.Web.UI.WebControls.DropDownList
        Protected WithEvents dropdownlistPrivilegeHead As System.Web.UI.WebControls.DropDownList
        Protected WithEvents labelFind As System.Web.UI.WebControls.Label
        ''' <summary>
        ''' A page has only one server-side HtmlForm, and the postbacks from the buttons above go
        ''' through it.
        ''' </summary>
        Protected WithEvents Form1 As System.Web.UI.HtmlControls.HtmlForm
        Protected WithEvents linkbuttonAllStatus As System.Web.UI.WebControls.LinkButton
        Protected WithEvents linkbuttonFirstName As System.Web.UI.WebControls.LinkButton
        Protected WithEvents buttonAdd As System.Web.UI.WebControls.Button
        Protected WithEvents buttonEdit As System.Web.UI.WebControls.Button
        Protected WithEvents buttonSuspend As System.Web.UI.WebControls.Button
        Protected WithEvents buttonActivate As System.Web.UI.WebControls.Button
        Protected WithEvents buttonDelete As System.Web.UI.WebControls.Button
        Protected WithEvents dropdownlistStatusHead As System.Web.UI.WebControls.DropDownList
        ''' <summary>
        ''' An HtmlTableRow exists on the server only when its markup row has runat="server".
        ''' Setting Visible to False leaves the row out of the rendered HTML entirely, rather than
        ''' hiding it with CSS.
        ''' </summary>
        Protected WithEvents Tr1 As System.Web.UI.HtmlControls.HtmlTableRow
        ''' <summary>
        ''' Because a Literal adds no tags of its own, it can emit a script block directly into the
        ''' page.
        ''' </summary>
        Protected WithEvents literalJavaScript As System.Web.UI.WebControls.Literal
        Protected WithEvents literalJavaScriptSearch As System.Web.UI.WebControls.Literal
        Protected WithEvents imagebuttonFolderC As System.Web.UI.WebControls.ImageButton
        Protected WithEvents imagebuttonFile As System.Web.UI.WebControls.ImageButton
        Protected WithEvents imagebuttonFileC As System.Web.UI.WebControls.ImageButton
        Protected WithEvents hrefExplorer As System.Web.UI.HtmlControls.HtmlAnchor
        Protected WithEvents buttonRefresh As System.Web.UI.WebControls.Button
        ''' <summary>
        ''' A hidden input's Value is posted back with the form, so it carries a value from one
        ''' request to the next without view state.
        ''' </summary>
        Protected WithEvents hiddenLoadFirstTime As System.Web.UI.HtmlControls.HtmlInputHidden
        ''' <summary>
        ''' An HtmlGenericControl is any element, here presumably a div, marked runat="server". Its
        ''' Style and Attributes collections can be changed from server code.
        ''' </summary>
        Protected WithEvents divdatagrid1 As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents datagridCorrupt As System.Web.UI.WebControls.DataGrid
        Protected WithEvents divdatagrid As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents linkbuttonAll As System.Web.UI.WebControls.LinkButton
        Protected WithEvents linkbuttonFile As System.Web.UI.WebControls.LinkButton
        Protected WithEvents linkbuttonFolder As System.Web.UI.WebControls.LinkButton
        Protected WithEvents linkbuttonAllC As System.Web.UI.WebControls.LinkButton
        Protected WithEvents linkbuttonFileC As System.Web.UI.WebControls.LinkButton
        Protected WithEvents linkbuttonFolderC As System.Web.UI.WebControls.LinkButton
        Protected WithEvents trTitle As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents trSpace As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents trGrid As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents trSpaceC As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents trTitleC As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents trGridC As System.Web.UI.HtmlControls.HtmlTableRow
        ''' <summary>
        ''' The rows and paragraphs declared from here on are HTML elements, not web controls, so
        ''' they have Visible and InnerText or InnerHtml but no Text property.
        ''' </summary>
        Protected WithEvents trNoRecords As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents pTitle As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents p2Title As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents pTitleC As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents p2TitleC As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents pTitleWithCode As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents pTitleCWithCode As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents trNote As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents tdNote As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents buttonClose As System.Web.UI.WebControls.Button
        Protected WithEvents imagebuttonExplorerC As System.Web.UI.WebControls.ImageButton
        Protected WithEvents imagebuttonExplorerFolderC As System.Web.UI.WebControls.ImageButton
        Protected WithEvents imagebuttonExplorerFolderVC As System.Web.UI.WebControls.ImageButton
        Protected WithEvents imagebuttonExplorer As System.Web.UI.WebControls.ImageButton
        Protected WithEvents imagebuttonExplorerFolder As System.Web.UI.WebControls.ImageButton
        Protected WithEvents hrefExplorerC As System.Web.UI.HtmlControls.HtmlAnchor
        Protected WithEvents imagebuttonExplorerFolderV As System.Web.UI.WebControls.ImageButton
        Protected WithEvents imageJob As System.Web.UI.WebControls.ImageButton
        Protected WithEvents imageJobC As System.Web.UI.WebControls.ImageButton

#Region "Module Variables"

        ''' <summary>
        ''' These tables are private instance fields. Because the page object is recreated per
        ''' request, anything stored here is lost after the response unless it is saved in view
        ''' state, session or another store.
        ''' </summary>
        Private _recordList As DataTable
        Private _recordSeries As DataTable

#End Region
    End Class
End Namespace
