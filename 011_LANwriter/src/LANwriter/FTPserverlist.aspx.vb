' Holds the control fields of the FTP server list page and a Page_Init that calls the empty
' designer InitializeComponent. Every control is declared WithEvents, so a handler can attach to
' it through a Handles clause. The imported namespaces let the control types be named without
' qualification.
Imports System, System.Web.UI, System.Web.UI.WebControls, System.Web.UI.HtmlControls
Imports MetaBuilders.WebControls
Imports CreateCD_BL.CCDBase

Namespace LANwriter
    ''' <summary>
    ''' Code-behind for the list page. ASP.NET binds each field to the markup control whose id
    ''' matches the field name.
    ''' </summary>
    Public Class FTPServerList
        Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

        'This call is required by the Web Form Designer.
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

        End Sub

        ''' <summary>
        ''' Custom control types are used here alongside the standard web controls. Their behaviour
        ''' is defined in their own classes.
        ''' </summary>
        Protected WithEvents uctrlDatagridPager As DataGridPager
        Protected WithEvents usrctrlSearchControl As SearchControl
        Protected WithEvents dropdownlistDepartment As System.Web.UI.WebControls.DropDownList
        Protected WithEvents buttonAdd As System.Web.UI.WebControls.Button
        Protected WithEvents buttonDelete As System.Web.UI.WebControls.Button
        Protected WithEvents datagridList As System.Web.UI.WebControls.DataGrid
        Protected WithEvents usrctrlErrMsg As ErrMsg
        Protected WithEvents dropdownlistNameFields As System.Web.UI.WebControls.DropDownList
        Protected WithEvents imgSortUp As System.Web.UI.WebControls.ImageButton
        Protected WithEvents buttonEdit As System.Web.UI.WebControls.Button
        Protected WithEvents checkboxCopy As System.Web.UI.WebControls.CheckBox
        Protected WithEvents labelTitle As System.Web.UI.WebControls.Label
        Protected WithEvents linkbuttonServer As System.Web.UI.WebControls.LinkButton
        Protected WithEvents dropdownlistPrivilege As System.Web.UI.WebControls.DropDownList
        Protected WithEvents dropdownlistPrivilegeHead As System.Web.UI.WebControls.DropDownList
        Protected WithEvents Label1 As System.Web.UI.WebControls.Label
        Protected WithEvents labelFind As System.Web.UI.WebControls.Label
        Protected WithEvents imagebuttonSearch As System.Web.UI.WebControls.ImageButton
        Protected WithEvents ImagebuttonCancelSearch As System.Web.UI.WebControls.ImageButton
        Protected WithEvents buttonClose As System.Web.UI.WebControls.Button
        Protected WithEvents i_dg_find_1 As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents i_dg_cancel_find_1 As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents tableShowPageingOrNot As System.Web.UI.HtmlControls.HtmlTable
        Protected WithEvents trSearchRow As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents dropdownlistStatusHead As System.Web.UI.WebControls.DropDownList
        Protected WithEvents divdatagrid As System.Web.UI.HtmlControls.HtmlGenericControl

        ''' <summary>
        ''' InitializeComponent is empty, so this Init handler only keeps the designer's call
        ''' pattern.
        ''' </summary>
        Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
            'CODEGEN: This method call is required by the Web Form Designer
            'Do not modify it using the code editor.
            InitializeComponent()
        End Sub

#End Region
        ''' <summary>
        ''' Declared outside the designer region but bound the same way, since WithEvents and a
        ''' matching control id are all the binding needs.
        ''' </summary>
        Protected WithEvents literalJavaScriptSearch As System.Web.UI.WebControls.Literal

    End Class
End Namespace
