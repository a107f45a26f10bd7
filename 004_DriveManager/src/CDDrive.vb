' Collects the letters of every CD-ROM drive that the Scripting runtime reports, joins them with
' "|", and writes the list as the Drives value under HKLM\Software\LANWriter.
Imports Scripting
Imports Microsoft.Win32

Public Class CDDrive

    <STAThread()> _
    Public Shared Sub main()
        Dim foundcd As Boolean = False
        Dim alldrives As String
        Dim fso As New FileSystemObject
        For Each drive As Drive In fso.Drives
            If drive.DriveType = DriveTypeConst.CDRom Then
                foundcd = True
                ' An unset String equals "" in VB, so the first letter gets no separator; drives D
                ' then E give "D|E".
                If alldrives <> "" Then
                    alldrives = alldrives & "|" & drive.DriveLetter
                Else
                    alldrives = drive.DriveLetter
                End If
            Else
                foundcd = False
            End If
            foundcd = False
        Next

        ' Nothing is written to the registry when no CD-ROM drive exists.
        If alldrives <> "" Then
            Dim software As RegistryKey
            software = Registry.LocalMachine.OpenSubKey("Software", True)
            Dim lw As RegistryKey
            lw = software.CreateSubKey("LANWriter")
            lw.CreateSubKey("Drives")
            lw.SetValue("Drives", alldrives)
        End If
    End Sub

End Class
