Imports System.IO
Imports System.Web.HttpContext
Imports System.Web.HttpServerUtility
Imports System.Web.UI.HtmlControls
Imports Microsoft.VisualBasic

''' <summary>
''' The class ClsFileHandling is meant to perform file related operation
''' like saving file in particular location.
''' </summary>
''' <remarks></remarks>
Public NotInheritable Class ClsFileHandling

#Region "Constructor"

    Private Sub New()

    End Sub

#End Region

#Region "Member Variables"

    Private Shared _strBaseDir As String

#End Region

#Region "Property Procedures"

    ''' ------------------------------------------------------------------
    ''' <summary>
    ''' Base directory on web server where all files will be uploaded
    ''' </summary>
    ''' <value>absolute path as a string</value>
    ''' <remarks></remarks>
    ''' ------------------------------------------------------------------
    Public Shared Property BaseDir() As String
        Get
            Return _strBaseDir
        End Get
        Set(ByVal Value As String)
            _strBaseDir = Value
        End Set
    End Property

#End Region


#Region "Public Functions"
    ' Need to a friendly utility method which can upload files to server hard disk.
    ' The method should accept the following parameters:
    '      - the file control ID using which the file is uploaded.
    '      - a filesave path which corresponds to the location where you want to save the
    '        uploaded file. We need to pass this value as a parameter so to make the utility 
    '        function generic. This will also avoid the need of a maintaining a separate database 
    '        for storing the file save paths.


    ' Description:      Saves the file passed to the function to the file save path which is 
    '                   defined in the property BaseDir.
    ' Parameters:       fileId      - (required) HtmlInputFile object corresponding to the file control
    ' Returns:          True if file is successfully saved, false if any exception is raised.
    ''' ------------------------------------------------------------------
    ''' <summary>
    ''' Upload a file to the server
    ''' </summary>
    ''' <param name="fileId">HTMLInputFile object as input parameter</param>
    ''' <returns>Whether file uploaded to server successfully or not</returns>
    ''' <remarks></remarks>
    ''' ------------------------------------------------------------------
    Public Overloads Shared Function UploadFile(ByVal fileId As HtmlInputFile) As Boolean
        Try
            ' Check if there actually is a file to save or not, if not then simply return a false
            If IsFileExist(fileId) = True AndAlso BaseDir <> "" Then

                ' Get the base directory to save the file
                Dim strBaseDir As String = BaseDir
                ' Get the file name for saving
                Dim strFileName As String = GetFileName(fileId)
                ' Save the file
                fileId.PostedFile.SaveAs(strBaseDir & strFileName)
                Return True
            End If

        Catch ex As FileNotFoundException
            Return False
        Catch ex As FileLoadException
            Return False
        End Try
    End Function
    ' Overridden method (we can almost have similar type of functions which can be overloaded)
    ' Description:      Overridden method for the above function. This allows the developer to
    '                   save the file at any path (not necessarily in the BaseDir directory)
    '                   so to make it more generic.
    ' Parameters:       fileId   - (required) HtmlInputFile object corresponding to the file control
    '                   strBasePath  - (required) Absolute path corresponding to the location where
    '                                   you want to save the uploaded file.
    ' Returns:          True if file is successfully saved, false otherwise.
    ''' ------------------------------------------------------------------
    ''' <summary>
    ''' Upload a file to the specified directory
    ''' </summary>
    ''' <param name="fileId">HTMLInputFile object as input parameter</param>
    ''' <param name="strBasePath">Absolute path of the file to be saved as a string</param>
    ''' <returns>Whether file uploaded to server successfully or not</returns>
    ''' <remarks></remarks>
    ''' ------------------------------------------------------------------
    Public Overloads Shared Function UploadFile(ByVal fileId As HtmlInputFile, ByVal strBasePath As String) As Boolean
        ' Check if there actually is a file to save or not, if not then simply return a false
        If IsFileExist(fileId) = True Then

            ' Get the file name for saving the file
            Dim strFileName As String = GetFileName(fileId)
            ' Save the file
            fileId.PostedFile.SaveAs(strBasePath & strFileName)
            Return True
        End If
    End Function

    ' Description:      Get the filename of the file selected in the file control.
    ' Parameters:       fileId   - (required) HtmlInputFile object corresponding to the file control
    ' Returns:          File name of the file selected in the file control (it doesn't 
    '                   contains the entire path name).
    ''' ------------------------------------------------------------------
    ''' <summary>
    ''' Fethches the file name from the file control object passed
    ''' </summary>
    ''' <param name="fileId">HtmlInputFile object as a input parameter</param>
    ''' <returns>Filename as a string</returns>
    ''' <remarks></remarks>
    ''' ------------------------------------------------------------------
    Public Shared Function GetFileName(ByVal fileId As HtmlInputFile) As String

        'Check for Null filename.
        If fileId.PostedFile.FileName.Trim.Length <> 0 Then
            Return Path.GetFileName(fileId.PostedFile.FileName)
        End If
    End Function

    ' Description:      Get the file extension of the file selected in the file control.
    ' Parameters:       fileId   - (required) HtmlInputFile object corresponding to the file control
    ' Returns:          File extension of the file selected in the file control (This includes
    '                   the leading period, e.g. ".pdf")
    ''' ------------------------------------------------------------------
    ''' <summary>
    ''' Gets the file extension of the file uploaded for testing purposes
    ''' </summary>
    ''' <param name="fileId">HtmlInputFile object as a input parameter</param>
    ''' <returns>Extension of the file as a string</returns>
    ''' <remarks></remarks>
    ''' ------------------------------------------------------------------
    Public Shared Function GetFileExtension(ByVal fileId As HtmlInputFile) As String

        'Check for Null filename.
        If fileId.PostedFile.FileName.Trim.Length <> 0 Then
            Return Path.GetExtension(fileId.PostedFile.FileName)
        End If
    End Function

    ' Description:      Get the absolute path of the file found in the file control.
    ' Parameters:       fileId   - (required) HtmlInputFile object corresponding to the file control
    ' Returns:          Absolute path of the file in the file control.
    ''' ------------------------------------------------------------------
    ''' <summary>
    ''' Gets the absolute path of the file uploaded for testing purposes
    ''' </summary>
    ''' <param name="fileId">HtmlInputFile object as a input parameter</param>
    ''' <returns>Absolute path of the file as a string</returns>
    ''' <remarks></remarks>
    ''' ------------------------------------------------------------------
    Public Shared Function GetAbsolutePath(ByVal fileId As HtmlInputFile) As String
        'Check for Null filename.
        If fileId.PostedFile.FileName.Trim.Length <> 0 Then
            ' A bare name, as most browsers post it, has no path of the client's to resolve.
            Return If(Path.IsPathRooted(fileId.PostedFile.FileName), Path.GetFullPath(fileId.PostedFile.FileName), fileId.PostedFile.FileName)
        End If

    End Function

    ' Description:      Checks if a "valid file" exists found in the file control.
    '                   (a valid file which has file name as well content length  > 0).
    ' Parameters:       fileId   - (required) HtmlInputFile object corresponding to the file control
    ' Returns:          True if a valid file exists, false if either the filename is blank or content 
    '                   length is zero.
    ''' ------------------------------------------------------------------
    ''' <summary>
    ''' Checks if a valid file exists and returns a true
    ''' An invalid file is the one whose content length is 0 bytes
    ''' </summary>
    ''' <param name="fileId">HtmlInputFile object as a input parameter</param>
    ''' <returns>Whether a valid file exists as a boolean</returns>
    ''' <remarks></remarks>
    ''' ------------------------------------------------------------------
    Public Shared Function IsFileExist(ByVal fileId As HtmlInputFile) As Boolean
        'Check for Null filename.
        If fileId.PostedFile.FileName.Trim.Length <> 0 AndAlso fileId.PostedFile.ContentLength > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ' Description:      Gets the length (size in bytes) of the file found in the file control.
    ' Parameters:       fileId   - (required) HtmlInputFile object corresponding to the file control
    ' Returns:          -1 if the file name is blank, else the size in bytes of the file.
    ''' ------------------------------------------------------------------
    ''' <summary>
    ''' Gets the length in bytes of the file uploaded
    ''' </summary>
    ''' <param name="fileId">HtmlInputFile object as a input parameter</param>
    ''' <returns>Size in bytes as int type</returns>
    ''' <remarks></remarks>
    ''' ------------------------------------------------------------------
    Public Shared Function GetFileLength(ByVal fileId As HtmlInputFile) As Integer
        'Check for Null filename.
        If fileId.PostedFile.FileName.Trim.Length <> 0 Then
            Return fileId.PostedFile.ContentLength
        Else
            Return -1
        End If
    End Function
#End Region

End Class
