''' <summary>
''' AllDomain is 0, so a DomainAdd variable left unset holds AllDomain, not AllDomains.
''' </summary>
Public Enum DomainAdd As Integer
    'Add All Domains to the Drop down
    AllDomains = 1
    'Add all Domains based on the logged on domain
    'This value will either be allowed or not allowed
    AllDomain = 0
End Enum

Public Class clsAuthenticate
    ''' <summary>
    ''' Returns False on failure; on success phToken receives a logon token handle.
    ''' </summary>
    Public Declare Function LogonUser Lib "advapi32.dll" Alias "LogonUser" (ByVal lpszUsername As String, ByVal lpszDomain As String, ByVal lpszPassword As String, ByVal dwLogonType As Integer, ByVal dwLogonProvider As Integer, ByRef phToken As IntPtr) As Boolean
    Public Declare Function GetLastError Lib "Kernel32.dll" Alias "GetLastError" () As Integer

    ''' <summary>
    ''' Values are the Win32 logon type codes passed as dwLogonType, so they must keep these
    ''' numbers.
    ''' </summary>
    Public Enum LogonType As Integer 'Advapi32
        LOGON32_LOGON_INTERACTIVE = 2
        LOGON32_LOGON_NETWORK = 3
        LOGON32_LOGON_BATCH = 4
        LOGON32_LOGON_SERVICE = 5
        LOGON32_LOGON_UNLOCK = 7 ' Win2k or higher
        LOGON32_LOGON_NETWORK_CLEARTEXT = 8 ' Win2k or higher
        LOGON32_LOGON_NEW_CREDENTIALS = 9
    End Enum
End Class

''' <summary>
''' Values that the pages compare request and cookie values with.
''' </summary>
Public Class Constants
    'Abandon.aspx?Action=...: remove a new user, or close the window after the scripts were saved
    Public Const ABANDON_FROM_NEW As String = "NEW"
    Public Const ABANDON_SAVE_SCRIPTS As String = "SAVESCRIPTS"
    'UserCookie roleId of an administrator
    Public Const ADMINISTRATOR_ROLE As String = "1"
End Class

''' <summary>
''' A user being set up, as kept in the session lists NewUsersInfo and PendingUsersInfo.
''' </summary>
Public Class SetupUser
End Class
