' Collects drive letters of USB storage and stores them as a "|"-separated string in the registry
' value USBDrives under HKLM\Software\LANwriter. WMI queries walk each USB disk whose media type
' starts with "fixed" to its partitions and then to its logical disks. GetRemovableDrives adds
' removable drives from the FileSystemObject, skipping A. The two lists are joined, and the result
' is written on every run.
Imports System.Management
Imports Microsoft.Win32

Public Class USBDrives
    <STAThread()> _
    Public Shared Sub main()

        Dim key As RegistryKey
        Dim usb As USBDrives
        Dim manObj As ManagementObject
        Dim manObj2 As ManagementObject
        Dim manObj3 As ManagementObject
        Dim strDriveLetter As String
        Dim strUsbDrivesLetters As String = ""
        Dim strRemovableDrives As String

        Dim manSearch As New ManagementObjectSearcher _
            ("select * from Win32_DiskDrive " & "where InterfaceType='USB'")

        For Each manObj In manSearch.Get()
            ' Only USB disks whose MediaType, once trimmed and lowercased, begins with "fixed" are
            ' followed here; other USB disks are skipped in this loop.
            If LCase(Left(Trim(manObj("MediaType")), 5)) = "fixed" Then
                ' The disk's DeviceID is quoted inside the object path, and the association class
                ' limits the results to this disk's partitions.
                Dim strQuery As String = "ASSOCIATORS OF " _
                            & "{Win32_DiskDrive.DeviceID='" & _
                            manObj("DeviceID") & "'} WHERE " & _
                            "AssocClass = Win32_DiskDriveToDiskPartition"
                Dim manSearch2 As ManagementObjectSearcher = _
                    New ManagementObjectSearcher(strQuery)


                For Each manObj2 In manSearch2.Get()
                    ' The same pattern maps each partition to its logical disks, which carry the
                    ' drive letters.
                    Dim strQuery2 As String = "ASSOCIATORS OF " _
                        & "{Win32_DiskPartition.DeviceID='" & _
                        manObj2("DeviceID") & "'} WHERE " & _
                        "AssocClass = Win32_LogicalDiskToPartition"

                    Dim manSearch3 As ManagementObjectSearcher = _
                            New ManagementObjectSearcher(strQuery2)

                    For Each manObj3 In manSearch3.Get()
                        strDriveLetter = Convert.ToString(manObj3("DeviceID"))
                        If strUsbDrivesLetters = "" Then
                            ' Only the first character of the logical disk DeviceID is kept, so
                            ' "E:" becomes "E", and no leading "|" is added.
                            strUsbDrivesLetters = strDriveLetter.Substring(0, 1)
                        Else
                            strUsbDrivesLetters = strUsbDrivesLetters & "|" & strDriveLetter.Substring(0, 1)
                        End If
                    Next


                Next

            End If

        Next

        usb = New USBDrives
        strRemovableDrives = ""

        strRemovableDrives = usb.GetRemovableDrives()

        ' If WMI gives "E|F" and GetRemovableDrives gives "G", the value becomes "E|F|G". If WMI
        ' found nothing, the removable list is used as is, even when empty.
        If strUsbDrivesLetters <> "" Then
            If strRemovableDrives <> "" Then
                strUsbDrivesLetters = strUsbDrivesLetters & "|" & strRemovableDrives
            End If
        Else
            strUsbDrivesLetters = strRemovableDrives
        End If

        ' The key is opened writable and created if absent, and SetValue then overwrites the
        ' previous value.
        key = Registry.LocalMachine.OpenSubKey("Software\LANwriter", True)
        If key Is Nothing Then
            key = Registry.LocalMachine.CreateSubKey("Software\LANwriter")
        End If
        key.SetValue("USBDrives", strUsbDrivesLetters)


    End Sub

    ''' <summary>
    ''' Gets the removable drive letters
    ''' </summary>
    Public Function GetRemovableDrives() As String

        Dim blnFirstItem As Boolean = False

        Dim objFSO As Scripting.FileSystemObject
        Dim oDrive As Scripting.Drive
        ' Create a FileSystemObject object.
        objFSO = New Scripting.FileSystemObject
        Dim strRemovableDrives As String = ""

        ' Walk the Drives collection.
        For Each oDrive In objFSO.Drives
            ' Removable drives other than A are appended with "|" between letters; if none match,
            ' the function returns "".
            If oDrive.DriveType = Scripting.DriveTypeConst.Removable And Not oDrive.DriveLetter = "A" Then
                blnFirstItem = True
                If strRemovableDrives <> "" Then
                    strRemovableDrives = strRemovableDrives & "|" & oDrive.DriveLetter
                Else
                    strRemovableDrives = oDrive.DriveLetter
                End If
                
            Else
                blnFirstItem = False
            End If
            blnFirstItem = False

        Next
        Return strRemovableDrives
    End Function ' GetRemovableDrives

End Class
