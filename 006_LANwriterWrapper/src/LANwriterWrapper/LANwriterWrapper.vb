Imports StarBurn
Imports clsConstantsManager.clsConstantsManager
Imports clsErrorMessages.clsErrorMessage
Imports AspFilesWriter
Imports System.IO
Imports System.Management
Imports System.Configuration.Install

Namespace LANwriterWrapper

''' <summary>
''' Contract shared by the burner classes: set up the COM layer, release it, and read a drive's
''' volume details.
''' </summary>
Public Interface ICOMWrapper

    Sub InitialiseCOM()

    Sub DisposeCOM()

    ''' <summary>
    ''' DriveLetterName names the drive to query; the result comes back as text, not as a structured
    ''' record.
    ''' </summary>
    Function GetVolume(ByVal DriveLetterName As String) As String

End Interface

''' <summary>
''' Keeps burn settings and the image being built in private fields, and exposes progress, time
''' left, status and error state as public properties. Progress and time values are strings, so
''' callers parse them before doing arithmetic. COM setup and teardown are left to InitialiseCOM and
''' DisposeCOM in subclasses.
''' </summary>
Public MustInherit Class clsBurner
    Inherits clsCOM

#Region " Declarations "

    ''' <summary>
    ''' A field cannot share a name with the CurrentStatus property in the same class, hence the
    ''' suffix; the shown code does not link the two.
    ''' </summary>
    Dim CurrentStatus1 As String

    Dim LastLogInformation As String

    ''' <summary>
    ''' Defines the Volume ID of the written media
    ''' </summary>
    ''' <remarks></remarks>
    Dim VolumeID As String


    ''' <summary>
    ''' Defines the Volume Label of the written media
    ''' </summary>
    ''' <remarks></remarks>
    Dim VolumeLabel As String

    ''' <summary>
    ''' Defines the Compilation Name
    ''' </summary>
    ''' <remarks></remarks>
    Dim CompilationName As String

    ''' <summary>
    ''' Defines the Collision Handling
    ''' </summary>
    ''' <remarks></remarks>
    Dim CollisionHandling As String

    ''' <summary>
    ''' Defines weather to be finalize the disk or not
    ''' </summary>
    ''' <remarks></remarks>
    Dim FinalizeDisc As String

    ''' <summary>
    ''' Defines the previous session
    ''' </summary>
    ''' <remarks></remarks>
    Dim PreviousIsoImage As Object

    ''' <summary>
    ''' Defines the current image
    ''' </summary>
    ''' <remarks></remarks>
    Dim CurrentISOImage As CJolietImage

    ''' <summary>
    ''' Indicates whether file addition was success or not
    ''' </summary>
    ''' <remarks></remarks>
    Dim FilesAdded As Boolean

    ''' <summary>
    ''' Defines the Output Path
    ''' </summary>
    ''' <remarks></remarks>
    Dim OutputPath As String

    ''' <summary>
    ''' Defines Cache Memory allocated for burning
    ''' </summary>
    ''' <remarks></remarks>
    Dim CacheMemory As Integer

    ''' <summary>
    ''' Defines which job folder CD Cloud is working on
    ''' </summary>
    ''' <remarks></remarks>
    Dim JobFolder As String


    '''<summary>
    '''Defines the progress of the burning
    '''</summary>
    '''<remarks></remarks>
    Public Property BurnProgressInPercentage() As String


    '''<summary>
    '''Reports the status of the wrapper
    '''</summary>
    '''<remarks></remarks>
    Public Property CurrentStatus() As String

    '''<summary>
    '''Indicates a wrapper error
    '''</summary>
    '''<remarks></remarks>
    Public Property WrapperError() As Boolean

    '''<summary>
    '''Defines the Last Wrapper Error
    '''</summary>
    '''<remarks></remarks>
    Public Property WrapperErrorMessage() As String

    '''<summary>
    '''Defines the Percentage of remaining files to be burnt
    '''</summary>
    '''<remarks></remarks>
    Public Property RemainingProgressInPercentage() As String

    '''<summary>
    '''Defines the Cache Memory
    '''</summary>
    '''<remarks></remarks>
    Public Property OCXCacheMemory() As Integer


    '''<summary>
    '''Defines the Total files added to the disk
    '''</summary>
    '''<remarks></remarks>
    Public Property BurnProgress() As String

    ''' <summary>
    ''' Defines the Remaining Files added to the disk to fill it
    ''' </summary>
    ''' <remarks></remarks>
    Public Property RemainingProgress() As String

    ''' <summary>
    ''' Defines the time remaining to fill the cd
    ''' </summary>
    ''' <remarks></remarks>
    Public Property TimeRemaining() As String

    ''' <summary>
    ''' Defines the Current Job Folder on which CD Cloud is burning
    ''' </summary>
    ''' <remarks></remarks>
    Public Property CurrentJobFolder() As String

#End Region

End Class

End Namespace
