Imports System.Configuration
Imports System.DirectoryServices
Imports System.Text.RegularExpressions

Namespace Global.Common
Partial Public Module Utility

    ''' <summary>
    ''' The accounts of a domain's directory (LDAP://domain), reached as Common.DomainUsers and as
    ''' Common.Utility.DomainUsers. Connect signs in for GetUserList; GetAdminApprovers reads the members of
    ''' the approvers' group (appSettings ApproversGroup) of the LANwriter domain (appSettings Domain).
    ''' </summary>
    Public Class DomainUsers

        'One account of the directory, as the pages' grids show it
        Public Class DomainUser
            Public Property UserName As String
            Public Property FirstName As String
            Public Property LastName As String
            Public Property Email As String
            Public Property FullName As String
        End Class

        Private Shared _directory As DirectoryEntry
        Private Shared _errorMessage As String = ""

        ''' <summary>
        ''' Signs in to the directory of domainName (of lwDomain when that is empty) as the account whose
        ''' login ends connectUser ("domain..login"), with a secure bind when blnSecure. A refusal is kept
        ''' for GetErrorMessage, and GetUserList then fails with it.
        ''' </summary>
        Public Shared Sub Connect(ByVal blnSecure As Boolean, ByVal domainName As String, ByVal connectUser As String, ByVal password As String, ByVal lwDomain As String)
            If String.IsNullOrEmpty(domainName) Then domainName = lwDomain
            Dim parts() As String = Split(connectUser, "..")
            Dim login As String = parts(parts.Length - 1)
            _directory = New DirectoryEntry("LDAP://" & domainName, login, password, If(blnSecure, AuthenticationTypes.Secure, AuthenticationTypes.None))
            _errorMessage = ""
            Try
                'Directories other than Active Directory bind with the account's distinguished name
                Dim account As SearchResult = Find(New DirectoryEntry(_directory.Path), "(samaccountname=" & Escape(login) & ")")
                If account IsNot Nothing Then _directory.Username = account.Path.Substring(account.Path.IndexOf("/"c, "LDAP://".Length) + 1)
                Find(_directory, "(samaccountname=" & Escape(login) & ")")
            Catch ex As Exception
                _errorMessage = ex.Message
            End Try
        End Sub

        Public Shared Function GetErrorMessage() As String
            Return _errorMessage
        End Function

        'The user accounts of the connected directory
        Public Shared Function GetUserList() As ArrayList
            Dim users As New ArrayList
            For Each result As SearchResult In New DirectorySearcher(_directory, "(objectClass=user)").FindAll()
                users.Add(ToUser(result))
            Next
            Return users
        End Function

        ''' <summary>
        ''' The members of the approvers' group; a failure goes to onError, with the approvers read so far
        ''' returned.
        ''' </summary>
        Public Shared Function GetAdminApprovers(ByVal onError As Action(Of Exception)) As ArrayList
            Dim approvers As New ArrayList
            Try
                Dim path As String = "LDAP://" & ConfigurationManager.AppSettings("Domain")
                Dim group As SearchResult = Find(New DirectoryEntry(path), "(&(objectClass=group)(samaccountname=" & Escape(ConfigurationManager.AppSettings("ApproversGroup")) & "))")
                For Each member As String In group.Properties("member")
                    Dim account As New DirectorySearcher(New DirectoryEntry(path & "/" & member), "(objectClass=user)")
                    account.SearchScope = SearchScope.Base
                    approvers.Add(ToUser(account.FindOne()))
                Next
            Catch ex As Exception
                onError(ex)
            End Try
            Return approvers
        End Function

        Private Shared Function Find(ByVal root As DirectoryEntry, ByVal filter As String) As SearchResult
            Return New DirectorySearcher(root, filter).FindOne()
        End Function

        'A value for an LDAP filter, its special characters escaped
        Private Shared Function Escape(ByVal value As String) As String
            Return Regex.Replace(value, "[\\*()\x00]", Function(m) "\" & Hex(AscW(m.Value(0))).PadLeft(2, "0"c))
        End Function

        Private Shared Function ToUser(ByVal result As SearchResult) As DomainUser
            Return New DomainUser With {.UserName = Value(result, "samaccountname"), .FirstName = Value(result, "givenname"),
                .LastName = Value(result, "sn"), .Email = Value(result, "mail"), .FullName = Value(result, "cn")}
        End Function

        Private Shared Function Value(ByVal result As SearchResult, ByVal name As String) As String
            If result.Properties(name).Count = 0 Then Return ""
            Return CStr(result.Properties(name)(0))
        End Function

    End Class

End Module
End Namespace
