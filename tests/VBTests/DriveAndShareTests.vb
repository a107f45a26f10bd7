Imports UninstallShares

''' <summary>Data for the Scripting and WMI stand-ins, written to a temp folder and named by their settings.</summary>
Public Module StandInData

    ''' <summary>
    ''' Each call creates a new directory under the temp path, named "lw-" plus a 32-digit GUID with
    ''' no dashes, so no two tests write into the same folder. Nothing here deletes these folders.
    ''' </summary>
    Public Function NewFolder() As String
        Return IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "lw-" & Guid.NewGuid().ToString("N"))).FullName
    End Function

    ''' <summary>
    ''' Writes one line per drive, each a letter and a type such as "D CDRom", and points
    ''' SCRIPTING_DRIVES at the file. The variable is set in this process, so programs that Run
    ''' starts afterwards inherit it.
    ''' </summary>
    Public Sub DriveTable(ByVal ParamArray lines() As String)
        Dim file As String = IO.Path.Combine(NewFolder(), "drives.txt")
        IO.File.WriteAllLines(file, lines)
        Environment.SetEnvironmentVariable("SCRIPTING_DRIVES", file)
    End Sub

    ''' <summary>
    ''' Does the same for WMI_REPOSITORY and returns the file path, so a test can load the XML again
    ''' after a program has changed it.
    ''' </summary>
    Public Function WmiRepository(ByVal repository As XElement) As String
        Dim file As String = IO.Path.Combine(NewFolder(), "repository.xml")
        repository.Save(file)
        Environment.SetEnvironmentVariable("WMI_REPOSITORY", file)
        Return file
    End Function

    ' Closes the key at once: Mono keeps an open key's values cached and would miss the programs' writes.
    Public Sub SetLANwriterValue(ByVal name As String, ByVal value As String)
        Using key As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\LANwriter")
            key.SetValue(name, value)
        End Using
    End Sub

    ''' <summary>
    ''' Takes the Name attribute of each Win32_Share child in document order, so an assertion checks
    ''' both which shares are left and their order.
    ''' </summary>
    Public Function ShareNames(ByVal repository As String) As String()
        Return XElement.Load(repository).<Win32_Share>.Select(Function(s) s.@Name).ToArray()
    End Function

End Module

Public Class DriveManagerTests

    <Fact>
    Public Sub StoresTheCDRomLetters()
        ' Only D and E are CDRom, and E is written with a colon, yet the expected value is "D|E":
        ' each entry is reduced to its bare letter and the letters are joined with "|".
        DriveTable("A Removable", "C Fixed", "D CDRom", "E: CDRom")
        Run("DriveManager.exe")
        Assert.Equal("D|E", LANwriterValue("Drives"))
    End Sub

    <Fact>
    Public Sub NoCDRomLeavesTheValue()
        ' Seeds an existing value first, so the test shows that a table with no CDRom drive leaves
        ' the value as it was instead of clearing it.
        SetLANwriterValue("Drives", "X|Y")
        DriveTable("C Fixed", "G Removable")
        Run("DriveManager.exe")
        Assert.Equal("X|Y", LANwriterValue("Drives"))
    End Sub

End Class

Public Class USBDriveDetectTests

    <Fact>
    Public Sub StoresUsbFixedDisksThenRemovableDrivesButA()
        ' The two association classes chain each physical drive to a partition and then to a
        ' letter. Drive 0 (IDE, fixed) gives C:, drive 1 (USB, fixed) gives F:, and drive 2 (USB,
        ' removable media) gives H:.
        WmiRepository(<repository>
                          <Win32_DiskDrive DeviceID="\\.\PHYSICALDRIVE0" InterfaceType="IDE" MediaType="Fixed hard disk media"/>
                          <Win32_DiskDrive DeviceID="\\.\PHYSICALDRIVE1" InterfaceType="USB" MediaType="Fixed hard disk media"/>
                          <Win32_DiskDrive DeviceID="\\.\PHYSICALDRIVE2" InterfaceType="USB" MediaType="Removable media"/>
                          <Win32_DiskPartition DeviceID="Disk #0, Partition #0"/>
                          <Win32_DiskPartition DeviceID="Disk #1, Partition #0"/>
                          <Win32_DiskPartition DeviceID="Disk #2, Partition #0"/>
                          <Win32_LogicalDisk DeviceID="C:"/>
                          <Win32_LogicalDisk DeviceID="F:"/>
                          <Win32_LogicalDisk DeviceID="H:"/>
                          <Win32_DiskDriveToDiskPartition Antecedent="Win32_DiskDrive.DeviceID='\\.\PHYSICALDRIVE0'" Dependent="Win32_DiskPartition.DeviceID='Disk #0, Partition #0'"/>
                          <Win32_DiskDriveToDiskPartition Antecedent="Win32_DiskDrive.DeviceID='\\.\PHYSICALDRIVE1'" Dependent="Win32_DiskPartition.DeviceID='Disk #1, Partition #0'"/>
                          <Win32_DiskDriveToDiskPartition Antecedent="Win32_DiskDrive.DeviceID='\\.\PHYSICALDRIVE2'" Dependent="Win32_DiskPartition.DeviceID='Disk #2, Partition #0'"/>
                          <Win32_LogicalDiskToPartition Antecedent="Win32_DiskPartition.DeviceID='Disk #0, Partition #0'" Dependent="Win32_LogicalDisk.DeviceID='C:'"/>
                          <Win32_LogicalDiskToPartition Antecedent="Win32_DiskPartition.DeviceID='Disk #1, Partition #0'" Dependent="Win32_LogicalDisk.DeviceID='F:'"/>
                          <Win32_LogicalDiskToPartition Antecedent="Win32_DiskPartition.DeviceID='Disk #2, Partition #0'" Dependent="Win32_LogicalDisk.DeviceID='H:'"/>
                      </repository>)
        ' The expected value "F|G|H" puts F first, as the USB fixed disk, then the removable
        ' drives G and H from the table. A is removable but left out. H also sits behind a USB
        ' drive in WMI, yet it appears only once.
        DriveTable("A Removable", "C Fixed", "D CDRom", "G Removable", "H Removable")
        Run("USBDriveDetectVB.exe")
        Assert.Equal("F|G|H", LANwriterValue("USBDrives"))
    End Sub

    <Fact>
    Public Sub RemovableDrivesAloneGetNoLeadingSeparator()
        ' An empty repository leaves only the drive table, so the value must start at G and not
        ' with a "|".
        WmiRepository(<repository/>)
        DriveTable("G Removable", "H Removable")
        Run("USBDriveDetectVB.exe")
        Assert.Equal("G|H", LANwriterValue("USBDrives"))
    End Sub

End Class

Public Class UninstallSharesTests

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own folder and its share
    ''' paths cannot collide with another test's.
    ''' </summary>
    Private ReadOnly folder As String = NewFolder()

    Private Function Shares(ByVal ParamArray names() As String) As String
        ' Builds one Win32_Share per name, with Path set to the name under the folder. A name may
        ' hold a separator, so "uploads/p1" is shared from folder/uploads/p1.
        Return WmiRepository(<repository><%= From n In names Select <Win32_Share Name=<%= n %> Path=<%= IO.Path.Combine(folder, n) %>/> %></repository>)
    End Function

    <Fact>
    Public Sub RemovesTheSharesUnderUploadsAndArchives()
        ' UPLOADS is stored without a trailing separator and ARCHIVES with "/", so both forms are
        ' exercised. The share "uploads/p1" differs in case from "UPLOADS" and is still removed.
        ' The share "uploadsOld" starts with the same characters but is kept.
        SetLANwriterValue("UPLOADS", IO.Path.Combine(folder, "UPLOADS"))
        SetLANwriterValue("ARCHIVES", IO.Path.Combine(folder, "Archives") & "/")
        Dim repository As String = Shares(IO.Path.Combine("uploads", "p1"), IO.Path.Combine("Archives", "a1"), "Data", "uploadsOld")

        ' UninstallShares builds Form1, so it runs under xvfb-run; "-a" picks a free display.
        ' WaitForExit fails the test if the program has not ended within 60 seconds.
        Using p As Process = Process.Start(New ProcessStartInfo("xvfb-run", "-a mono """ & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "UninstallShares.exe") & """") With {.UseShellExecute = False})
            Assert.True(p.WaitForExit(60000))
        End Using
        Assert.Equal({"Data", "uploadsOld"}, ShareNames(repository))
    End Sub

    <Fact>
    Public Sub DeleteShareTakesTheExactName()
        ' The three names differ only by case ("P1") or by a suffix ("p10") from the one that is
        ' deleted.
        Dim repository As String = Shares("p1", "P1", "p10")
        ' True when a share of exactly that name was removed, and False for a name with no share.
        Assert.True(CBool(New Form1().DeleteShare("p1")))
        Assert.False(CBool(New Form1().DeleteShare("p2")))
        ' "P1" and "p10" survive, so the match is case-sensitive and on the whole name.
        Assert.Equal({"P1", "p10"}, ShareNames(repository))
    End Sub

    <Fact>
    Public Sub DeleteSharesBackupDeletesTheSharesOfTheChildFolders()
        Dim repository As String = Shares("p1", "p2", "p3")
        ' Only p1 and p3 get child folders under backup, so the shares whose names match those
        ' folders go and p2 stays.
        IO.Directory.CreateDirectory(IO.Path.Combine(folder, "backup", "p1"))
        IO.Directory.CreateDirectory(IO.Path.Combine(folder, "backup", "p3"))
        ' VB needs Call to invoke a method on a New expression as a statement.
        Call New Form1().DeleteSharesBackup(IO.Path.Combine(folder, "backup"))
        Assert.Equal({"p2"}, ShareNames(repository))
    End Sub

End Class
