' Finds the IIS application pool behind a virtual directory named on the command line, maps its
' identity type to an account name, and saves that name as the "User" registry value. Errors are
' only printed.
Imports Microsoft.Win32

Public Class GetUserPro
    Public Shared Sub main()
        Dim parmlist As String()
        ' Element 0 is the program path; with no argument, reading element 1 throws into the
        ' Catch.
        parmlist = System.Environment.GetCommandLineArgs
        Dim appPool As Object
        Dim sk As Microsoft.Win32.RegistryKey
        Dim virtualDir As Object
        Dim name As String

        Try

            If parmlist(1) <> "" Then

                virtualDir = GetObject("IIS://localhost/W3SVC/1/ROOT/" & parmlist(1))

                appPool = GetObject("IIS://localhost/W3SVC/AppPools/" & _
                virtualDir.AppPoolId)

                ' Type 3 takes the configured account from WAMUserName.
                Select Case appPool.Get("AppPoolIdentityType")

                    Case 0
                        name = "NT AUTHORITY\SYSTEM"
                    Case 1
                        name = "NT AUTHORITY\LOCAL SERVICE"
                    Case 2
                        name = "NT AUTHORITY\NETWORK SERVICE"
                    Case 3
                        name = appPool.Get("WAMUserName")

                End Select

                ' write the user to write in registry below   
                sk = Registry.LocalMachine.OpenSubKey("Software\\LANwriter", True)
                ' OpenSubKey returns Nothing for an absent key, so it is created first.
                If sk Is Nothing Then
                    sk = Registry.LocalMachine.CreateSubKey("Software\\LANwriter")
                    sk.SetValue("User", name)
                Else
                    sk.SetValue("User", name)
                End If

            End If
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub 'main
End Class 'GetUserPro
