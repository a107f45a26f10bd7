Imports System.Runtime.InteropServices
Imports ActiveDs  'reference ActiveDs.tlb(Microsoft ADs Type Library v2.5) COM in windows/System32
Public Class getPDC
    ''' <summary>
    ''' ADSI is COM, so main runs in a single-threaded apartment.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub main()
        Try
            Dim info As WinNTSystemInfo = New WinNTSystemInfo
            System.Console.Write(info.PDC) 'returns the name of the PDC server
        Catch ex As Exception
            ' Any failure prints 1 instead of a controller name.
            System.Console.Write(1)
        End Try
    End Sub
End Class
