Option Strict On
Option Explicit On


Namespace LANwriter
Partial Public Class UserList
    
    '''<summary>
    '''linkbuttonAll control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonAll As Global.System.Web.UI.WebControls.LinkButton
    
    '''<summary>
    '''linkbuttonPower control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonPower As Global.System.Web.UI.WebControls.LinkButton
    
    '''<summary>
    '''linkbuttonNormal control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonNormal As Global.System.Web.UI.WebControls.LinkButton
    
    '''<summary>
    '''linkbuttonApprover control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonApprover As Global.System.Web.UI.WebControls.LinkButton
    
    '''<summary>
    '''linkbuttonAdministrator control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonAdministrator As Global.System.Web.UI.WebControls.LinkButton
    
    '''<summary>
    '''LinkbuttonCurrent control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LinkbuttonCurrent As Global.System.Web.UI.WebControls.LinkButton
    
    '''<summary>
    '''LinkbuttonSuspended control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LinkbuttonSuspended As Global.System.Web.UI.WebControls.LinkButton
    
    '''<summary>
    '''linkbuttonDepartment control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonDepartment As Global.System.Web.UI.WebControls.LinkButton
    
    '''<summary>
    '''datagridDepartmentMenu control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents datagridDepartmentMenu As Global.System.Web.UI.WebControls.DataGrid
    
    '''<summary>
    '''linkbuttonLastName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonLastName As Global.System.Web.UI.WebControls.LinkButton
    
    '''<summary>
    '''dropdownlistDepartment control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dropdownlistDepartment As Global.System.Web.UI.WebControls.DropDownList
    
    '''<summary>
    '''datagridList control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents datagridList As Global.System.Web.UI.WebControls.DataGrid
    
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
    '''usrctrlSearchControl control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents usrctrlSearchControl As Global.LANwriter.SearchControl
    
    '''<summary>
    '''usrctrlErrMsg control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents usrctrlErrMsg As Global.LANwriter.ErrMsg
    
    '''<summary>
    '''dropdownlistNameFields control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dropdownlistNameFields As Global.System.Web.UI.WebControls.DropDownList
    
    '''<summary>
    '''imgSortUp control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgSortUp As Global.System.Web.UI.WebControls.ImageButton
    
    '''<summary>
    '''checkboxCopy control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents checkboxCopy As Global.System.Web.UI.WebControls.CheckBox
    
    '''<summary>
    '''labelTitle control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents labelTitle As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''linkbuttonUser control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonUser As Global.System.Web.UI.WebControls.LinkButton
    
    '''<summary>
    '''dropdownlistPrivilege control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dropdownlistPrivilege As Global.System.Web.UI.WebControls.DropDownList
    
    '''<summary>
    '''dropdownlistPrivilegeHead control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dropdownlistPrivilegeHead As Global.System.Web.UI.WebControls.DropDownList
    
    '''<summary>
    '''labelFind control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents labelFind As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''tableShowPageingOrNot control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tableShowPageingOrNot As Global.System.Web.UI.HtmlControls.HtmlTable
    
    '''<summary>
    '''Form1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Form1 As Global.System.Web.UI.HtmlControls.HtmlForm
    
    '''<summary>
    '''linkbuttonAllStatus control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonAllStatus As Global.System.Web.UI.WebControls.LinkButton
    
    '''<summary>
    '''linkbuttonFirstName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents linkbuttonFirstName As Global.System.Web.UI.WebControls.LinkButton
    
    '''<summary>
    '''trSearchRow control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents trSearchRow As Global.System.Web.UI.HtmlControls.HtmlTableRow
    
    '''<summary>
    '''buttonAdd control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents buttonAdd As Global.System.Web.UI.WebControls.Button
    
    '''<summary>
    '''buttonEdit control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents buttonEdit As Global.System.Web.UI.WebControls.Button
    
    '''<summary>
    '''buttonSuspend control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents buttonSuspend As Global.System.Web.UI.WebControls.Button
    
    '''<summary>
    '''buttonActivate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents buttonActivate As Global.System.Web.UI.WebControls.Button
    
    '''<summary>
    '''buttonDelete control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents buttonDelete As Global.System.Web.UI.WebControls.Button
    
    '''<summary>
    '''divdatagrid control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divdatagrid As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    
    '''<summary>
    '''dropdownlistStatusHead control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dropdownlistStatusHead As Global.System.Web.UI.WebControls.DropDownList
    
    '''<summary>
    '''Tr1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Tr1 As Global.System.Web.UI.HtmlControls.HtmlTableRow
    
    '''<summary>
    '''uctrlDatagridPager control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uctrlDatagridPager As Global.LANwriter.DataGridPagerN
    
    '''<summary>
    '''textHiddenEndSearch control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textHiddenEndSearch As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    
    '''<summary>
    '''literalJavaScript control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents literalJavaScript As Global.System.Web.UI.WebControls.Literal
    
    '''<summary>
    '''literalJavaScriptSearch control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents literalJavaScriptSearch As Global.System.Web.UI.WebControls.Literal
    
    '''<summary>
    '''literalJavaScriptEmail control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents literalJavaScriptEmail As Global.System.Web.UI.WebControls.Literal
    
    '''<summary>
    '''textHiddenEmail control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textHiddenEmail As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    
    '''<summary>
    '''buttonImport control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents buttonImport As Global.System.Web.UI.HtmlControls.HtmlInputButton
End Class
End Namespace
