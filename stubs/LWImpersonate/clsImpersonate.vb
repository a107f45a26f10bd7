' Stand-in for the Windows logon that LWImpersonate performs (a sign-in service, not here): the logon
' succeeds when the account and its password are in the ADSI stand-in's data (ADSI_DATA) for the domain.
' ImpersonateUser gives 1 on success, 2 for an unknown domain or account, 3 for a wrong password.

Public Class clsImpersonate

    Public Function ImpersonateUser(ByVal userName As String, ByVal password As String, ByVal domain As String) As Integer
        Dim account As XElement
        Try
            account = New ActiveDs.AdsiData().Account(domain, userName)
        Catch ex As Runtime.InteropServices.COMException
            Return 2
        End Try
        Return If(account.@password = password, 1, 3)
    End Function

    ' Nothing stays impersonated in the stand-in, so reverting always succeeds.
    Public Shared Function RevertToSelf() As Boolean
        Return True
    End Function

End Class
