Option Strict Off
Option Explicit On 

Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports System.Collections

Namespace LANwriter
Public Class ApproverList
    Inherits System.Web.UI.Page

    Protected WithEvents linkbuttonDepartment As LinkButton
    Protected WithEvents linkbuttonFirstName As LinkButton
    Protected WithEvents datagridDepartmentMenu As DataGrid
    Protected WithEvents dropdownlistDepartment As DropDownList
    Protected WithEvents datagridList As DataGrid
    Protected WithEvents imagebuttonSearch As ImageButton
    Protected WithEvents ImagebuttonCancelSearch As ImageButton
    Protected WithEvents i_dg_find_1 As HtmlGenericControl
    Protected WithEvents i_dg_cancel_find_1 As HtmlGenericControl
    Protected WithEvents usrctrlSearchControl As SearchControl
    Protected WithEvents usrctrlErrMsg As ErrMsg
    Protected WithEvents uctrlDatagridPager As DataGridPager
    Protected WithEvents buttonEdit As Button
    Protected WithEvents checkboxCopy As CheckBox
    Protected WithEvents labelTitle As Label
    Protected WithEvents dropdownlistPrivilege As DropDownList
    Protected WithEvents dropdownlistPrivilegeHead As DropDownList
    Protected WithEvents labelFind As Label
    Protected WithEvents tableShowPageingOrNot As HtmlTable
    Protected WithEvents Form1 As HtmlForm
    Protected WithEvents Tr1 As HtmlTableRow
    Protected WithEvents dropdownlistStatusHead As DropDownList
    Protected WithEvents tableNew As HtmlTable
    Protected WithEvents tablePending As HtmlTable
    Protected WithEvents labelNewTitle As Label
    Protected WithEvents labelPendingTitle As Label
    Protected WithEvents linkbuttonLastName As LinkButton
    Protected WithEvents trSearchRow As HtmlTableRow
    Protected WithEvents buttonClose As Button
    Protected WithEvents imagebuttonSendMail As ImageButton
    Protected WithEvents literalJavaScript As Literal
    Protected WithEvents literalJavaScriptSearch As Literal

    'Variables
    Private strApproverError As String

#Region " Methods "
    'Returns the arraylist of approvers.
    Private Function GetList() As ArrayList

        ' catchError is passed as the error callback, so any failure reported through it is added
        ' to strApproverError rather than thrown here.
        Return Common.Utility.DomainUsers.GetAdminApprovers(AddressOf catchError)

    End Function

    'Throws error message in the event of error.
    Private Sub catchError(ByVal ex As Exception)

        ' gbool_is_ess_on picks the message: when on, the exception is logged and message 3000 is
        ' appended; otherwise only MU0012 is appended.
        If gbool_is_ess_on = True Then

            Common.Utility.LogError(ex.Source, ex.ToString, ErrorLogFile)
            ' Messages are appended with +=, so several failures in one request are joined with no
            ' separator.
            Me.strApproverError += Common.Utility.GetMessage("3000")  'Unable to retrieve approver details. Please try again later. If problem persists, contact your administrator
        Else

            Me.strApproverError += Common.Utility.GetMessage("MU0012") 'Session timeout

        End If

    End Sub

    'Initializes the page.
    Private Sub Initialize()

        'Register Javascript files.
        AddClientScriptInclude("JavaScript", "../Public/JavaScript/validate.js")
        AddClientScriptInclude("JavaScript", "../Public/JavaScript/submitForm.js")
        AddClientScriptInclude("JavaScript", "../Public/JavaScript/admin/approver.js")

        ' The image button posts back only if MailToApprover returns true, because a false return
        ' from onclick cancels the click.
        Me.imagebuttonSendMail.Attributes.Add("onclick", "return MailToApprover();")

        Me.dropdownlistStatusHead.Attributes.Add("onchange", "return SelectStatus();")
        Me.datagridList.Attributes.Add("onclick", "return ProcessValues(this.id);")


        ' The delegation flag decides whether the search control and the search button drive
        ' datagridList or datagridDepartmentMenu; Page_Load repeats the same choice on postbacks.
        If gbool_is_delegation_on = True Then
            Me.usrctrlSearchControl.AddEvent("datagridList", AddressOf Page_IndexChanged)
            Me.imagebuttonSearch.Attributes.Add("onclick", "return go_to_page_and_sort( 'datagridList' , '1' );")
        Else
            Me.usrctrlSearchControl.AddEvent("datagridDepartmentMenu", AddressOf Page_IndexChanged)
            Me.imagebuttonSearch.Attributes.Add("onclick", "return go_to_page_and_sort( 'datagridDepartmentMenu' , '1' );")
        End If

        ' The privilege and department filters can be used only while delegation is on.
        Me.dropdownlistPrivilegeHead.Enabled = gbool_is_delegation_on
        Me.dropdownlistDepartment.Enabled = gbool_is_delegation_on

        ' UserCookie must exist and hold a numeric roleId, otherwise the lookup or CInt throws
        ' before the privilege label is set.
        If CInt(Request.Cookies("UserCookie")("roleId")) = CInt(Constants.ADMINISTRATOR_ROLE) Then
            ' Items(0) requires the privilege list to have at least one item; its text depends on
            ' whether the user has the administrator role.
            Me.dropdownlistPrivilege.Items(0).Text = Common.Utility.GetMessage("3158")    'Administrator
        Else
            Me.dropdownlistPrivilege.Items(0).Text = Common.Utility.GetMessage("3223") 'Top Approver
        End If

        'check the ess is on, if it is on then remove department dropdown 
        If gbool_is_ess_on = True Then
            ' When ESS is on, both the department sort link and the department filter are hidden.
            Me.linkbuttonDepartment.Visible = False
            Me.dropdownlistDepartment.Visible = False
        End If

    End Sub

#End Region

#Region " Page "

    'Page_load.
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The search control's handler lasts one request, so a postback adds it again.
        If Not Page.IsPostBack Then
            ' Initialize runs only on the first request and registers the search handler itself,
            ' so only postbacks need the branches below.
            Initialize()
        ElseIf gbool_is_delegation_on = True Then
            Me.usrctrlSearchControl.AddEvent("datagridList", AddressOf Page_IndexChanged)
        Else
            Me.usrctrlSearchControl.AddEvent("datagridDepartmentMenu", AddressOf Page_IndexChanged)
        End If

    End Sub

    'When the dropdownlistPrivilege items are clicked, then this method gets fired and sends the arraylist to the datagrid.
    Private Sub Page_IndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Each call fetches the approver list again, so the grid always shows fresh data; GetList
        ' may fill strApproverError while it runs.
        Me.datagridList.DataSource = GetList()
        Me.datagridList.DataBind()
        ' strApproverError starts as Nothing on each request, and VB treats Nothing as equal to
        ' "", so the error box appears only after catchError has run.
        If Me.strApproverError <> "" Then
            Me.usrctrlErrMsg.Show()
            Me.usrctrlErrMsg.AddError(Me.strApproverError)
        End If

    End Sub

#End Region

End Class
End Namespace
