Option Explicit On
Option Strict On

Imports Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography
Imports Microsoft.Win32

''' <summary>
''' Stores text in the registry in encrypted form and converts such text back. `main` reads the
''' plaintext and a value name from the command line, opens `HKLM\Software\LANwriter` (creating it
''' if needed) and writes the Base64 output of `Encrypt` there. `EncryptText` and `DecryptText` wrap
''' the private `Encrypt`/`Decrypt` pair with one fixed key. Both directions use DES with the same
''' key derivation and the same IV, so either can reverse the other.
''' </summary>
Public Class ClsCrypt

    <STAThread()> _
    Public Shared Sub main()
        Dim args() As String
        ' `GetCommandLineArgs` puts the program path at index 0, so `args(1)` is the text to
        ' encrypt and `args(2)` the value name.
        args = System.Environment.GetCommandLineArgs

        Dim objEncrDecr As New ClsCrypt
        Dim LanSettingsKey As RegistryKey
        ' The key is opened writable because `SetValue` below needs write access; `Nothing` means
        ' the subkey is absent.
        LanSettingsKey = Registry.LocalMachine.OpenSubKey("Software\LANwriter", True)
        If LanSettingsKey Is Nothing Then
            Dim SoftwareKey As RegistryKey
            SoftwareKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
            LanSettingsKey = SoftwareKey.CreateSubKey("LANwriter")
        End If
        LanSettingsKey.SetValue(args(2), objEncrDecr.Encrypt(args(1), "KEY_HERE"))
    End Sub

    Public Function EncryptText(ByVal strText As String) As String
        Return Encrypt(strText, "KEY_HERE")
    End Function

    Public Function DecryptText(ByVal strText As String) As String
        Return Decrypt(strText, "KEY_HERE")
    End Function

    Private Function Encrypt(ByVal strText As String, ByVal strEncrKey As String) As String
        Dim byKey() As Byte = {}
        Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}
        Dim inputByteArray() As Byte
        Dim strEncrypted As String = Nothing
        Try
            ' Only the first 8 characters are kept, UTF-8 encoded, to match DES's 8-byte key.
            byKey = System.Text.Encoding.UTF8.GetBytes(Left(strEncrKey, 8))
            Dim des As New DESCryptoServiceProvider()
            inputByteArray = Encoding.UTF8.GetBytes(strText)
            Dim ms As New System.IO.MemoryStream()
            Dim cs As New CryptoStream(ms, des.CreateEncryptor(byKey, IV), CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            ' Writes the padded final block, so a 5-byte input yields 8 cipher bytes, or 12 Base64
            ' characters.
            cs.FlushFinalBlock()
            strEncrypted = Convert.ToBase64String(ms.ToArray())
        Catch ex As CryptographicException
        End Try
        Return strEncrypted
    End Function
    Private Function Decrypt(ByVal strText As String, ByVal strDecrKey As String) As String
        Dim byKey() As Byte = {}
        Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}
        Dim inputByteArray(strText.Length) As Byte
        Dim strDecrypted As String = Nothing
        Try
            byKey = System.Text.Encoding.UTF8.GetBytes(Left(strDecrKey, 8))
            Dim des As New DESCryptoServiceProvider()
            inputByteArray = Convert.FromBase64String(strText)
            Dim ms As New System.IO.MemoryStream()
            Dim cs As New CryptoStream(ms, des.CreateDecryptor(byKey, IV), CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            cs.FlushFinalBlock()
            strDecrypted = System.Text.Encoding.UTF8.GetString(ms.ToArray())
        Catch ex As CryptographicException
            ' Rethrows, so a wrong key or bad padding reaches the caller.
            Throw
        End Try
        Return strDecrypted
    End Function


End Class
