Imports StarBurn
Imports clsConstantsManager.clsConstantsManager
Imports clsErrorMessages.clsErrorMessage
Imports LANwriterWrapper.clsBurner


Namespace LANwriterWrapper


''' <summary>
''' Base for burners: implements ICOMWrapper but leaves InitialiseCOM and DisposeCOM abstract, so
''' each subclass supplies its own COM setup and teardown. It cannot be instantiated directly.
''' </summary>
Public MustInherit Class clsCOM
    Implements ICOMWrapper

#Region "Declarations"

    ''' <summary>
    ''' Defines the Starburn Version
    ''' </summary>
    ''' <remarks></remarks>
    Dim StarBurnVersion As String

    Dim StarBurnBuild As String

    Dim StarBurnEdition As String

    ''' <summary>
    ''' Defines the Starburn License
    ''' </summary>
    ''' <remarks></remarks>
    Dim StarBurnLicense As String

     Dim StarBurnLicenseOwner As String


    ''' <summary>
    ''' Defines the Lanwriter Version
    ''' </summary>
    ''' <remarks></remarks>
    Dim LANwriterVersion As String


    ''' <summary>
    ''' Defines the start of last burning with the user specified or default Cache Memory
    ''' </summary>
    ''' <remarks></remarks>
    Dim CacheMemoryStarts As String

    ''' <summary>
    ''' Defines the end of last burning with the user specified or default Cache Memory
    ''' </summary>
    ''' <remarks></remarks>
    Dim CacheMemoryEnds As String

    ''' <summary>
    ''' Indicates the LastBurningAction
    ''' </summary>
    ''' <remarks></remarks>
    Dim LastBurningAction As Boolean

#End Region

    ''' <summary>
    ''' ANSI entry point: string buffers are marshalled as single-byte text, so callers pass strings
    ''' already sized to the buffer lengths given.
    ''' </summary>
    Private Declare Function GetVolumeInformation Lib "kernel32" Alias "GetVolumeInformationA" (ByVal lpRootPathName As String, ByVal lpVolumeNameBuffer As String, ByVal nVolumeNameSize As Long, ByVal lpVolumeSerialNumber As Long, ByVal lpMaximumComponentLength As Long, ByVal lpFileSystemFlags As Long, ByVal lpFileSystemNameBuffer As String, ByVal nFileSystemNameSize As Long) As Long

    ''' <summary>
    ''' Reads the volume label and file system name of the drive ("D", "D:" or "D:\"), joined with "|".
    ''' </summary>
    Public Function GetVolume(ByVal DriveLetterName As String) As String Implements ICOMWrapper.GetVolume
        Dim VolumeName As New String(Chr(0), 256)
        Dim FileSystemName As New String(Chr(0), 256)
        GetVolumeInformation(Left(DriveLetterName, 1) & ":\", VolumeName, 256, 0, 0, 0, FileSystemName, 256)
        Return VolumeName.Split(Chr(0))(0) & "|" & FileSystemName.Split(Chr(0))(0)
    End Function

#Region "Abstract Methods"

    Public MustOverride Sub InitialiseCOM() Implements ICOMWrapper.InitialiseCOM

    Public MustOverride Sub DisposeCOM() Implements ICOMWrapper.DisposeCOM

#End Region

End Class
End Namespace
