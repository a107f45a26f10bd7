Option Strict On
Option Explicit On


Namespace LANwriter
Partial Public Class History

    '''<summary>
    '''imagebuttonDVD control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imagebuttonDVD As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''imagebuttonBrowseFiles control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imagebuttonBrowseFiles As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''linkbuttonDepartmentT control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonDepartmentT As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''linkbuttonFirstNameT control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonFirstNameT As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''datagridDepartmentMenuT control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents datagridDepartmentMenuT As Global.System.Web.UI.WebControls.DataGrid

    '''<summary>
    '''datagridDepartmentMenu control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents datagridDepartmentMenu As Global.System.Web.UI.WebControls.DataGrid

    '''<summary>
    '''linkbuttonStatusAll control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonStatusAll As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''linkbuttonApprovedbyFirstName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonApprovedbyFirstName As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''linkbuttonMediaAll control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonMediaAll As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''linkbuttonDepartment control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonDepartment As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''linkbuttonFirstName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonFirstName As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''checkboxCopy control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents checkboxCopy As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''ImagebuttonHistoryAvailable control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ImagebuttonHistoryAvailable As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''linkbuttonTUserName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonTUserName As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''dropdownlistNameFieldsT control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dropdownlistNameFieldsT As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''uctrlDatagridPager control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uctrlDatagridPager As Global.LANwriter.DataGridPagerN

    '''<summary>
    '''uctrlDatagridPagerT control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uctrlDatagridPagerT As Global.LANwriter.DataGridPagerN

    '''<summary>
    '''dropdownlistNameFields control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dropdownlistNameFields As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''dropdownlistNameFieldsApproved control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dropdownlistNameFieldsApproved As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''dropdownlistUser control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dropdownlistUser As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''textCreatedForID control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textCreatedForID As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''linkbuttonAllUsers control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonAllUsers As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''labelSlash control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents labelSlash As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''linkbuttonSelectedUser control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonSelectedUser As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''textCreatedFor control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textCreatedFor As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''dropdownlistSelectedUsers control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dropdownlistSelectedUsers As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''buttonApprove control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents buttonApprove As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''buttonBurn control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents buttonBurn As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''imagebuttonSearch control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imagebuttonSearch As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''ImagebuttonCancelSearch control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ImagebuttonCancelSearch As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''i_dg_find_1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents i_dg_find_1 As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''i_dg_cancel_find_1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents i_dg_cancel_find_1 As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''usrctrlErrMsg control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents usrctrlErrMsg As Global.LANwriter.ErrMsg

    '''<summary>
    '''usrctrlSearchControl control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents usrctrlSearchControl As Global.LANwriter.SearchControl

    '''<summary>
    '''usrctrlSearchControlT control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents usrctrlSearchControlT As Global.LANwriter.SearchControl

    '''<summary>
    '''dropdownlistStatusHead control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dropdownlistStatusHead As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''buttonRevoke control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents buttonRevoke As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''dropdownlistStatus control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dropdownlistStatus As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''imgSortUp control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgSortUp As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''imgSortUpApproved control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgSortUpApproved As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''imgSortUpT control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgSortUpT As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''buttonDelete control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents buttonDelete As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''datagridTotal control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents datagridTotal As Global.System.Web.UI.WebControls.DataGrid

    '''<summary>
    '''imagebuttonSearchT control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imagebuttonSearchT As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''ImagebuttonCancelSearchT control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ImagebuttonCancelSearchT As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''divdatagrid control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divdatagrid As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divdatagrid1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divdatagrid1 As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''i_dg_find_1T control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents i_dg_find_1T As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''i_dg_cancel_find_1T control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents i_dg_cancel_find_1T As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''trDatagrid control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents trDatagrid As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''trSearchRow control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents trSearchRow As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''trAllHistory control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents trAllHistory As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''trDropdown control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents trDropdown As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''trDatagridT control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents trDatagridT As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''trSearchRowT control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents trSearchRowT As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''trbuttons control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents trbuttons As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''labelDateLabel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents labelDateLabel As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''labelDbDate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents labelDbDate As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''dropdownlistDepartment control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dropdownlistDepartment As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''dropdownlistPenCD control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dropdownlistPenCD As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''buttonDeleteHistory control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents buttonDeleteHistory As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''labelFind control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents labelFind As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''labelFindT control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents labelFindT As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''labelPendingUser control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents labelPendingUser As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''trHistoryUser control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents trHistoryUser As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''trPendingUser control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents trPendingUser As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''labelHistoryUser control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents labelHistoryUser As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''labelHistoryUserAdmin control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents labelHistoryUserAdmin As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''labelPendingUserAdmin control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents labelPendingUserAdmin As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''iamageuser control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents iamageuser As Global.System.Web.UI.WebControls.Image

    '''<summary>
    '''trHistoryAdmin control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents trHistoryAdmin As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''trHistoryAdminSub control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents trHistoryAdminSub As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''trPendingAdmin control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents trPendingAdmin As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''trPendingAdminSub control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents trPendingAdminSub As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''hrefExploreMedia control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hrefExploreMedia As Global.System.Web.UI.HtmlControls.HtmlAnchor

    '''<summary>
    '''buttonDeleteNew control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents buttonDeleteNew As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''labeluserDropdown control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents labeluserDropdown As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''dropdownlistDepartmentT control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dropdownlistDepartmentT As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''tableShowPageingOrNot control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tableShowPageingOrNot As Global.System.Web.UI.HtmlControls.HtmlTable

    '''<summary>
    '''tableShowPageingOrNotT control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tableShowPageingOrNotT As Global.System.Web.UI.HtmlControls.HtmlTable

    '''<summary>
    '''buttonApprovers control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents buttonApprovers As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''buttonPurge control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents buttonPurge As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''linkbuttonHistory control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonHistory As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''imagebuttonHistoryPrint control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imagebuttonHistoryPrint As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''linkbuttonSummary control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonSummary As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''linkbuttonSummaryPrint control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonSummaryPrint As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''buttonRewrite control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents buttonRewrite As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''linkbuttonLastName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonLastName As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''linkbuttonApprovedbyLastName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonApprovedbyLastName As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''linkbuttonStatusUnapproved control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonStatusUnapproved As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''linkbuttonStatusApproved control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonStatusApproved As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''linkbuttonMediaCD control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonMediaCD As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''linkbuttonMediaPen control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonMediaPen As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''linkbuttonMediaFTP control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonMediaFTP As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''linkbuttonLastNameT control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonLastNameT As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''tdHistoryTopLink control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdHistoryTopLink As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>
    '''tdSummaryTopLink control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdSummaryTopLink As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>
    '''tdPendingTop control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdPendingTop As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>
    '''buttonEdit control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents buttonEdit As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''tdEditJob control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdEditJob As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>
    '''Button1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Button1 As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''textHidden control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textHidden As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''textHiddenJobFolder control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textHiddenJobFolder As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''textHiddenWrite control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textHiddenWrite As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''textHiddenRewrite control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textHiddenRewrite As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''linkbuttonStatusIncomplete control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonStatusIncomplete As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''literalJavaScript control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents literalJavaScript As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''literalJavaScriptBrowse control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents literalJavaScriptBrowse As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''literalJavaScriptSearch control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents literalJavaScriptSearch As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''trDate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents trDate As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''buttonResumePending control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents buttonResumePending As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''buttonResumeCompleted control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents buttonResumeCompleted As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''buttonDuplicate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents buttonDuplicate As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''textHiddenEdit control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textHiddenEdit As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''textHiddenErrorMove control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textHiddenErrorMove As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''textHiddenEndSearch control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textHiddenEndSearch As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''textHiddenEndSearchT control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textHiddenEndSearchT As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''trAllHistory1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents trAllHistory1 As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''datagridList control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents datagridList As Global.System.Web.UI.WebControls.DataGrid

    '''<summary>
    '''linkbuttonStatus control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonStatus As Global.System.Web.UI.WebControls.LinkButton

End Class
End Namespace
