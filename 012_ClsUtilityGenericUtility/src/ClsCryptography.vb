#Region " Imports Statement "

Imports System
Imports System.Text
Imports System.IO
Imports System.Web
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates

#End Region

#Region " ClsCryptography "

''' <summary>
''' This class contains utility function for performing crytography operation on text and return it to the caller.
''' </summary>
''' <remarks></remarks>
Public NotInheritable Class ClsCryptography

#Region " Constructor "

    ''' <summary>
    ''' The constructor is private and every member is Shared, so the class is used without creating
    ''' instances.
    ''' </summary>
    Private Sub New()
    End Sub

#End Region

#Region " Public Methods "

    Public Overloads Shared Function EncryptText(ByVal strText As String) As String

        ' The key comes from the CryptographyKey app setting, or a built-in fallback when that
        ' setting is absent; DecryptText uses the same lookup, so text round-trips only while the
        ' setting is unchanged.
        Return Encrypt(strText, If(System.Configuration.ConfigurationManager.AppSettings("CryptographyKey"), "CHANGEME"))

    End Function

    Public Overloads Shared Function DecryptText(ByVal strText As String) As String

        Return Decrypt(strText, If(System.Configuration.ConfigurationManager.AppSettings("CryptographyKey"), "CHANGEME"))

    End Function

#End Region

#Region " Crypto Methods "

    Private Shared Function Encrypt(ByVal strText As String, ByVal strEncrKey As String) As String
        Dim byKey() As Byte = {}
        Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}
        Dim strEncr As String
        Try
            ' DES needs exactly 8 key bytes, so only the first 8 characters are used, and there
            ' must be 8 of them, each a single byte in UTF-8.
            byKey = System.Text.Encoding.UTF8.GetBytes(Left(strEncrKey, 8))
            Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()
            Dim inputByteArray() As Byte
            inputByteArray = Encoding.UTF8.GetBytes(strText)
            Dim ms As New System.IO.MemoryStream()
            ' The IV is 8 bytes, matching DES's 64-bit block, and Decrypt uses the same IV, so
            ' equal text with an equal key gives equal output.
            Dim cs As New System.Security.Cryptography.CryptoStream(ms, des.CreateEncryptor(byKey, IV), System.Security.Cryptography.CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            ' Flushing pads the data to whole 8-byte blocks. For example, 5 input bytes become 8
            ' cipher bytes (12 Base64 characters), and 16 bytes become 24 (32 characters).
            cs.FlushFinalBlock()
            strEncr = System.Convert.ToBase64String(ms.ToArray())
        Catch e As System.Security.Cryptography.CryptographicException
        End Try
        ' If a CryptographicException was caught, strEncr was never assigned, so Nothing is
        ' returned.
        Return strEncr
    End Function

    Public Shared Function Decrypt(ByVal strText As String, ByVal strDecrKey As String) As String
        Dim byKey() As Byte = {}
        Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}
        ' A Nothing strText throws here, outside the Try.
        Dim inputByteArray(strText.Length) As Byte
        Dim strDecr As String

        Try

            byKey = System.Text.Encoding.UTF8.GetBytes(Left(strDecrKey, 8))
            Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()
            ' Malformed Base64 raises a FormatException, which the Catch below does not handle.
            inputByteArray = Convert.FromBase64String(strText)
            Dim ms As New System.IO.MemoryStream()
            Dim cs As New System.Security.Cryptography.CryptoStream(ms, des.CreateDecryptor(byKey, IV), System.Security.Cryptography.CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            ' A wrong key usually shows up here as a padding CryptographicException, which is
            ' rethrown to the caller.
            cs.FlushFinalBlock()
            strDecr = System.Text.Encoding.UTF8.GetString(ms.ToArray())
        Catch e As System.Security.Cryptography.CryptographicException
            Throw
        End Try
        Return strDecr
    End Function
#End Region


End Class

#End Region
