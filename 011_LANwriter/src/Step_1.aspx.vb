' Lets a user pick a write destination (CD, pen drive or FTP) and shows the matching panels, and
' declares the Windows SSPI interop used by an authentication class. Page_Load reads per-session
' values from Application state and uses them to check a radio button, show panels and choose a
' free-space figure. It writes that figure into a client pageLoad() script, then copies saved
' style attributes onto the panel divs and cells. Page_PreRender adds client handlers that post
' the form into a progress frame. SSPIImpersonation holds constants, struct layouts and paired
' secur32/security entry points for credentials, contexts and heap buffers.
Imports System.Web.UI
Imports System.Web.UI.Page
Imports System.Web.UI.WebControls
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Security.Principal
Imports Generic = System.Collections.Generic
Imports System
Imports System.IO
Imports System.Management
Imports System.Text
Imports System.Data.SqlClient
''' <summary>
''' Each request gets a new instance, so pageLoadScript starts empty. Anything that must outlive a
''' request is read from Application state under keys ending in Session.SessionID, which keeps users
''' apart in that application-wide store.
''' </summary>
Public Class Step_1
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Page of a Page returns that same page, so this yields the current instance typed as Step_1.
    ''' </summary>
    Private ReadOnly Property ThisPage() As Step_1
        Get
            Return CType(Page(), Step_1)
        End Get
    End Property

    ''' <summary>
    ''' Runs after Page_Load and any postback event handlers, just before rendering, so the handlers
    ''' added here are written to the browser on every request, first load and postbacks alike.
    ''' </summary>
    Private Sub Page_PreRender(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.PreRender

        ' Setting the form target to the frame named fraProgress before submitting makes the
        ' postback response load in that frame, leaving this window in place. Naming this window
        ' winMain gives other frames a name they can target.
        Me.buttonSubmit.Attributes.Add("onClick", "document.aspnetForm.target='fraProgress';javascript:self.name='winMain';showProgress(); setDestination();")
        ' Same as the submit button, except that startMPPProgress() runs first, and only when the
        ' client function getDestination() returns 0.
        Me.buttonCopyFiles.Attributes.Add("onClick", "document.aspnetForm.target='fraProgress';if (getDestination() ==0){startMPPProgress();}javascript:self.name='winMain';showProgress(); setDestination();")

        Application.Lock()


        Application.UnLock()

    End Sub

    ''' <summary>
    ''' Order matters: the selection block sets radio buttons, visibility and cell display, then the
    ''' blocks at the end overwrite styles from saved Application values. The client script is built
    ''' only on the first request.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Set on every request after view state has loaded, so on postbacks the link is the bare
        ' page with no query string. Only the first request appends Path, blnCD and Drive below.
        Me.hrefExplorer.HRef = SessionInfo.AppDir & "modExplore.aspx"

        Me.EnableViewState = True

        Dim fsCreate As CreateCD_BL.FileSystem
        fsCreate = New CreateCD_BL.FileSystem

        ' Application state is shared by all users, so appending Session.SessionID gives each
        ' session its own slot. The cast yields Nothing when no project id has been stored for
        ' this session.
        Dim strProjID As String = CType(Application.Get(SessionInfo.AppKey & "ProjectID" & Session.SessionID), String)

        ' The directory feeds both the explorer link and the status text below. CompareTo is later
        ' called on it outside the Try, so this call must return a String, not Nothing.
        Dim strDirectory As String = fsCreate.readCurrentDirectoryToWrite(CD_PATH, strProjID)


        ' Both divs start hidden on every request. On postbacks nothing below turns them back on,
        ' while the first-request branches set them as each device needs.
        Me.divCDActive.Visible = False
        Me.divFTPInActive.Visible = False

        ' First request only: the stored project name is copied into the text input. On postbacks
        ' the input keeps what the browser posted.
        If Page.IsPostBack = False Then
            If Application.Get(SessionInfo.AppKey & "ProjectName" & Session.SessionID) IsNot Nothing Then
                Me.textProject.Value = CType(Application.Get(SessionInfo.AppKey & "ProjectName" & Session.SessionID), String)
            End If

            ' VB string equality treats Nothing as empty, so this test is also true when the input
            ' value is Nothing.
            If Me.textProject.Value = "" Then
                Me.textProject.Value = CType(Application.Get(SessionInfo.AppKey & "ProjectName" & Session.SessionID), String)
            End If
        End If


        If CD_PATH = "action" Then
            Me.buttonSubmit.Text = "Next"
        Else
            Me.buttonSubmit.Text = "Find Files"
        End If

        ' Cleared on every request, so nothing written to literalExplore on one request is
        ' rendered on the next.
        Me.literalExplore.Text = ""
        If Not Me.IsPostBack Then


            ' strDirectory and CD_DRIVE are URL encoded, as a path may hold spaces, & or #.
            Me.hrefExplorer.HRef = SessionInfo.AppDir & "modExplore.aspx"
            Me.hrefExplorer.HRef &= "?Path=" & Server.UrlEncode(strDirectory)
            Me.hrefExplorer.HRef &= "&blnCD=1"
            Me.hrefExplorer.HRef &= "&Drive=" & Server.UrlEncode(CD_DRIVE)

            ' Only a non-empty directory adds the status text. That text goes into pageLoadScript,
            ' which is emitted inside pageLoad() further down on this same first request.
            If strDirectory.CompareTo("") <> 0 Then

                Me.pageLoadScript.Append("window.status ='Collecting File Statistics for:" & strDirectory & " ';")
            End If
        End If


        Dim strFreeSpace As String = ""
        Try

            ' These handlers are the ones that apply on postbacks. On the first request both keys
            ' are replaced further down with versions that omit executefocus(), because
            ' AttributeCollection.Add on an existing key overwrites its value.
            Me.textboxDescription.Attributes.Add("OnChange", "fnColorCode();executefocus();")
            Me.textboxDescription.Attributes.Add("onkeypress", "fnenterCheck();executefocus(); ")

            If Page.IsPostBack = False Then


                ' A stored device id takes precedence over the CD_Selected and PD_Selected flags
                ' below. Those flags are consulted only when no device id is stored for this
                ' session.
                If Not Application.Get(SessionInfo.AppKey & "SelectedDeviceID:" & Session.SessionID) Is Nothing Then
                    Dim strSelectedDeviceID As String = Application.Get(SessionInfo.AppKey & "SelectedDeviceID:" & Session.SessionID).ToString

                    ' Worked case: a stored id equal to PENDRIVE_DEVICE_ID skips this branch,
                    ' checks radiobuttonPen, shows tdPen and takes the free space from the
                    ' PD_Free_Space_ key. An id matching none of the three constants sets nothing,
                    ' so strFreeSpace stays empty and the description keeps its earlier text.
                    If strSelectedDeviceID = CD_DEVICE_ID Then
                        Me.radiobuttonCD.Checked = True


                        Me.tdCD.Attributes.Add("style", "display:block")
                        Me.tdFTP.Attributes.Add("style", "display:none")
                        Me.tdPen.Attributes.Add("style", "display:none")

                        Me.divCDActive.Visible = True
                        Me.divPenActive.Visible = False

                        Me.divPenInActive.Visible = True
                        Me.divCDInActive.Visible = False


                        Me.divFTPActive.Visible = False
                        Me.divFTPInActive.Visible = True

                        ' For CD the free space comes from CD_FREESPACE_MB, not from a per-session
                        ' Application value as in the pen drive and FTP branches.
                        strFreeSpace = CD_FREESPACE_MB

                        Me.textboxDescription.Text = "Project Name - " & Me.textProject.Value

                    ElseIf strSelectedDeviceID = PENDRIVE_DEVICE_ID Then
                        ' Only radiobuttonCD is cleared here; radiobuttonFTP keeps whatever state
                        ' the markup gave it.
                        Me.radiobuttonCD.Checked = False
                        Me.radiobuttonPen.Checked = True

                        Me.tdCD.Attributes.Add("style", "display:none")
                        Me.tdFTP.Attributes.Add("style", "display:none")
                        Me.tdPen.Attributes.Add("style", "display:block")


                        ' The pen branch hides both FTP divs, and the FTP branch below hides both
                        ' CD divs. Only the CD branches show the inactive divs of both other
                        ' devices.
                        Me.divPenActive.Visible = True
                        Me.divCDActive.Visible = False
                        Me.divPenInActive.Visible = False
                        Me.divCDInActive.Visible = True
                        Me.divFTPInActive.Visible = False
                        Me.divFTPActive.Visible = False


                        Me.textboxDescription.Text = "Project Name - " & Me.textProject.Value

                        ' Application.Get returns Object, and assigning it to a String relies on
                        ' implicit conversion. A missing key gives Nothing, which the script
                        ' concatenation below renders as an empty string.
                        strFreeSpace = Application.Get(SessionInfo.AppKey & "PD_Free_Space_" & Session.SessionID)


                    ElseIf strSelectedDeviceID = FTP_DEVICE_ID Then
                        Me.radiobuttonCD.Checked = False
                        Me.radiobuttonFTP.Checked = True

                        Me.tdCD.Attributes.Add("style", "display:none")
                        Me.tdFTP.Attributes.Add("style", "display:block")
                        Me.tdPen.Attributes.Add("style", "display:none")


                        Me.divPenActive.Visible = False
                        Me.divCDActive.Visible = False
                        Me.divPenInActive.Visible = True
                        Me.divCDInActive.Visible = False
                        Me.divFTPInActive.Visible = False
                        Me.divFTPActive.Visible = True

                        Me.textboxDescription.Text = "Project Name - " & Me.textProject.Value

                        ' Same source pattern as the pen drive, under the FTP_Free_Space_ key.
                        strFreeSpace = Application.Get(SessionInfo.AppKey & "FTP_Free_Space_" & Session.SessionID)

                    End If


                Else
                    ' Without a device id the description starts empty and is filled only when a
                    ' CD or pen drive flag is found. The default CD case leaves it empty.
                    Me.textboxDescription.Text = ""

                    ' Only the presence of the flag is checked, not its value. If both CD_Selected
                    ' and PD_Selected exist, CD is chosen because it is tested first.
                    If Not Application.Get(SessionInfo.AppKey & "CD_Selected:" & Session.SessionID) Is Nothing Then

                        Me.radiobuttonCD.Checked = True

                        Me.tdCD.Attributes.Add("style", "display:block")
                        Me.tdFTP.Attributes.Add("style", "display:none")
                        Me.tdPen.Attributes.Add("style", "display:none")

                        Me.divCDActive.Visible = True
                        Me.divPenActive.Visible = False

                        Me.divPenInActive.Visible = True
                        Me.divCDInActive.Visible = False

                        Me.divFTPActive.Visible = False
                        Me.divFTPInActive.Visible = True

                        strFreeSpace = CD_FREESPACE_MB

                        Me.textboxDescription.Text = "Project Name - " & Me.textProject.Value


                    ElseIf Not Application.Get(SessionInfo.AppKey & "PD_Selected:" & Session.SessionID) Is Nothing Then

                        Me.radiobuttonCD.Checked = False

                        Me.radiobuttonPen.Checked = True

                        Me.tdCD.Attributes.Add("style", "display:none")
                        Me.tdFTP.Attributes.Add("style", "display:none")
                        Me.tdPen.Attributes.Add("style", "display:block")


                        Me.divPenActive.Visible = True
                        Me.divCDActive.Visible = False
                        Me.divPenInActive.Visible = False
                        Me.divCDInActive.Visible = True
                        Me.divFTPInActive.Visible = False
                        Me.divFTPActive.Visible = False

                        Me.textboxDescription.Text = "Project Name - " & Me.textProject.Value

                        strFreeSpace = Application.Get(SessionInfo.AppKey & "PD_Free_Space_" & Session.SessionID)
                    Else
                        ' With neither a flag nor a device id stored, CD is the default choice. It
                        ' gets the same panels as the CD branches but no description text.
                        Me.radiobuttonCD.Checked = True

                        Me.tdCD.Attributes.Add("style", "display:block")
                        Me.tdFTP.Attributes.Add("style", "display:none")
                        Me.tdPen.Attributes.Add("style", "display:none")

                        Me.divCDActive.Visible = True
                        Me.divPenActive.Visible = False

                        Me.divPenInActive.Visible = True
                        Me.divCDInActive.Visible = False

                        Me.divFTPActive.Visible = False
                        Me.divFTPInActive.Visible = True

                        strFreeSpace = CD_FREESPACE_MB

                    End If
                End If

                ' Replaces the handlers added at the top of the Try, so the first request renders
                ' them without executefocus().
                Me.textboxDescription.Attributes.Add("OnChange", "fnColorCode();")
                Me.textboxDescription.Attributes.Add("onkeypress", "fnenterCheck(); ")


                Me.pageLoadScript.Append("window.status='';")
                ' The same free-space string feeds both the visible span and the hidden field.
                ' pageLoadScript is appended last, so its "Collecting..." status is followed in
                ' the same call by the window.status reset.
                Me.literalJavaScript.Text = "<script type='text/javascript' language='javascript'>" & _
                "function pageLoad() { " & _
                    "javascript:document.Form.textboxProjectName.focus(); " & _
                   "document.getElementById('spanCurrentFreeSpace').innerHTML = '" & strFreeSpace & "';" & _
                   "document.Form.hiddenCurrentFileSize.value = '" & strFreeSpace & "';" & _
                    Me.pageLoadScript.ToString & _
                "}" & _
                "</script>"


            End If
        Catch ex As Exception
            ' Any exception in the selection or script building is passed to the error control,
            ' and Page_Load then goes on to the style restoration below. The client pageLoad
            ' script may be missing for that request.
            Me.usrctrlErrMsg.SetErrorMessage(ex)
        End Try


        ' Each block below restores a style attribute from an object stored under its name plus
        ' the session id. That object must be of the cast type, or CType throws outside the Try.
        ' Visible, set earlier, decides whether a div renders at all, so a restored style shows
        ' only on divs left visible.
        If Not Application.Get(SessionInfo.AppKey & "divCDActive" & Session.SessionID) Is Nothing Then
            With CType(Application.Get(SessionInfo.AppKey & "divCDActive" & Session.SessionID), HtmlControls.HtmlGenericControl)

                Me.divCDActive.Attributes.Add("style", .Attributes("style"))

            End With

        Else
            ' With nothing stored, the CD and all InActive divs get "block", while divPenActive
            ' and divFTPActive get "none". These strings become the whole style attribute value.
            ' The cells keep the display the selection above gave them; else tdCD is shown and
            ' tdPen and tdFTP are hidden.
            Me.divCDActive.Attributes.Add("style", "block")
        End If

        If Not Application.Get(SessionInfo.AppKey & "divCDInActive" & Session.SessionID) Is Nothing Then
            With CType(Application.Get(SessionInfo.AppKey & "divCDInActive" & Session.SessionID), HtmlControls.HtmlGenericControl)

                Me.divCDInActive.Attributes.Add("style", .Attributes("style"))

            End With
        Else
            Me.divCDInActive.Attributes.Add("style", "block")
        End If

        If Not Application.Get(SessionInfo.AppKey & "divPenActive" & Session.SessionID) Is Nothing Then
            With CType(Application.Get(SessionInfo.AppKey & "divPenActive" & Session.SessionID), HtmlControls.HtmlGenericControl)

                Me.divPenActive.Attributes.Add("style", .Attributes("style"))

            End With
        Else
            Me.divPenActive.Attributes.Add("style", "none")
        End If

        If Not Application.Get(SessionInfo.AppKey & "divPenInActive" & Session.SessionID) Is Nothing Then
            With CType(Application.Get(SessionInfo.AppKey & "divPenInActive" & Session.SessionID), HtmlControls.HtmlGenericControl)

                Me.divPenInActive.Attributes.Add("style", .Attributes("style"))

            End With
        Else
            Me.divPenInActive.Attributes.Add("style", "block")
        End If


        If Not Application.Get(SessionInfo.AppKey & "divFTPActive" & Session.SessionID) Is Nothing Then
            With CType(Application.Get(SessionInfo.AppKey & "divFTPActive" & Session.SessionID), HtmlControls.HtmlGenericControl)

                Me.divFTPActive.Attributes.Add("style", .Attributes("style"))

            End With
        Else
            Me.divFTPActive.Attributes.Add("style", "none")
        End If

        If Not Application.Get(SessionInfo.AppKey & "divFTPInActive" & Session.SessionID) Is Nothing Then
            With CType(Application.Get(SessionInfo.AppKey & "divFTPInActive" & Session.SessionID), HtmlControls.HtmlGenericControl)

                Me.divFTPInActive.Attributes.Add("style", .Attributes("style"))

            End With
        Else
            Me.divFTPInActive.Attributes.Add("style", "block")
        End If


        ' These cell blocks run after the selection block, so a stored cell style overrides the
        ' display chosen there.
        If Not Application.Get(SessionInfo.AppKey & "tdCD" & Session.SessionID) Is Nothing Then
            With CType(Application.Get(SessionInfo.AppKey & "tdCD" & Session.SessionID), HtmlControls.HtmlTableCell)

                Me.tdCD.Attributes.Add("style", .Attributes("style"))

            End With
        ElseIf Me.tdCD.Attributes("style") Is Nothing Then
            Me.tdCD.Attributes.Add("style", "display:block")
        End If

        If Not Application.Get(SessionInfo.AppKey & "tdPen" & Session.SessionID) Is Nothing Then
            With CType(Application.Get(SessionInfo.AppKey & "tdPen" & Session.SessionID), HtmlControls.HtmlTableCell)

                ' Worked case: a stored tdPen with style display:block keeps the pen cell shown
                ' even on a request where the selection chose CD and hid it.
                Me.tdPen.Attributes.Add("style", .Attributes("style"))

            End With
        ElseIf Me.tdPen.Attributes("style") Is Nothing Then
            Me.tdPen.Attributes.Add("style", "display:none")
        End If


        If Not Application.Get(SessionInfo.AppKey & "tdFTP" & Session.SessionID) Is Nothing Then
            With CType(Application.Get(SessionInfo.AppKey & "tdFTP" & Session.SessionID), HtmlControls.HtmlTableCell)

                Me.tdFTP.Attributes.Add("style", .Attributes("style"))

            End With
        ElseIf Me.tdFTP.Attributes("style") Is Nothing Then
            Me.tdFTP.Attributes.Add("style", "display:none")
        End If

    End Sub

    ''' <summary>
    ''' Each Protected WithEvents field binds to the server control with the same id in the page
    ''' markup. ASP.NET assigns them before Page_Load runs.
    ''' </summary>
    Protected WithEvents buttonCopyFiles As System.Web.UI.WebControls.Button
    Protected WithEvents literalExplore As System.Web.UI.WebControls.Literal
    Protected WithEvents buttonSubmit As System.Web.UI.WebControls.Button
    Protected WithEvents literalJavaScript As System.Web.UI.WebControls.Literal
    Protected WithEvents textboxDescription As System.Web.UI.WebControls.TextBox
    Protected WithEvents hrefExplorer As System.Web.UI.HtmlControls.HtmlAnchor
    Protected WithEvents radiobuttonCD As System.Web.UI.WebControls.RadioButton
    Protected WithEvents radiobuttonPen As System.Web.UI.WebControls.RadioButton
    Protected WithEvents radiobuttonFTP As System.Web.UI.WebControls.RadioButton
    Protected WithEvents divCDActive As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents divCDInActive As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents divPenActive As System.Web.UI.HtmlControls.HtmlGenericControl
    ''' <summary>
    ''' usrctrlErrMsg receives exceptions from the Try block in Page_Load through SetErrorMessage.
    ''' </summary>
    Protected WithEvents usrctrlErrMsg As Global.LANwriter.ErrMsg

    ''********* START **********DO NOT DELETE***********
    <DllImport("advapi32.dll", EntryPoint:="GetUserNameA")> _
    Public Shared Function GetUserNameA(ByVal lpBuffer As String, ByVal nSize As Long) As Long
    End Function
    Protected WithEvents divPenInActive As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents tdCD As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents divFTPActive As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents tdFTP As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents divFTPInActive As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents tdPen As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents textProject As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents textHidden As System.Web.UI.HtmlControls.HtmlInputHidden


    ''' <summary>
    ''' Collects client script during Page_Load.
    ''' </summary>
    Private pageLoadScript As New StringBuilder
    Private FileTransfer As Object


End Class


Public Class SSPIImpersonation
    ''' <summary>
    ''' HEAP_ZERO_MEMORY is the HeapAlloc flag for zero-filled memory. SECBUFFER_TOKEN is the
    ''' BufferType of a SecBuffer that carries an authentication token.
    ''' </summary>
    Const HEAP_ZERO_MEMORY As Integer = &H8
    ''' <summary>
    ''' Placed in SEC_WINNT_AUTH_IDENTITY.Flags to mark its strings as ANSI, matching the A entry
    ''' points and ANSI marshaling declared below.
    ''' </summary>
    Const SEC_WINNT_AUTH_IDENTITY_ANSI As Integer = &H1
    Const SECBUFFER_TOKEN As Integer = &H2
    'Credential Use Flags
    Const SECPKG_CRED_INBOUND As Integer = 1
    ''' <summary>
    ''' Passed as fCredentialUse to AcquireCredentialsHandle: inbound for the accepting side,
    ''' outbound for the initiating side.
    ''' </summary>
    Const SECPKG_CRED_OUTBOUND As Integer = 2
    'Targer Data Represenatation (endianness)
    Const SECURITY_NATIVE_DREP As Integer = &H10
    ''' <summary>
    ''' Status codes returned by InitializeSecurityContext and AcceptSecurityContext.
    ''' CONTINUE_NEEDED means another token must be exchanged, COMPLETE_NEEDED means
    ''' CompleteAuthToken must be called, and COMPLETE_AND_CONTINUE means both.
    ''' </summary>
    Const SEC_I_CONTINUE_NEEDED As Integer = &H90312
    Const SEC_I_COMPLETE_NEEDED As Integer = &H90313
    Const SEC_I_COMPLETE_AND_CONTINUE As Integer = &H90314
    ''' <summary>
    ''' The standard Windows platform id for the NT family.
    ''' </summary>
    Const VER_PLATFORM_WIN32_NT As Integer = 2

#Region "Structures"

    '   State of one side of an authentication conversation.
    <StructLayout(LayoutKind.Sequential)> _
    Private Structure AuthSeq
        ''' <summary>
        ''' The boolean flags travel in the same struct as the credential and context handles. The
        ''' class keeps one AuthSeq per side.
        ''' </summary>
        Dim fNewConversation As Boolean
        Dim fHaveCredHandle As Boolean
        Dim fHaveCtxtHandle As Boolean
        ''' <summary>
        ''' Opaque two-Integer handles, filled in through the ByRef handle parameters of
        ''' AcquireCredentialsHandle and of InitializeSecurityContext or AcceptSecurityContext.
        ''' </summary>
        Dim hcred As SecHandle
        Dim hctxt As SecHandle
    End Structure

    '   Explicit credentials passed to AcquireCredentialsHandle().
    <StructLayout(LayoutKind.Sequential)> _
    Private Structure SEC_WINNT_AUTH_IDENTITY
        ''' <summary>
        ''' With sequential layout and default ANSI string marshaling, each String field is passed
        ''' as a pointer to an ANSI copy. The Length fields carry the character count of each
        ''' string, not counting its terminator.
        ''' </summary>
        Dim User As String
        Dim UserLength As Integer
        Dim Domain As String
        Dim DomainLength As Integer
        Dim Password As String
        Dim PasswordLength As Integer
        ''' <summary>
        ''' Set to SEC_WINNT_AUTH_IDENTITY_ANSI to match the ANSI strings above.
        ''' </summary>
        Dim Flags As Integer
    End Structure

    '   Define the generic client to server buffer.
    <StructLayout(LayoutKind.Sequential)> _
    Private Structure SecBuffer
        ''' <summary>
        ''' cbBuffer is the byte size of the memory at pvBuffer, and BufferType takes values such as
        ''' SECBUFFER_TOKEN.
        ''' </summary>
        Dim cbBuffer As Integer
        Dim BufferType As Integer
        ''' <summary>
        ''' An address held as a 32-bit Integer, the width every pointer in these declarations uses.
        ''' The RtlMoveMemory overloads below copy whole SecBuffer values to and from such
        ''' addresses.
        ''' </summary>
        Dim pvBuffer As Integer
    End Structure

    '   Define the generic client to server data structure.
    '
    ' typedef struct _SecBufferDesc {
    '    ULONG ulVersion;
    '    ULONG cBuffers;
    '    PSecBuffer pBuffers;
    '} SecBufferDesc, * PSecBufferDesc;
    <StructLayout(LayoutKind.Sequential)> _
    Private Structure SecBufferDesc
        ''' <summary>
        ''' ulVersion is the descriptor version, and cBuffers is the number of SecBuffer entries
        ''' starting at pBuffers.
        ''' </summary>
        Dim ulVersion As Integer
        Dim cBuffers As Integer
        ''' <summary>
        ''' pBuffers holds the address of the first SecBuffer, such as a HeapAlloc block filled
        ''' through RtlMoveMemory.
        ''' </summary>
        Dim pBuffers As Integer
    End Structure

    ''' <summary>
    ''' This code only stores dwLower and dwUpper and passes them back to the security calls, always
    ''' by reference.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Private Structure SecHandle
        Dim dwLower As Integer
        Dim dwUpper As Integer
    End Structure

    '   Define the security package information structure
    '   returned by the call to QuerySecurityPackageInfo()
    <StructLayout(LayoutKind.Sequential)> _
       Private Structure SecPkgInfo
        Dim fCapabilities As Integer
        Dim wVersion As Short
        Dim wRPCID As Short
        ''' <summary>
        ''' cbMaxToken is the largest token the package produces, the size to allocate for an output
        ''' token buffer.
        ''' </summary>
        Dim cbMaxToken As Integer
        ''' <summary>
        ''' Name and Comment are addresses of ANSI strings inside the package-owned buffer. They
        ''' stay valid until that buffer is released with FreeContextBuffer.
        ''' </summary>
        Dim Name As Integer
        Dim Comment As Integer
    End Structure

    '   Define the timestamp structure passed to various calls that require
    '   absolute or relative expiration time.
    <StructLayout(LayoutKind.Sequential)> _
    Private Structure TimeStamp
        ''' <summary>
        ''' A 64-bit expiry time split into its low and high 32-bit halves.
        ''' </summary>
        Dim LowPart As Integer
        Dim HighPart As Integer
    End Structure

#End Region ' Structures


#Region "APIs"

    ''' <summary>
    ''' Three overloads bind the one kernel32 RtlMoveMemory export to different parameter shapes.
    ''' This one copies a SecBuffer to a raw address, the next copies from an address into a
    ''' SecBuffer, and the third copies a SecPkgInfo out of an address. length must not exceed the
    ''' size of the struct or of the memory at the address.
    ''' </summary>
    <DllImport("kernel32", EntryPoint:="RtlMoveMemory", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Sub RtlMoveMemory( _
    ByVal pTo As Integer, _
    ByRef tSource As SecBuffer, _
    ByVal length As Integer)
    End Sub

    <DllImport("kernel32", EntryPoint:="RtlMoveMemory", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Sub RtlMoveMemory( _
        ByRef fTo As SecBuffer, _
        ByVal pFrom As Integer, _
        ByVal length As Integer)
    End Sub

    <DllImport("kernel32", EntryPoint:="RtlMoveMemory", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Sub RtlMoveMemory( _
        ByRef fTo As SecPkgInfo, _
        ByVal pFrom As Integer, _
        ByVal length As Integer)
    End Sub


    ''' <summary>
    ''' Each SSPI entry point is declared twice with the same signature: an NT4-prefixed form bound
    ''' to security.dll and an unprefixed form bound to secur32.dll. VBByRefStr passes the package
    ''' name as an ANSI buffer. The call returns, in pPkgInfo, the address of a package-owned
    ''' SecPkgInfo.
    ''' </summary>
    <DllImport("security", EntryPoint:="QuerySecurityPackageInfoA", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function NT4QuerySecurityPackageInfo( _
       <MarshalAs(UnmanagedType.VBByRefStr)> ByRef pszPackageName As String, _
       ByRef pPkgInfo As Integer) As Integer
    End Function

    <DllImport("secur32", EntryPoint:="QuerySecurityPackageInfoA", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function QuerySecurityPackageInfo( _
          <MarshalAs(UnmanagedType.VBByRefStr)> ByRef pszPackageName As String, _
          ByRef pPkgInfo As Integer) As Integer
    End Function

    ''' <summary>
    ''' Releases buffers the security package allocated, such as the SecPkgInfo block that
    ''' QuerySecurityPackageInfo returns.
    ''' </summary>
    <DllImport("security", EntryPoint:="FreeContextBuffer", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function NT4FreeContextBuffer( _
       ByVal pPkgInfo As Integer) As Integer
    End Function

    <DllImport("secur32", EntryPoint:="FreeContextBuffer", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function FreeContextBuffer( _
       ByVal pPkgInfo As Integer) As Integer
    End Function
    '
    '   Call the security package associated with the SECURITY_HANDLE passed
    '   in to query the authentication token.
    '
    '       On the client side, the first data token generated will contains
    '       NTLM negotiation data that the server must validate.
    '
    <DllImport("security", EntryPoint:="InitializeSecurityContextA", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
       Private Shared Function NT4InitializeSecurityContext( _
        ByRef phCredential As SecHandle, _
        ByRef phContext As SecHandle, _
        ByVal pszTargetName As Integer, _
        ByVal fContextReq As Integer, _
        ByVal Reserved1 As Integer, _
        ByVal TargetDataRep As Integer, _
        ByRef pInput As SecBufferDesc, _
        ByVal Reserved2 As Integer, _
        ByRef phNewContext As SecHandle, _
        ByRef pOutput As SecBufferDesc, _
        ByRef pfContextAttr As Integer, _
        ByRef ptsExpiry As TimeStamp) As Integer
    End Function

    ''' <summary>
    ''' The secur32 twin of the declaration above. This overload passes an existing context and an
    ''' input descriptor by reference, for rounds after the first.
    ''' </summary>
    <DllImport("secur32", EntryPoint:="InitializeSecurityContextA", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function InitializeSecurityContext( _
        ByRef phCredential As SecHandle, _
        ByRef phContext As SecHandle, _
        ByVal pszTargetName As Integer, _
        ByVal fContextReq As Integer, _
        ByVal Reserved1 As Integer, _
        ByVal TargetDataRep As Integer, _
        ByRef pInput As SecBufferDesc, _
        ByVal Reserved2 As Integer, _
        ByRef phNewContext As SecHandle, _
        ByRef pOutput As SecBufferDesc, _
        ByRef pfContextAttr As Integer, _
        ByRef ptsExpiry As TimeStamp) As Integer
    End Function
    ''' <summary>
    ''' This overload takes Integer for phContext and pInput, so 0 can be passed as a null pointer
    ''' on the first call, when no context and no input token exist yet.
    ''' </summary>
    <DllImport("security", EntryPoint:="InitializeSecurityContextA", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function NT4InitializeSecurityContext( _
        ByRef phCredential As SecHandle, _
        ByVal phContext As Integer, _
        ByVal pszTargetName As Integer, _
        ByVal fContextReq As Integer, _
        ByVal Reserved1 As Integer, _
        ByVal TargetDataRep As Integer, _
        ByVal pInput As Integer, _
        ByVal Reserved2 As Integer, _
        ByRef phNewContext As SecHandle, _
        ByRef pOutput As SecBufferDesc, _
        ByRef pfContextAttr As Integer, _
        ByRef ptsExpiry As TimeStamp) As Integer
    End Function

    <DllImport("secur32", EntryPoint:="InitializeSecurityContextA", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function InitializeSecurityContext( _
        ByRef phCredential As SecHandle, _
        ByVal phContext As Integer, _
        ByVal pszTargetName As Integer, _
        ByVal fContextReq As Integer, _
        ByVal Reserved1 As Integer, _
        ByVal TargetDataRep As Integer, _
        ByVal pInput As Integer, _
        ByVal Reserved2 As Integer, _
        ByRef phNewContext As SecHandle, _
        ByRef pOutput As SecBufferDesc, _
        ByRef pfContextAttr As Integer, _
        ByRef ptsExpiry As TimeStamp) As Integer
    End Function

    ''' <summary>
    ''' This overload passes a SEC_WINNT_AUTH_IDENTITY by reference for an explicit user, domain and
    ''' password. The overloads taking pAuthData as Integer accept 0, which makes the package use
    ''' the current logon's credentials.
    ''' </summary>
    <DllImport("security", EntryPoint:="AcquireCredentialsHandleA", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
       Private Shared Function NT4AcquireCredentialsHandle( _
       ByVal pszPrincipal As Integer, _
       <MarshalAs(UnmanagedType.VBByRefStr)> ByRef pszPackage As String, _
       ByVal fCredentialUse As Integer, _
       ByVal pvLogonID As Integer, _
       ByRef pAuthData As SEC_WINNT_AUTH_IDENTITY, _
       ByVal pGetKeyFn As Integer, _
       ByVal pvGetKeyArgument As Integer, _
       ByRef phCredential As SecHandle, _
       ByRef ptsExpiry As TimeStamp) As Integer
    End Function

    <DllImport("secur32", EntryPoint:="AcquireCredentialsHandleA", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function AcquireCredentialsHandle( _
    ByVal pszPrincipal As Integer, _
    <MarshalAs(UnmanagedType.VBByRefStr)> ByRef pszPackage As String, _
    ByVal fCredentialUse As Integer, _
    ByVal pvLogonID As Integer, _
    ByRef pAuthData As SEC_WINNT_AUTH_IDENTITY, _
    ByVal pGetKeyFn As Integer, _
    ByVal pvGetKeyArgument As Integer, _
    ByRef phCredential As SecHandle, _
    ByRef ptsExpiry As TimeStamp) As Integer
    End Function
    <DllImport("security", EntryPoint:="AcquireCredentialsHandleA", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
        Private Shared Function NT4AcquireCredentialsHandle( _
        ByVal pszPrincipal As Integer, _
        <MarshalAs(UnmanagedType.VBByRefStr)> ByRef pszPackage As String, _
        ByVal fCredentialUse As Integer, _
        ByVal pvLogonID As Integer, _
        ByVal pAuthData As Integer, _
        ByVal pGetKeyFn As Integer, _
        ByVal pvGetKeyArgument As Integer, _
        ByRef phCredential As SecHandle, _
        ByRef ptsExpiry As TimeStamp) As Integer
    End Function
    <DllImport("secur32", EntryPoint:="AcquireCredentialsHandleA", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
            Private Shared Function AcquireCredentialsHandle( _
            ByVal pszPrincipal As Integer, _
            <MarshalAs(UnmanagedType.VBByRefStr)> ByRef pszPackage As String, _
            ByVal fCredentialUse As Integer, _
            ByVal pvLogonID As Integer, _
            ByVal pAuthData As Integer, _
            ByVal pGetKeyFn As Integer, _
            ByVal pvGetKeyArgument As Integer, _
            ByRef phCredential As SecHandle, _
            ByRef ptsExpiry As TimeStamp) As Integer
    End Function
    '
    '   Server has validated the client NTLM negotiation data from the
    '   client and has generated a new challenge that should be sent
    '   back to the client for validation.
    '
    <DllImport("security", EntryPoint:="AcceptSecurityContext", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
        Private Shared Function NT4AcceptSecurityContext( _
        ByRef phCredential As SecHandle, _
        ByRef phContext As SecHandle, _
        ByRef pInput As SecBufferDesc, _
        ByVal fContextReq As Integer, _
        ByVal TargetDataRep As Integer, _
        ByRef phNewContext As SecHandle, _
        ByRef pOutput As SecBufferDesc, _
        ByRef pfContextAttr As Integer, _
        ByRef ptsExpiry As TimeStamp) As Integer
    End Function


    ''' <summary>
    ''' The accepting side's counterpart of InitializeSecurityContext: it consumes the peer token in
    ''' pInput and writes a reply token to pOutput. This overload takes an existing context by
    ''' reference.
    ''' </summary>
    <DllImport("secur32", EntryPoint:="AcceptSecurityContext", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function AcceptSecurityContext( _
    ByRef phCredential As SecHandle, _
    ByRef phContext As SecHandle, _
    ByRef pInput As SecBufferDesc, _
    ByVal fContextReq As Integer, _
    ByVal TargetDataRep As Integer, _
    ByRef phNewContext As SecHandle, _
    ByRef pOutput As SecBufferDesc, _
    ByRef pfContextAttr As Integer, _
    ByRef ptsExpiry As TimeStamp) As Integer
    End Function
    '
    '   Impersonate the client. This call actually returns a TOKEN_TYPE
    '   that can be used to PRIOR to calling ImpersonateLoggedOnUser()
    '   which therefore has the same behavior on NT 4.0 and NT 5.0 as
    '   well as 9X -- though as of this writing ImpersonateSecurityContext
    '   hasn't been implemented on win9X.
    '       As always, immediately call RevertSecurityContext() AFTER
    '   calling DuplicateToken() but BEFORE calling ImpersonateLoggedOnUser()
    '   to prevent multiple imp/exp calls.
    '
    <DllImport("security", EntryPoint:="ImpersonateSecurityContext", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function NT4ImpersonateSecurityContext( _
       ByRef phContext As SecHandle) As Integer
    End Function
    ''' <summary>
    ''' Makes the calling thread act as the client of the given context until RevertSecurityContext
    ''' is called on that same context.
    ''' </summary>
    <DllImport("secur32", EntryPoint:="ImpersonateSecurityContext", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function ImpersonateSecurityContext( _
    ByRef phContext As SecHandle) As Integer
    End Function

    <DllImport("security", EntryPoint:="RevertSecurityContext", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function NT4RevertSecurityContext( _
       ByRef phContext As SecHandle) As Integer
    End Function
    <DllImport("secur32", EntryPoint:="RevertSecurityContext", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function RevertSecurityContext( _
    ByRef phContext As SecHandle) As Integer
    End Function

    ''' <summary>
    ''' The Integer phContext lets the first AcceptSecurityContext call pass 0, when the accepting
    ''' side has no context yet.
    ''' </summary>
    <DllImport("security", EntryPoint:="AcceptSecurityContext", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
        Private Shared Function NT4AcceptSecurityContext( _
        ByRef phCredential As SecHandle, _
        ByVal phContext As Integer, _
        ByRef pInput As SecBufferDesc, _
        ByVal fContextReq As Integer, _
        ByVal TargetDataRep As Integer, _
        ByRef phNewContext As SecHandle, _
        ByRef pOutput As SecBufferDesc, _
        ByRef pfContextAttr As Integer, _
        ByRef ptsExpiry As TimeStamp) As Integer
    End Function

    <DllImport("secur32", EntryPoint:="AcceptSecurityContext", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function AcceptSecurityContext( _
    ByRef phCredential As SecHandle, _
    ByVal phContext As Integer, _
    ByRef pInput As SecBufferDesc, _
    ByVal fContextReq As Integer, _
    ByVal TargetDataRep As Integer, _
    ByRef phNewContext As SecHandle, _
    ByRef pOutput As SecBufferDesc, _
    ByRef pfContextAttr As Integer, _
    ByRef ptsExpiry As TimeStamp) As Integer
    End Function

    ''' <summary>
    ''' Called on the output token when a context call returns SEC_I_COMPLETE_NEEDED or
    ''' SEC_I_COMPLETE_AND_CONTINUE.
    ''' </summary>
    <DllImport("security", EntryPoint:="CompleteAuthToken", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function NT4CompleteAuthToken( _
    ByRef phContext As SecHandle, _
    ByRef pToken As SecBufferDesc) As Integer
    End Function
    <DllImport("secur32", EntryPoint:="CompleteAuthToken", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function CompleteAuthToken( _
       ByRef phContext As SecHandle, _
       ByRef pToken As SecBufferDesc) As Integer
    End Function

    ''' <summary>
    ''' Releases a context handle. FreeCredentialsHandle below releases credential handles, and each
    ''' handle obtained needs its own release call.
    ''' </summary>
    <DllImport("security", EntryPoint:="DeleteSecurityContext", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function NT4DeleteSecurityContext( _
    ByRef phContext As SecHandle) As Integer
    End Function
    <DllImport("secur32", EntryPoint:="DeleteSecurityContext", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function DeleteSecurityContext( _
       ByRef phContext As SecHandle) As Integer
    End Function
    '
    '   Free the SECURITY_HANDLE used to refer to the authentication
    '   token on the client.

    <DllImport("security", EntryPoint:="FreeCredentialsHandle", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
      Private Shared Function NT4FreeCredentialsHandle( _
             ByRef phCredential As SecHandle) As Integer

    End Function
    <DllImport("secur32", EntryPoint:="FreeCredentialsHandle", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
       Private Shared Function FreeCredentialsHandle( _
              ByRef phCredential As SecHandle) As Integer

    End Function


    '   We want to create the Server buffer ourselves
    '

    <DllImport("kernel32", EntryPoint:="GetProcessHeap", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function GetProcessHeap() As Integer

    End Function

    ''' <summary>
    ''' Works on the handle that GetProcessHeap returns; with HEAP_ZERO_MEMORY in dwFlags the block
    ''' starts zeroed. The address comes back as an Integer, and 0 means the allocation failed.
    ''' </summary>
    <DllImport("kernel32", EntryPoint:="HeapAlloc", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function HeapAlloc( _
        ByVal hHeap As Integer, _
        ByVal dwFlags As Integer, _
        ByVal dwBytes As Integer) As Integer
    End Function

    ''' <summary>
    ''' Must receive the same heap handle and the exact address that HeapAlloc returned.
    ''' </summary>
    <DllImport("kernel32", EntryPoint:="HeapFree", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function HeapFree( _
        ByVal hHeap As Integer, _
        ByVal dwFlags As Integer, _
        ByVal lpMem As Integer) As Integer
    End Function
#End Region ' APIs

    'Declare the local variables for this class.
    Private m_cbMaxMessage As Integer
    Private m_intPlatformId As Integer
    ''' <summary>
    ''' m_asClient and m_asServer each hold one side's handles and flags, so a single instance can
    ''' carry both sides of an exchange.
    ''' </summary>
    Private m_asClient As AuthSeq
    Private m_asServer As AuthSeq
    Private m_ConnectionEstablished As Boolean


End Class
