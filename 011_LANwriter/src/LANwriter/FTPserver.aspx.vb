' Adds or edits an FTP server entry through a web form backed by a clsFTPServer business object.
' On a first load with FTPServerID in the query string, Page_Load fills the object from the
' database and copies its fields into the controls. On Save, the controls are copied back into the
' object, trimmed, and the object is inserted or updated depending on whether that id is present.
' Both save paths pass the business call's result string to ErrorHandler and
' Session("ErrorStatus"), then write an audit entry and a progress log keyed by session values.
Namespace LANwriter
Partial Public Class FTPserver
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub
    ''' <summary>
    ''' Designer-declared controls of the form. WithEvents lets handlers such as buttonSave_Click
    ''' attach through a Handles clause, and each field name must match a control id in the page
    ''' markup.
    ''' </summary>
    Protected WithEvents labelPassword As System.Web.UI.WebControls.Label
    Protected WithEvents buttonSave As System.Web.UI.WebControls.Button
    Protected WithEvents buttonCancel As System.Web.UI.WebControls.Button
    Protected WithEvents tdPassword As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents labeltitle As System.Web.UI.WebControls.Label
    Protected WithEvents trCurrent As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents trSpoilt As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents textConfirmPassword As System.Web.UI.WebControls.TextBox
    Protected WithEvents textPassword As System.Web.UI.WebControls.TextBox
    Protected WithEvents labelConfirm As System.Web.UI.WebControls.Label
    Protected WithEvents tdConfirm As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents trConfirm As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents usrctrlErrMsg As ErrMsg
    Protected WithEvents trPassword As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents labelServerName As System.Web.UI.WebControls.Label
    Protected WithEvents textServerName As System.Web.UI.WebControls.TextBox
    Protected WithEvents labeUserName As System.Web.UI.WebControls.Label
    Protected WithEvents Label1 As System.Web.UI.WebControls.Label
    Protected WithEvents textDisplayName As System.Web.UI.WebControls.TextBox
    Protected WithEvents labelDefaultDirectory As System.Web.UI.WebControls.Label
    Protected WithEvents textDefaultDirectory As System.Web.UI.WebControls.TextBox
    Protected WithEvents tdServername As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents tdUsername As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents tdDisplayName As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents tdDefaultdirectory As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents trDefaultDirectory As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents labelDescription As System.Web.UI.WebControls.Label
    Protected WithEvents textDescription As System.Web.UI.WebControls.TextBox
    Protected WithEvents tdDescription As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents radiobuttonLocal As System.Web.UI.WebControls.RadioButton
    Protected WithEvents radiobuttonRemote As System.Web.UI.WebControls.RadioButton
    Protected WithEvents Label2 As System.Web.UI.WebControls.Label
    Protected WithEvents tdServerType As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents buttonTest As System.Web.UI.WebControls.Button
    Protected WithEvents trURL As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents dropdownlistUsers As System.Web.UI.WebControls.DropDownList
    Protected WithEvents textUserName As System.Web.UI.WebControls.TextBox
    Protected WithEvents labelConnectionMode As System.Web.UI.WebControls.Label
    Protected WithEvents checkboxConnectionMode As System.Web.UI.WebControls.CheckBox
    Protected WithEvents trConnectionMode As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents literalJavaScript As System.Web.UI.WebControls.Literal

    ''' <summary>
    ''' InitializeComponent is empty, so this Init handler only keeps the designer's call pattern.
    ''' </summary>
    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

#Region " Page Level Declarations "
    ''' <summary>
    ''' A new instance is created with each page instance, so nothing loaded on the first request
    ''' survives to a postback. buttonSave_Click rebuilds it from the controls and, for an edit,
    ''' re-reads the id from the query string.
    ''' </summary>
    Private objFTPServer As New CreateCD_BL.CCDBase.clsFTPServer()
#End Region

#Region " Events "
    ''' <summary>
    ''' FTPserver.aspx?FTPServerID=n edits entry n: its first load fills the form from the database.
    ''' Without an id the page adds a new entry.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A missing query key yields Nothing, which VB's <> treats as equal to the empty string,
        ' so no id means add mode. Skipping this on postback keeps database values from
        ' overwriting what the user typed. A non-numeric id makes CLng throw.
        If Not IsPostBack AndAlso Request.QueryString("FTPServerID") <> "" Then
            objFTPServer.LoadFTPServer(CLng(Request.QueryString("FTPServerID")))
            PopulateControlsFromFTPClass()
        End If
    End Sub

    ''' <summary>
    ''' Copy the form into the business object first, then choose insert or update from the same
    ''' query-string id that Page_Load used. The id is set on the object only for updates.
    ''' </summary>
    Private Sub buttonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonSave.Click
        PopulateFTPClassFromControls()
        If Request.QueryString("FTPServerID") = "" Then
            SaveFTPServer()
        Else
            ' Needed because objFTPServer is a fresh instance on this request and LoadFTPServer is
            ' not called on postback.
            objFTPServer.FTPServerid = CLng(Request.QueryString("FTPServerID"))
            UpdateFTPServer()
        End If
    End Sub
#End Region

#Region " Utility Procedure "
    ''' <summary>
    ''' Mirrors PopulateFTPClassFromControls except for the password boxes, which stay empty. An
    ''' edit therefore saves whatever password is typed, or an empty string if none is.
    ''' </summary>
    Private Sub PopulateControlsFromFTPClass()
        textDisplayName.Text = objFTPServer.Serverdisplayname
        textDescription.Text = objFTPServer.Description
        ' Relies on dropdownlistUsers already holding an item with this owner value.
        dropdownlistUsers.SelectedValue = objFTPServer.OwnerSecurityID
        textUserName.Text = objFTPServer.UserName
        textServerName.Text = objFTPServer.ServerName
        textDefaultDirectory.Text = objFTPServer.Serverdefaultdirectory
        checkboxConnectionMode.Checked = objFTPServer.ConnectionMode
        ' Only "R" selects Remote; any other value, including an empty one, shows the server as
        ' Local.
        If objFTPServer.ServerType = "R" Then
            radiobuttonRemote.Checked = True
        Else
            radiobuttonLocal.Checked = True
        End If

    End Sub
    ''' <summary>
    ''' Every text value is trimmed, so "  ftp.host  " is stored as "ftp.host" and an all-space
    ''' field becomes an empty string.
    ''' </summary>
    Private Sub PopulateFTPClassFromControls()
        objFTPServer.Serverdisplayname = Trim(textDisplayName.Text)
        objFTPServer.Description = Trim(textDescription.Text)
        objFTPServer.OwnerSecurityID = Trim(dropdownlistUsers.SelectedValue())
        objFTPServer.ServerName = Trim(textServerName.Text)
        objFTPServer.Serverdefaultdirectory = Trim(textDefaultDirectory.Text)
        objFTPServer.UserName = Trim(textUserName.Text)
        objFTPServer.Serverpassword = Trim(textPassword.Text)
        objFTPServer.ConnectionMode = checkboxConnectionMode.Checked
        ' ServerType is stored as the single letter that PopulateControlsFromFTPClass reads back:
        ' Remote gives "R", anything else "L".
        If radiobuttonRemote.Checked = True Then
            objFTPServer.ServerType = "R"
        Else
            objFTPServer.ServerType = "L"
        End If
    End Sub

    ''' <summary>
    ''' Inserts the entry, then records the outcome in session, the audit log and the progress log,
    ''' in that order.
    ''' </summary>
    Private Sub SaveFTPServer()
        Dim strResult As String


        'Create the FTP Server
        strResult = objFTPServer.SaveFTPserver()
        ErrorHandler(strResult)
        ' The raw result string is kept in session under ErrorStatus, where later requests can
        ' read it.
        Session("ErrorStatus") = strResult
        '------------------------------------------------
        'Log the Audit
        '------------------------------------------------
        Dim parameters As String = CType(UserSession("LoginID"), String) & "[[[$$$]]]" & _
                                     WheelUserSession("RootID") & "[[[$$$]]]" & _
                                     WheelUserSession("Path") & "[[[$$$]]]" & _
                                     WheelUserSession("CurrentSelectedItem")

        ' The audit description is whatever the TransactionMessage session value holds once the
        ' save call has returned.
        Dim logDescription As String = Session("TransactionMessage")
        ' The parameters string built above joins the login id, root id, path and selected item
        ' with the [[[$$$]]] separator. For example, "u1", "7", "/a" and "x" give
        ' "u1[[[$$$]]]7[[[$$$]]]/a[[[$$$]]]x".
        LogAudit(clsUtility.ApplicationType.LANWriter, CType(UserSession("LoginID"), String), CType(Session("RootKey"), String), clsAuditLog.EnumEventType.FTPServer_Add, clsAuditLog.EnumEventCategory.Configuration, clsAuditLog.EnumEventStatus.Success, _
           clsAuditLog.EnumEventSeverity.Info, logDescription, clsAuditLog.EnumComponentName.FTPServer, clsAuditLog.EnumComponent.FTPServer, Session("RootID"), parameters)

        'Log the transaction
        '------------------------------------------------
        LogProgress(clsUtility.ApplicationType.LANWriter, CType(UserSession("LoginID"), String), CType(Session("RootKey"), String))
        '------------------------------------------------
    End Sub
    ''' <summary>
    ''' Same sequence as SaveFTPServer, but it calls UpdateFTPServer on the object, which carries
    ''' the FTPServerid set in buttonSave_Click.
    ''' </summary>
    Private Sub UpdateFTPServer()
        Dim strResult As String


        'Update the DB
        strResult = objFTPServer.UpdateFTPServer()
        ErrorHandler(strResult)
        Session("ErrorStatus") = strResult
        '------------------------------------------------
        'Log the Audit
        '------------------------------------------------
        Dim parameters As String = CType(UserSession("LoginID"), String) & "[[[$$$]]]" & _
                                     WheelUserSession("RootID") & "[[[$$$]]]" & _
                                     WheelUserSession("Path") & "[[[$$$]]]" & _
                                     WheelUserSession("CurrentSelectedItem")

        Dim logDescription As String = Session("TransactionMessage")
        ' Logged as FTPServer_Edit, so audit entries tell edits apart from the FTPServer_Add
        ' entries written by SaveFTPServer.
        LogAudit(clsUtility.ApplicationType.LANWriter, CType(UserSession("LoginID"), String), CType(Session("RootKey"), String), clsAuditLog.EnumEventType.FTPServer_Edit, clsAuditLog.EnumEventCategory.Configuration, clsAuditLog.EnumEventStatus.Success, _
           clsAuditLog.EnumEventSeverity.Info, logDescription, clsAuditLog.EnumComponentName.FTPServer, clsAuditLog.EnumComponent.FTPServer, Session("RootID"), parameters)

        'Log the transaction
        '------------------------------------------------
        LogProgress(clsUtility.ApplicationType.LANWriter, CType(UserSession("LoginID"), String), CType(Session("RootKey"), String))
        '------------------------------------------------

    End Sub

#End Region

End Class
End Namespace
