Imports System
Imports System.IO
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Configuration


Public Class import_domain_user
    Inherits System.Web.UI.Page

    'Synopsis      :   When user imported successfully then it display list of user which was import properly
    '                 after that it generate user creation script 

    Protected WithEvents buttonSubmit As Button
    Protected WithEvents usrctrlErrMsg As ErrMsg
    Protected WithEvents datalistUsers As DataGrid
    Protected WithEvents trErrorBlankEmail As HtmlTableRow
    Protected WithEvents trErrorImportFailure As HtmlTableRow
    Protected WithEvents pList As HtmlGenericControl
    Protected WithEvents trErrorUserLimitExceeds As HtmlTableRow
    Protected WithEvents trFolderSecurityUploads As HtmlTableRow
    Protected WithEvents trFolderShareUploads As HtmlTableRow
    Protected WithEvents trDomainConnection As HtmlTableRow
    Protected WithEvents trClose As HtmlTableRow
    Protected WithEvents btnClose As HtmlInputButton
    Protected WithEvents pNoUsers As HtmlGenericControl
    Protected WithEvents tdErrorBlankEmail As HtmlTableCell
    Protected WithEvents divErrorBlankEmail As HtmlGenericControl
    Protected WithEvents tdErrorImportFailure As HtmlTableCell
    Protected WithEvents divErrorImportFailure As HtmlGenericControl
    Protected WithEvents tdErrorUserLimitExceeds As HtmlTableCell
    Protected WithEvents divErrorUserLimitExceeds As HtmlGenericControl
    Protected WithEvents tdFolderSecurityUploads As HtmlTableCell
    Protected WithEvents divFolderSecurityUploads As HtmlGenericControl
    Protected WithEvents tdFolderShareUploads As HtmlTableCell
    Protected WithEvents divFolderShareUploads As HtmlGenericControl
    Protected WithEvents tdDomainConnection As HtmlTableCell
    Protected WithEvents divDomainConnection As HtmlGenericControl
    Protected WithEvents literalJavaScript As Literal

    Private designerPlaceholderDeclaration As System.Object


    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Declaration Part 
        Dim strErrorMessage As String
        Dim enumeratorErrorMessages As System.Collections.IEnumerator
        Dim arraylistErrorMessages As ArrayList
        ' A Boolean assigned Nothing is False, so the flag starts cleared.
        Dim bolIsImportedUser As Boolean = Nothing

        Try

            'Include JavaScript file for handling client side events
            AddClientScriptInclude("JavaScript", "../Public/JavaScript/validate.js")
            AddClientScriptInclude("JavaScript", "../Public/JavaScript/Admin/import_domain_user.js")
            AddClientScriptInclude("JavaScript", "../Public/JavaScript/submitForm.js")

            ' Initialize Error Divs and Tds to invisible
            Me.divErrorBlankEmail.Visible = False
            ' The error cells are hidden again on every request, including postbacks.
            Me.tdErrorBlankEmail.Visible = False
            Me.divErrorImportFailure.Visible = False
            Me.tdErrorImportFailure.Visible = False
            Me.divErrorUserLimitExceeds.Visible = False
            Me.tdErrorUserLimitExceeds.Visible = False

            If Not IsPostBack Then

                ' Messages left in the session by an earlier page are shown once and then cleared,
                ' so a refresh does not repeat them.
                If Not Session("ErrorMessages") Is Nothing Then
                    arraylistErrorMessages = CType(Session("ErrorMessages"), ArrayList)

                    enumeratorErrorMessages = arraylistErrorMessages.GetEnumerator()

                    Me.usrctrlErrMsg.Show()

                    While enumeratorErrorMessages.MoveNext()
                        ' Each stored item must be a String, or CType throws and the catch block
                        ' reports the failure.
                        strErrorMessage = CType(enumeratorErrorMessages.Current, String)
                        Me.usrctrlErrMsg.AddError(strErrorMessage)
                    End While
                    Session("ErrorMessages") = Nothing
                End If

                If Not Session("DoNotDisplayList") Is Nothing Then
                    ' pNoUsers is changed only when the key exists; without it the panel keeps its
                    ' markup setting.
                    Me.pNoUsers.Visible = CBool(Session("DoNotDisplayList"))
                End If

                ' CBool(Nothing) is False, so a missing DoNotDisplayList key shows the grid;
                ' resetting the key to False makes the next load show the list too.
                Me.datalistUsers.Visible = Not CBool(Session("DoNotDisplayList"))
                Session("DoNotDisplayList") = False

                ' This test sits inside the outer not-postback branch, so it always passes here.
                If Not Page.IsPostBack Then
                    'Get a connection to the domain
                    Dim strConnectUser As String
                    Dim ldapPath As String
                    Dim strPassword As String

                    ' The connect name is the session domain, two dots, then the cookie user name;
                    ' for domain CORP and user admin it is CORP..admin.
                    strConnectUser = Session("DomainName") & ".." & Request.Cookies("UserCookie").Item("userName")
                    ' The cookie password is decoded first and then decrypted with the
                    ' PasswordPhrase app setting; swapping the two steps would pass the wrong
                    ' input to Decrypt.
                    strPassword = Common.Utility.Decrypt(ConfigurationSettings.AppSettings("PasswordPhrase"), Common.Utility.DecodeCookieValue(Request.Cookies("UserCookie").Item("password")))

                    Common.DomainUsers.Connect(False, Session("DomainName"), strConnectUser, strPassword, Request.Cookies("UserCookie").Item("lwDomain"))

                    ' The domain error text is saved before the list is fetched, so the catch
                    ' block can show it instead of the raw exception message.
                    ViewState("strErrorMessage") = Common.DomainUsers.GetErrorMessage()
                    Me.datalistUsers.DataSource = Common.DomainUsers.GetUserList()
                    Me.datalistUsers.DataBind()

                End If

                ' CBool of a missing IsImportedUser value is False, so the generate script runs
                ' only when an earlier page set the flag.
                bolIsImportedUser = CBool(Session("IsImportedUser"))

                If bolIsImportedUser = True Then
                    ' The Generate key keeps the script block from being registered twice on one
                    ' page.
                    If Not Page.IsClientScriptBlockRegistered("Generate") Then
                        literalJavaScript.Text = "<script language='javascript'>" & vbCrLf
                        ' The emitted script calls buttonGenerateScript_onclick with the
                        ' btnCreateScript element as soon as the page loads.
                        literalJavaScript.Text += "buttonGenerateScript_onclick(document.all.btnCreateScript); " & vbCrLf
                        literalJavaScript.Text += "</script>"
                        Page.RegisterClientScriptBlock("Generate", literalJavaScript.Text)

                    End If
                End If
            End If

        Catch ex As Exception
            'Internal Error-Please retry after sometimes
            Me.usrctrlErrMsg.Show()
            Me.usrctrlErrMsg.AddError(If(CStr(ViewState("strErrorMessage")) <> "", CStr(ViewState("strErrorMessage")), ex.Message), True)    'The domain's error, else the failure itself
        End Try
    End Sub

    Protected Sub Page_IndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Javascript processing
        Me.datalistUsers.Attributes.Add("onclick", "return ProcessValues(this.id);")
    End Sub


#Region " Query String Context Variables "

    'Query String Context Variables
    Private Sub SetContextHelp()
        ' Only the help file path, relative to the help root, is stored in the session for the
        ' help link to read.
        Session("ContextHelpFile") = "Portal/import_domain_user.htm"
    End Sub
#End Region

    Public Sub New()
    End Sub
End Class
