' Declares the server-side controls of a Page subclass: two hidden inputs, buttons, an image
' button, a text box, labels, a DataGrid, HTML containers, and two controls of the project's own
' ErrMsg and SearchControl types. Every field is Protected WithEvents, so ASP.NET assigns each one
' the control with the same ID in the markup, and a Handles clause can wire its events.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace LANwriter
Public Class DepartmentMaster
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Hidden input values are posted back with the form, so a flag stored here or in
    ''' hiddenLoadFirstTime survives round trips that ordinary page fields do not.
    ''' </summary>
    Protected WithEvents hdnFirstTime As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents i_dg_find_1 As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents Button1 As System.Web.UI.WebControls.Button
    Protected WithEvents usrctrlErrMsg As ErrMsg
    Protected WithEvents ImagebuttonCancelSearch As System.Web.UI.WebControls.ImageButton
    Protected WithEvents buttonAdd As System.Web.UI.WebControls.Button
    Protected WithEvents hiddenLoadFirstTime As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents usrctrlSearchControl As SearchControl
    Protected WithEvents tableShowPageingOrNot As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents textAddDepartment As System.Web.UI.WebControls.TextBox
    Protected WithEvents labelFind As System.Web.UI.WebControls.Label
    Protected WithEvents datagridList As System.Web.UI.WebControls.DataGrid
    Protected WithEvents divdatagrid As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents trSearchRow As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents i_dg_cancel_find_1 As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents buttonClose As System.Web.UI.WebControls.Button
    Protected WithEvents literalJavaScriptSearch As System.Web.UI.WebControls.Literal
    Protected WithEvents labelDepartment As System.Web.UI.WebControls.Label

End Class
End Namespace
