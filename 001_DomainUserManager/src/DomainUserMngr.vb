' Creates, deletes or looks up a Windows user account while impersonating a service account, and
' reports the outcome as one token on standard output. Main reads eight positional arguments and
' impersonates the account. It then dispatches on the action argument to
' ChekcIFUserExistInWindows, DeleteUser or GetUser, and reverts the impersonation afterwards. Each
' operation writes created, deleted or exists on success and 1 on failure. The process sets no
' exit code, so the printed token is the result.
Imports MelreRia.MelreRia
Imports System.Security.Principal
Imports System.Runtime.InteropServices
Imports System.Threading 'For Threading
Imports LWImpersonate
Imports LWImpersonate.clsImpersonate
Imports ClsUtility.Generic.Utility.ClsCryptography


Imports System

Public Class EmptyPlaceholder
End Class

Public Class CreateDomainUser
    <STAThread()> Shared Sub main()

        Dim myEnv() As String
        ' GetCommandLineArgs puts the executable path at index 0, so the eight arguments sit at
        ' indexes 1 to 8. With fewer arguments, an IndexOutOfRangeException ends the program
        ' before anything is printed.
        myEnv = System.Environment.GetCommandLineArgs()

        Dim VPServerDomain As String = myEnv(1)
        Dim ServiceAccountUser As String = myEnv(2)
        Dim ServiceAccountPwd As String = myEnv(3)
        Dim UserName As String = myEnv(4)
        Dim UserPwd As String = myEnv(5)
        Dim UserFullName As String = myEnv(6)
        Dim UserDescription As String = myEnv(7)
        Dim action As String = myEnv(8)

        ' The action match is exact: create adds the user, delete removes it, and any other value,
        ' including an empty one, falls through to the existence check in GetUser.
        If (action = "create") Then
            'impersonating VP Server Client
            Dim IsValid As Integer
            Dim getdomainuser As New clsNTLMUserManager()
            Dim imp1 = New clsImpersonate
            IsValid = imp1.ImpersonateUser(ServiceAccountUser, ServiceAccountPwd, VPServerDomain)
            ' ImpersonateUser results 2 and 3 count as failure, so the thread is reverted and 1 is
            ' printed without touching the directory.
            If IsValid = 2 Or IsValid = 3 Then
                Try
                    RevertToSelf()
                    imp1 = Nothing
                Catch ex As Exception

                End Try

                Console.Write(1)
                Exit Sub
            End If

            ' The add runs while the service account is impersonated, so it uses that account's
            ' identity rather than the caller's.
            Dim cdu As DomainUserManager.CreateDomainUser = New DomainUserManager.CreateDomainUser
            Dim rt1 As Integer = cdu.ChekcIFUserExistInWindows( _
                VPServerDomain, _
                UserName, _
                UserPwd, _
                UserFullName, _
                UserDescription _
            )

            ' rt1 is 1 after a successful add, with created already printed, and 2 otherwise. Both
            ' cases revert the impersonation, but only 2 also prints 1.
            If rt1 = 2 Then
                Try
                    RevertToSelf()
                    imp1 = Nothing
                Catch ex As Exception

                End Try
                Console.Write(1)
                Exit Sub
            ElseIf rt1 = 1 Then
                Try
                    RevertToSelf()
                    imp1 = Nothing
                Catch ex As Exception

                End Try
            Else
                Try
                    RevertToSelf()
                    imp1 = Nothing
                Catch ex As Exception

                End Try
                Exit Sub
            End If
        ElseIf action = "delete" Then
            'impersonating VP Server Client
            Dim IsValid As Integer
            Dim imp1 = New clsImpersonate
            IsValid = imp1.ImpersonateUser(ServiceAccountUser, ServiceAccountPwd, VPServerDomain)
            If IsValid = 2 Or IsValid = 3 Then
                Try
                    RevertToSelf()
                    imp1 = Nothing
                Catch ex As Exception

                End Try

                Console.Write(1)
                Exit Sub
            End If

            ' DeleteUser and GetUser print their own result, so main only reverts once they
            ' return.
            Dim cdu As DomainUserManager.CreateDomainUser = New DomainUserManager.CreateDomainUser
            cdu.DeleteUser(VPServerDomain, _
            UserName)
            Try
                RevertToSelf()
                imp1 = Nothing
            Catch ex As Exception

            End Try
        Else
            'impersonating VP Server Client
            Dim IsValid As Integer
            Dim imp1 = New clsImpersonate
            IsValid = imp1.ImpersonateUser(ServiceAccountUser, ServiceAccountPwd, VPServerDomain)
            If IsValid = 2 Or IsValid = 3 Then
                Try
                    RevertToSelf()
                    imp1 = Nothing
                Catch ex As Exception

                End Try

                Console.Write(1)
                Exit Sub
            End If

            Dim cdu As DomainUserManager.CreateDomainUser = New DomainUserManager.CreateDomainUser
            cdu.GetUser(VPServerDomain, _
            UserName)
            Try
                RevertToSelf()
                imp1 = Nothing
            Catch ex As Exception

            End Try
        End If

    End Sub
    ''' <summary>
    ''' Packs the account settings into a hashtable for clsNTLMUserManager, with the password first
    ''' passed through EncryptText. Returns 1 when the manager returns 0 and 2 for any other value.
    ''' </summary>
    Function ChekcIFUserExistInWindows( _
    ByVal DomainName As String, _
    ByVal UserName As String, _
    ByVal Password As String, _
    ByVal FullName As String, _
    ByVal Description As String _
    ) As Integer
        Dim out As Integer

        Dim enPassword As String = EncryptText(Password)
        Dim hInParams As New Hashtable
        hInParams.Add("DomainName", DomainName)
        hInParams.Add("UserName", UserName)
        hInParams.Add("Password", enPassword)
        hInParams.Add("FullName", FullName)
        hInParams.Add("Description", Description)
        ' Fixed account flags: the user may change the password and need not change it at next
        ' login. The password never expires, and the account starts enabled and unlocked.
        hInParams.Add("UserCannotChangePassword", False)
        'not in use bydefault take false
        hInParams.Add("UserMustChangePasswordAtNextLogin", False)
        hInParams.Add("PasswordNeverExpires", True)
        hInParams.Add("UserAccountIsDisabled", False)
        hInParams.Add("UserAccountLocked", False)
        Dim userMngr As New clsNTLMUserManager
        Dim AddUserToNTLMSAMDBIfUserDoesNotExist_Result As Integer
        AddUserToNTLMSAMDBIfUserDoesNotExist_Result = 0
        AddUserToNTLMSAMDBIfUserDoesNotExist_Result = userMngr.AddUserToNTLMSAMDBIfUserDoesNotExist(hInParams)
        ' "created", "deleted" and "exists" are the texts the calling setup program reads; a failed
        ' add gives 2, for which the caller prints 1.
        If AddUserToNTLMSAMDBIfUserDoesNotExist_Result = 0 Then
            Console.Write("created")
            out = 1
        Else
            out = 2
        End If
        Return out

    End Function
    Function DeleteUser(ByVal strDomainname, ByVal strUsername)

        Try
            'Connect to OU 
            Dim objDomain As ActiveDs.IADsContainer = GetObject("WinNT://" & strDomainname)

            ' Delete user 
            objDomain.Delete("user", strUsername)
            Console.Write("deleted")

        Catch ex As Exception
            Console.Write(1)
        End Try

    End Function

    Function GetUser(ByVal strDomainname, ByVal strUsername)

        ' Get the user information
        Try
            Dim objUser As ActiveDs.IADsUser = GetObject("WinNT://" & strDomainname & "/" & strUsername)
            Console.Write("exists")
        Catch ex As Exception
            Console.Write(1)
        End Try

    End Function


End Class
