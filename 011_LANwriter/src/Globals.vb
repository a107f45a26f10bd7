Imports System.Configuration
Imports Microsoft.Win32

''' <summary>
''' What the pages share: the application's settings (appSettings of web.config), the values that the
''' helper programs store under HKLM\Software\LANwriter, and helpers for the current request.
''' </summary>
Public Module Globals

    Private Function Setting(ByVal name As String) As String
        Return ConfigurationManager.AppSettings(name)
    End Function

    Private Function RegistryValue(ByVal name As String) As String
        Return "" & Registry.GetValue("HKEY_LOCAL_MACHINE\Software\LANwriter", name, "")
    End Function

    'Enterprise self-service and delegation switches, appSettings IsEssOn and IsDelegationOn ("true")
    Public Function gbool_is_ess_on() As Boolean
        Return Setting("IsEssOn") = "true"
    End Function

    Public Function gbool_is_delegation_on() As Boolean
        Return Setting("IsDelegationOn") = "true"
    End Function

    Public Function ErrorLogFile() As String
        Return Setting("ErrorLogFile")
    End Function

    'The uploads folder, under which each project's files wait to be written
    Public Function CD_PATH() As String
        Return RegistryValue("UPLOADS")
    End Function

    'The first of the CD drives that DriveManager found (value Drives, e.g. "D|E")
    Public Function CD_DRIVE() As String
        Return RegistryValue("Drives").Split("|"c)(0)
    End Function

    'The ids of the destinations, as stored in application state under "SelectedDeviceID:"
    Public Function CD_DEVICE_ID() As String
        Return Setting("CDDeviceID")
    End Function

    Public Function PENDRIVE_DEVICE_ID() As String
        Return Setting("PenDriveDeviceID")
    End Function

    Public Function FTP_DEVICE_ID() As String
        Return Setting("FTPDeviceID")
    End Function

    Public Function CD_FREESPACE_MB() As String
        Return Setting("CDFreeSpaceMB")
    End Function

    ''' <summary>
    ''' AppKey prefixes the names under which a session's values are kept in application state; AppDir is
    ''' the application's folder in URLs (e.g. "/LANwriter/").
    ''' </summary>
    Public Class SessionInfo
        Public Shared Function AppKey() As String
            Return Setting("AppKey")
        End Function

        Public Shared Function AppDir() As String
            Return Setting("AppDir")
        End Function
    End Class

    'Adds a script file of the given type to the page being served
    Public Sub AddClientScriptInclude(ByVal scriptType As String, ByVal url As String)
        Dim page As Page = CType(HttpContext.Current.Handler, Page)
        page.ClientScript.RegisterClientScriptInclude(page.GetType(), scriptType & url, url)
    End Sub

    ''' <summary>
    ''' Hands on the result of a database operation: after an SQL error (CreateCD_BL.clsGeneral.LWSQLError)
    ''' LWError.aspx shows it as Session("SQLError"); otherwise it becomes Session("TransactionMessage").
    ''' </summary>
    Public Sub ErrorHandler(ByVal result As String)
        Dim context As HttpContext = HttpContext.Current
        If CreateCD_BL.clsGeneral.LWSQLError Then
            CreateCD_BL.clsGeneral.LWSQLError = False
            context.Session("SQLError") = result
            context.Response.Redirect("~/LWError.aspx")
        End If
        context.Session("TransactionMessage") = result
    End Sub

    'A value of the signed-in user's session
    Public Function UserSession(ByVal name As String) As Object
        Return HttpContext.Current.Session(name)
    End Function

    'The user's place in the navigation (RootID, Path, CurrentSelectedItem), kept in the same session
    Public Function WheelUserSession(ByVal name As String) As Object
        Return UserSession(name)
    End Function

End Module
