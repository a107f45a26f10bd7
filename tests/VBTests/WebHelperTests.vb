Imports ClsUtility.Generic.Utility

' The helpers that the web application's pages (011) rest on: the message catalogue and the password that the
' UserCookie carries.
Public Class WebHelperTests

    <Fact>
    Public Sub TheCatalogueHoldsTheCodesThePagesAskFor()
        ' Codes are looked up as strings, including the non-numeric MU0012. An unknown code such
        ' as 3999 returns "" rather than Nothing or an exception.
        Assert.Equal("Administrator", Common.Utility.GetMessage("3158"))
        Assert.Equal("Top Approver", Common.Utility.GetMessage("3223"))
        Assert.Equal("Session timeout", Common.Utility.GetMessage("MU0012"))
        Assert.StartsWith("Unable to retrieve approver details.", Common.Utility.GetMessage("3000"))
        Assert.Equal("", Common.Utility.GetMessage("3999"))
    End Sub

    <Fact>
    Public Sub TheCookiesPasswordIsDecodedThenDecryptedWithThePassPhrase()
        ' DecodeCookieValue turns %2B, %2F and %3D back into +, / and =, the characters Base64
        ' text contains.
        Assert.Equal("a+b/c==", Common.Utility.DecodeCookieValue("a%2Bb%2Fc%3D%3D"))
        Dim secret As String = New EncryptDecrypt.ClsCrypt().EncryptText("Passw0rd")
        ' The encrypted text is URL-encoded as a cookie would carry it, then decoded and decrypted
        ' with the pass phrase. A different phrase throws CryptographicException.
        Assert.Equal("Passw0rd", Common.Utility.Decrypt("KEY_HERE", Common.Utility.DecodeCookieValue(System.Web.HttpUtility.UrlEncode(secret))))
        Assert.Throws(Of Security.Cryptography.CryptographicException)(Function() Common.Utility.Decrypt("OTHERKEY", secret))
    End Sub

End Class
