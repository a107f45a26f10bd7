Imports EncryptDecrypt

Public Class EncryptDecryptTests

    <Fact>
    Public Sub StoresTheEncryptedTextUnderTheValueName()
        ' The arguments are the plain text and the registry value name. The stored text must
        ' differ from the input, yet a new ClsCrypt must decrypt it back.
        Run("EncryptDecrypt.exe", "s3cret pass", "J7Value")

        Dim stored As String = CStr(LANwriterValue("J7Value"))
        Assert.NotEqual("s3cret pass", stored)
        Assert.Equal("s3cret pass", New ClsCrypt().DecryptText(stored))
    End Sub

    <Fact>
    Public Sub TextThatIsNotBase64IsRefused()
        Assert.Throws(Of FormatException)(Function() New ClsCrypt().DecryptText("not base64!"))
    End Sub

End Class
