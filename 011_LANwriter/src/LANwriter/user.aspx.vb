' Declares the server-side fields of an ASP.NET page class that holds a user-account form. The
' form covers account name, first and last names, email, password with confirmation, privilege and
' department lists, CD and pen-drive capacity lists, file-size limits, copy counters, FTP options
' and a domain-authentication switch. Each Protected WithEvents field is set by the page framework
' to the markup control whose ID equals the field name, so renaming only one side leaves the field
' Nothing at run time. Importing the System.IO.File class lets its shared methods be called
' without the File prefix.
Imports System.Security.Principal
Imports System.IO.File
Imports LANwriter.Utility
Imports System.Web.UI.WebControls

Namespace LANwriter

    Public Class User
        Inherits System.Web.UI.Page

#Region " Page Controls Declaration "

        ''' <summary>
        ''' Fields from System.Web.UI.HtmlControls expose their content through properties such as
        ''' Value or InnerText, whereas the WebControls TextBox and Label use Text, so code moving
        ''' data between the two families must use each one's own property.
        ''' </summary>
        Protected WithEvents tdEmailID As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents textEmailID As System.Web.UI.HtmlControls.HtmlInputText
        Protected WithEvents labelEmailID As System.Web.UI.WebControls.Label
        Protected WithEvents labelUserName As System.Web.UI.WebControls.Label
        Protected WithEvents textUserName As System.Web.UI.WebControls.TextBox
        Protected WithEvents labelFirstName As System.Web.UI.WebControls.Label
        Protected WithEvents textFirstName As System.Web.UI.WebControls.TextBox
        Protected WithEvents labelLastName As System.Web.UI.WebControls.Label
        Protected WithEvents textLastName As System.Web.UI.WebControls.TextBox
        Protected WithEvents labelPassword As System.Web.UI.WebControls.Label
        Protected WithEvents labelPrivilege As System.Web.UI.WebControls.Label
        Protected WithEvents labelCopy As System.Web.UI.WebControls.Label
        Protected WithEvents checkboxCDCopy As System.Web.UI.WebControls.CheckBox
        Protected WithEvents buttonSave As System.Web.UI.WebControls.Button
        Protected WithEvents labelFile As System.Web.UI.WebControls.Label
        Protected WithEvents textFileSize As System.Web.UI.WebControls.TextBox
        ''' <summary>
        ''' The chosen entry is read through SelectedValue or SelectedIndex, and the list items must
        ''' be present again on postback, from view state or by rebinding, for the selection to be
        ''' restored.
        ''' </summary>
        Protected WithEvents dropdownlistPrivilege As System.Web.UI.WebControls.DropDownList
        Protected WithEvents labelDepartment As System.Web.UI.WebControls.Label
        Protected WithEvents dropdownlistDepartment As System.Web.UI.WebControls.DropDownList
        Protected WithEvents buttonCancel As System.Web.UI.WebControls.Button
        Protected WithEvents tdUsername As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents tdFirstname As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents tdLastname As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents tdPassword As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents tdFile As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents labeltitle As System.Web.UI.WebControls.Label
        Protected WithEvents labelTotal As System.Web.UI.WebControls.Label
        Protected WithEvents labelCurrent As System.Web.UI.WebControls.Label
        Protected WithEvents textCurrent As System.Web.UI.HtmlControls.HtmlInputText
        Protected WithEvents textSpoilt As System.Web.UI.HtmlControls.HtmlInputText
        Protected WithEvents tdTotal As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents tdCurrent As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents textTotal As System.Web.UI.WebControls.TextBox
        Protected WithEvents labelSpoiltTillDate As System.Web.UI.WebControls.Label
        Protected WithEvents textTotalSpoilt As System.Web.UI.WebControls.TextBox
        Protected WithEvents labelSpoilt As System.Web.UI.WebControls.Label
        Protected WithEvents tdTotalSpoilt As System.Web.UI.HtmlControls.HtmlTableCell
        ''' <summary>
        ''' Declaring table rows as HtmlTableRow lets server code set Visible to False, which leaves
        ''' the whole row, inputs included, out of the rendered HTML instead of only hiding it with
        ''' styling.
        ''' </summary>
        Protected WithEvents trCurrent As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents trSpoilt As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents textConfirmPassword As System.Web.UI.WebControls.TextBox
        Protected WithEvents textPassword As System.Web.UI.WebControls.TextBox
        Protected WithEvents labelConfirm As System.Web.UI.WebControls.Label
        Protected WithEvents tdConfirm As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents trConfirm As System.Web.UI.HtmlControls.HtmlTableRow
        ''' <summary>
        ''' Typed as ErrMsg rather than a built-in control, so the control placed in the markup
        ''' under this ID must be of that same type.
        ''' </summary>
        Protected WithEvents usrctrlErrMsg As ErrMsg
        Protected WithEvents labelPen As System.Web.UI.WebControls.Label
        Protected WithEvents tdPen As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents dropdownlistCDCapacity As System.Web.UI.WebControls.DropDownList
        Protected WithEvents dropdownlistPenDriveCapacity As System.Web.UI.WebControls.DropDownList
        Protected WithEvents trPassword As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents buttonChangePassword As System.Web.UI.WebControls.Button
        Protected WithEvents labelBurned As System.Web.UI.WebControls.Label
        Protected WithEvents textBurned As System.Web.UI.WebControls.TextBox
        Protected WithEvents tdBurned As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents buttonDepartment As System.Web.UI.WebControls.Button
        Protected WithEvents labelFTPServers As System.Web.UI.WebControls.Label
        Protected WithEvents linkbuttonFTPServer As System.Web.UI.WebControls.LinkButton
        Protected WithEvents trFTP As System.Web.UI.HtmlControls.HtmlTableRow
        ''' <summary>
        ''' A Literal writes its Text into the page with no enclosing element, which suits emitting
        ''' a script block; in its default PassThrough mode the text is not HTML-encoded.
        ''' </summary>
        Protected WithEvents literalJavaScript As System.Web.UI.WebControls.Literal

#End Region

        ''' <summary>
        ''' Hidden inputs travel with each form post, so a value placed in Value on the server or by
        ''' client script is read back from Value on the next postback.
        ''' </summary>
        Protected WithEvents textHidden As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents tdSpoilt As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents textHiddenNTLM As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents textFTPFileSize As System.Web.UI.HtmlControls.HtmlInputText
        Protected WithEvents textPenFileSize As System.Web.UI.WebControls.TextBox
        Protected WithEvents labelAccessOtherFTP As System.Web.UI.WebControls.Label
        Protected WithEvents checkboxOtherFTP As System.Web.UI.WebControls.CheckBox
        Protected WithEvents labelMaximumFTPUpload As System.Web.UI.WebControls.Label
        Protected WithEvents tdMaximumFTPUpload As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents labelUserNameValue As System.Web.UI.WebControls.Label
        Protected WithEvents labelDomain As System.Web.UI.WebControls.Label
        ''' <summary>
        ''' The markup control's ID must match this field name exactly as spelled for the binding to
        ''' work.
        ''' </summary>
        Protected WithEvents checkboxUseDomainAuthention As System.Web.UI.WebControls.CheckBox
        Protected WithEvents trDomain As System.Web.UI.HtmlControls.HtmlTableRow
        ''' <summary>
        ''' 64 and 65536 are single powers of two, so the two constants share no bits and can be
        ''' combined with Or or tested with And without interfering.
        ''' </summary>
        Private Const GROUP_USERS As Integer = 64
        Private Const CHANGEPASS As Integer = 65536

    End Class

End Namespace
