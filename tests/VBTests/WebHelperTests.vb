Imports ClsUtility.Generic.Utility

' The helpers that the web application's pages (011) rest on: the message catalogue, the password that the
' UserCookie carries, and the domain's directory (hosts/ldap.sh; settings Domain and ApproversGroup in App.config).
Public Class WebHelperTests

    <Fact>
    Public Sub TheCatalogueHoldsTheCodesThePagesAskFor()
        Assert.Equal("Administrator", Common.Utility.GetMessage("3158"))
        Assert.Equal("Top Approver", Common.Utility.GetMessage("3223"))
        Assert.Equal("Session timeout", Common.Utility.GetMessage("MU0012"))
        Assert.StartsWith("Unable to retrieve approver details.", Common.Utility.GetMessage("3000"))
        Assert.Equal("", Common.Utility.GetMessage("3999"))
    End Sub

    <Fact>
    Public Sub TheCookiesPasswordIsDecodedThenDecryptedWithThePassPhrase()
        Assert.Equal("a+b/c==", Common.Utility.DecodeCookieValue("a%2Bb%2Fc%3D%3D"))
        Dim secret As String = ClsCryptography.EncryptText("Passw0rd")
        Assert.Equal("Passw0rd", Common.Utility.Decrypt("CHANGEME", Common.Utility.DecodeCookieValue(System.Web.HttpUtility.UrlEncode(secret))))
        Assert.NotEqual("Passw0rd", Common.Utility.Decrypt("OTHERKEY", secret))
    End Sub

    <Fact>
    Public Sub ConnectSignsInWithTheLoginAndListsTheDomainsUsers()
        Common.DomainUsers.Connect(False, "lanwriter.test", "lanwriter.test..jdoe", "Passw0rd", "")
        Assert.Equal("", Common.DomainUsers.GetErrorMessage())
        Dim john = Common.DomainUsers.GetUserList().Cast(Of Common.DomainUsers.DomainUser)().Single(Function(u) u.UserName = "jdoe")
        Assert.Equal({"John", "Doe", "john.doe@lanwriter.test", "John Doe"}, {john.FirstName, john.LastName, john.Email, john.FullName})
    End Sub

    <Fact>
    Public Sub AWrongPasswordKeepsTheDirectorysMessageAndListsNothing()
        Common.DomainUsers.Connect(False, "", "lanwriter.test..jdoe", "wrong", "lanwriter.test")
        Assert.Equal("Invalid Credentials", Common.DomainUsers.GetErrorMessage())
        Assert.ThrowsAny(Of Exception)(Sub() Common.DomainUsers.GetUserList())
    End Sub

    <Fact>
    Public Sub TheApproversAreTheMembersOfTheApproversGroup()
        Dim failures As New List(Of Exception)
        Dim approvers = Common.Utility.DomainUsers.GetAdminApprovers(AddressOf failures.Add)
        Assert.Empty(failures)
        Assert.Equal({"jdoe"}, approvers.Cast(Of Common.DomainUsers.DomainUser)().Select(Function(u) u.UserName))
    End Sub

End Class
