Imports System.IO

Namespace Global.Common
''' <summary>
''' Helpers of the pages: the error log, the message catalogue (Messages.txt, built into the assembly), the
''' decryption of secrets and the decoding of cookie values; DomainUsers reads the domain's directory.
''' </summary>
Partial Public Module Utility

    Private _messages As Collections.Generic.Dictionary(Of String, String)

    'Appends a line telling the error's source and text to the log file
    Public Sub LogError(ByVal source As String, ByVal message As String, ByVal logFile As String)
        File.AppendAllText(logFile, DateTime.Now.ToString("s") & " " & source & ": " & message & Environment.NewLine)
    End Sub

    'The catalogue's text of the message with the given code; "" for a code it lacks
    Public Function GetMessage(ByVal code As String) As String
        If _messages Is Nothing Then
            Dim messages As New Collections.Generic.Dictionary(Of String, String)
            Using reader As New StreamReader(GetType(Utility).Assembly.GetManifestResourceStream("Messages.txt"))
                Do While reader.Peek() >= 0
                    Dim line As String = reader.ReadLine()
                    Dim at As Integer = line.IndexOf("="c)
                    If Not line.StartsWith("#") AndAlso at > 0 Then messages(line.Substring(0, at)) = line.Substring(at + 1)
                Loop
            End Using
            _messages = messages
        End If
        Dim text As String = Nothing
        Return If(_messages.TryGetValue(code, text), text, "")
    End Function

    'The text that DES (key: the pass phrase's first eight characters) and Base64 made secret
    Public Function Decrypt(ByVal passPhrase As String, ByVal secret As String) As String
        Return Global.ClsUtility.Generic.Utility.ClsCryptography.Decrypt(secret, passPhrase)
    End Function

    'A cookie value as it was before it was URL-encoded to be kept in the cookie
    Public Function DecodeCookieValue(ByVal value As String) As String
        Return HttpUtility.UrlDecode(value)
    End Function

End Module
End Namespace
