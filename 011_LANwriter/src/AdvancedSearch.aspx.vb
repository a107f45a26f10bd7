Option Explicit On 

Imports Microsoft.Web.UI.WebControls
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Data.SqlClient
Imports MetaBuilders.WebControls
Imports System.ComponentModel

''' <summary>
''' Code-behind for the advanced search page. The .aspx markup inherits this class, and each
''' Protected field below is bound to the server control whose ID matches the field name. If a field
''' is renamed without changing that ID, the field stays Nothing at run time.
''' </summary>
Public Class AdvancedSearch
    Inherits System.Web.UI.Page


#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub
    ''' <summary>
    ''' Literal controls write their Text into the page without HTML encoding. Whatever is put in
    ''' these four reaches the browser as raw markup or script.
    ''' </summary>
    Protected WithEvents literalJavaScriptPrerender As System.Web.UI.WebControls.Literal
    Protected WithEvents literalJavaScriptInitialize As System.Web.UI.WebControls.Literal
    Protected WithEvents literalJavaScriptBrowse As System.Web.UI.WebControls.Literal
    Protected WithEvents literalJavaScript As System.Web.UI.WebControls.Literal
    Protected WithEvents imagebuttonDVD As System.Web.UI.WebControls.ImageButton
    Protected WithEvents imagebuttonBrowseFiles As System.Web.UI.WebControls.ImageButton

    ''' <summary>
    ''' This runs on Init, before view state and posted form values are loaded, so no control holds
    ''' the user's input yet at this point.
    ''' </summary>
    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    ' -------------------------------------------------------------------
    ' ::STD::  Declarations & API function for retrieving drive serial #
    ' -------------------------------------------------------------------
    Private Declare Function GetVolumeInformation Lib "kernel32" Alias "GetVolumeInformationA" (ByVal lpRootPathName As String, ByVal lpVolumeNameBuffer As String, ByVal nVolumeNameSize As Long, ByVal lpVolumeSerialNumber _
      As Long, ByVal lpMaximumComponentLength As Long, ByVal lpFileSystemFlags As Long, ByVal lpFileSystemNameBuffer As String, ByVal nFileSystemNameSize As Long) As Long

    '--------------------------------------------------------
    'Declare Variable for Department Menu
    '--------------------------------------------------------
    Protected WithEvents datagridDepartmentMenu As DataGrid

    '-----------------------------------------------------------------
    ' Declare a Site Navigation Sort Link Button Inside the DataGrid
    '-----------------------------------------------------------------
    Protected WithEvents linkbuttonDepartment As LinkButton
    ''' <summary>
    ''' WithEvents allows handlers to be attached with Handles clauses. Removing it, or renaming the
    ''' field, makes any Handles clause that names the field fail to compile.
    ''' </summary>
    Protected WithEvents linkbuttonApprovedbyFirstName As LinkButton
    Protected WithEvents linkbuttonFirstName As LinkButton

    '---------------------------------------------------------
    'Declare Error Message
    '---------------------------------------------------------
    Protected WithEvents usrctrlErrMsg As ErrMsg

    '---------------------------------------------------------
    'Declare usercontrol of Datagrid Paging
    '---------------------------------------------------------
    Protected WithEvents uctrlDatagridPager As DataGridPager

    '---------------------------------------------------------
    'Declare Dropdownlist of Project Enabling Code
    '---------------------------------------------------------
    Protected WithEvents dropdownlistPenCD As DropDownList

    '---------------------------------------------------------
    'Declare Dropdownlist of StatusHead
    '---------------------------------------------------------
    Protected WithEvents dropdownlistStatusHead As DropDownList

    '-----------------------------------------------------------------------------------------------------------
    'imgSortUpApproved- Declare Image Button for Approved by Department sort up on the sortbutton in datagrid
    'ImagebuttonHistoryAvailable- Declare Image Button for Available expired on the sortbutton in datagrid
    '-----------------------------------------------------------------------------------------------------------
    Protected WithEvents imgSortUpApproved As ImageButton
    Protected WithEvents ImagebuttonHistoryAvailable As ImageButton

    '-------------------------------------------------
    'Declare Dropdownlist for Department menu
    '-------------------------------------------------
    Protected WithEvents dropdownlistDepartment As DropDownList

    '-----------------------------------------------------------------------------------------------------------
    'imgSortUp- Declare Image Button for First name sort up on the sortbutton in datagrid
    '-----------------------------------------------------------------------------------------------------------
    Protected WithEvents imgSortUp As ImageButton

    '-------------------------------------------------
    'Declare Dropdownlist for Name Field
    '-------------------------------------------------
    Protected WithEvents dropdownlistNameFieldsApproved As DropDownList
    Protected WithEvents dropdownlistNameFields As DropDownList

    '-----------------------------------------
    'Declare variables for Page Title
    '----------------------------------------
    Protected WithEvents labelPageTitle As System.Web.UI.WebControls.Label


    '----------------------------------------
    'Declare Text box for Search field
    '----------------------------------------
    Protected WithEvents textboxSearchFor As TextBox

    '----------------------------------------------------------------
    'Declare Drop down list for inspecting jobs status head
    '----------------------------------------------------------------
    Protected WithEvents dropdownlistInspecting As DropDownList
    Protected WithEvents dropdownlistInspectingJobs As DropDownList

    '-------------------------------------------------------------
    'Declare Radiobutton inside checkbox for Date, Size and Copied
    '-------------------------------------------------------------
    Protected WithEvents radiobuttonDateAny As RadioButton
    ''' <summary>
    ''' Each criterion pairs an "Any" radio button with a specific one. These are RadioButton web
    ''' controls, so each pair acts as one choice only when both share a GroupName in the markup.
    ''' </summary>
    Protected WithEvents radiobuttonDate As RadioButton
    Protected WithEvents radiobuttonSizeAny As RadioButton
    Protected WithEvents radiobuttonSize As RadioButton
    Protected WithEvents radiobuttonCopiesAny As RadioButton
    Protected WithEvents radiobuttonCopies As RadioButton
    Protected WithEvents radiobuttonRewritesAny As RadioButton
    Protected WithEvents radiobuttonRewrites As RadioButton

    '-------------------------------------------------
    'Declare Dropdownlist for Date field
    '-------------------------------------------------
    Protected WithEvents dropdownlistDate As DropDownList

    '-----------------------------------------------------------------------
    'Declare textbox for selecting date on dropdownlist for date field
    '-----------------------------------------------------------------------
    Protected WithEvents textboxStartDate As TextBox
    ''' <summary>
    ''' The start and end boxes only make sense as a range when dropdownlistDate asks for one. Their
    ''' text arrives as typed, so it must be parsed before it is used as a date.
    ''' </summary>
    Protected WithEvents textboxEndDate As TextBox

    '-------------------------------------------------
    'Declare Dropdownlist for Size field
    '-------------------------------------------------
    Protected WithEvents dropdownlistSize As DropDownList
    Protected WithEvents dropdownlistSizeUnits As DropDownList

    '-------------------------------------------------
    'Declare Dropdownlist for Media Filter
    '-------------------------------------------------
    Protected WithEvents dropdownlistMediaFilterSelectMedia As DropDownList
    Protected WithEvents dropdownlistMediaFilter As DropDownList

    '-------------------------------------------------
    'Declare Dropdownlist and text box for copies
    '                                      rewrites
    '-------------------------------------------------
    Protected WithEvents dropdownlistCopies As DropDownList
    ''' <summary>
    ''' These are HTML inputs run on the server, not TextBox controls. Their text is read and set
    ''' through Value rather than Text, and they raise ServerChange rather than TextChanged.
    ''' </summary>
    Protected WithEvents textboxCopies As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents dropdownlistRewrites As DropDownList
    Protected WithEvents textboxRewrites As System.Web.UI.HtmlControls.HtmlInputText

    '-------------------------------------------------
    'Declare Dropdownlist for Location
    '-------------------------------------------------
    Protected WithEvents dropdownlistLocation As DropDownList

    '--------------------------------------------------------------
    'Declare Dropdownlist for Status
    '                    and text box for Size
    '--------------------------------------------------------------
    Protected WithEvents dropdownlistStatus As DropDownList
    ''' <summary>
    ''' Like the copies and rewrites boxes, this is an HtmlInputText, so the size is read from
    ''' Value. The unit it is measured in comes from dropdownlistSizeUnits, not from this box.
    ''' </summary>
    Protected WithEvents textboxSize As HtmlControls.HtmlInputText

    '------------------------------------------------------
    'Variable to store the format of date for date picking
    '-----------------------------------------------------
    Protected WithEvents dtformat As HtmlControls.HtmlInputHidden
    ''' <summary>
    ''' The hidden inputs post their Value with the form but show nothing. This lets the date format
    ''' travel with the From and To boxes on every round trip.
    ''' </summary>
    Protected WithEvents textFrom As HtmlControls.HtmlInputText
    Protected WithEvents dtformatTo As HtmlControls.HtmlInputHidden
    Protected WithEvents textTo As HtmlControls.HtmlInputText

    '-----------------------------------------
    'Declare Datagrid
    '----------------------------------------
    Protected WithEvents datagridList As DataGrid

    '--------------------------------------------------------------------------------------------------------------------------------
    'Declare HTML Controls for Search information row,Datagrid and Datagrid div, buttons search for, rewrite, delete, Search for row
    '--------------------------------------------------------------------------------------------------------------------------------
    Protected WithEvents trDatagrid As System.Web.UI.HtmlControls.HtmlTableRow
    ''' <summary>
    ''' Server code can hide whole table rows or the grid's div through these controls. A control
    ''' whose Visible is False is not rendered at all, so client script cannot find it by ID on that
    ''' response.
    ''' </summary>
    Protected WithEvents divdatagrid As HtmlControls.HtmlGenericControl
    Protected WithEvents trSearchRow As System.Web.UI.HtmlControls.HtmlTableRow
    ''' <summary>
    ''' buttonSearchFor is an ImageButton, so its Click handler receives ImageClickEventArgs. The
    ''' rewrite and delete controls below are plain Buttons and get EventArgs instead.
    ''' </summary>
    Protected WithEvents buttonSearchFor As ImageButton
    Protected WithEvents buttonRewrite As Button
    Protected WithEvents buttonDelete As Button
    ''' <summary>
    ''' The delete buttons are separate controls, so each can be shown, hidden or handled on its
    ''' own.
    ''' </summary>
    Protected WithEvents buttonDeleteHistory As Button
    Protected WithEvents buttonDeleteNew As Button
    Protected WithEvents imagebuttonHistoryPrint As ImageButton
    Protected WithEvents trbuttons As System.Web.UI.HtmlControls.HtmlTableRow

    '-------------------------------------------------------------------------------------
    'Declare Anchor tags for expand and collapse, for select all and select none options.
    '-------------------------------------------------------------------------------------
    Protected WithEvents ahrefExpand As System.Web.UI.HtmlControls.HtmlAnchor
    ''' <summary>
    ''' Expand is an HtmlAnchor and collapse is a LinkButton. The LinkButton always posts back when
    ''' clicked, but the anchor does so only when a ServerClick handler is attached.
    ''' </summary>
    Protected WithEvents linkbuttonCollapse As LinkButton


    Protected WithEvents link_show_all_jobs As LinkButton
    '-------------------------------------------------------------------
    'Declare the sort up and down image buttons rollover on Last name
    '-------------------------------------------------------------------
    Protected WithEvents linkbuttonLastName As LinkButton
    Protected WithEvents linkbuttonApprovedbyLastName As LinkButton

    '-------------------------------------------------------------------
    'Declare Link for Explore Media
    '-------------------------------------------------------------------
    Protected WithEvents hrefExploreMedia As System.Web.UI.HtmlControls.HtmlAnchor

    '-------------------------------------------------------------------
    'Declare variable for main search rows 
    '-------------------------------------------------------------------
    Protected WithEvents table_search_rows As System.Web.UI.HtmlControls.HtmlTableRow

    '---------------------------------------------------------
    'Declare a link for Expand & Collapse 
    '  initial state is show
    '---------------------------------------------------------
    Protected WithEvents ahrefShowAdvancedSearchPanel As System.Web.UI.HtmlControls.HtmlAnchor

    '---------------------------------------------------------
    'Declare hidden link for hyperlink visibility
    '---------------------------------------------------------
    Protected WithEvents hiddenLinkVisibility As System.Web.UI.HtmlControls.HtmlInputHidden


    '---------------------------------------------------------
    'Variable to hold Subtitle
    '---------------------------------------------------------
    Protected WithEvents trSubtitle As System.Web.UI.HtmlControls.HtmlTableRow
    ''' <summary>
    ''' The subtitle row and its div are separate controls, so the text and the row's visibility can
    ''' be set independently.
    ''' </summary>
    Protected WithEvents divSubtitle As System.Web.UI.HtmlControls.HtmlGenericControl

    '------------------------------------------------
    'Variable to hold the pageing or not
    '------------------------------------------------
    Protected WithEvents tableShowPageingOrNot As System.Web.UI.HtmlControls.HtmlTable

    '-------------------------------------------------
    'Declare Dropdownlist for Data Content
    '-------------------------------------------------
    Protected WithEvents dropdownlistDataContent As System.Web.UI.WebControls.DropDownList

End Class
