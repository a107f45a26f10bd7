' Declares a web page class that holds only declarations: server control fields bound to the page
' markup, a platform call into the Windows kernel32 library for reading volume details, and a
' private field for a clsBurner object from LANwriterWrapper. Handlers reach the controls through
' these fields once ASP.NET has filled them during page initialisation.
Namespace LANwriter

    Public Class InsertMedia
        Inherits System.Web.UI.Page

        ''' <summary>
        ''' Binds to the ANSI entry point GetVolumeInformationA. The function writes the volume
        ''' label and file system name into the caller's string buffers, so each buffer passed must
        ''' already be at least as long as the size argument given with it.
        ''' </summary>
        Private Declare Function GetVolumeInformation Lib "kernel32" Alias "GetVolumeInformationA" (ByVal lpRootPathName As String, ByVal lpVolumeNameBuffer As String, ByVal nVolumeNameSize As Long, ByVal lpVolumeSerialNumber As Long, ByVal lpMaximumComponentLength As Long, ByVal lpFileSystemFlags As Long, ByVal lpFileSystemNameBuffer As String, ByVal nFileSystemNameSize As Long) As Long

        ''' <summary>
        ''' Protected WithEvents fields are matched by name to server controls with the same ID in
        ''' the markup, which lets handlers use Handles clauses. Renaming a field without changing
        ''' the control ID breaks that link.
        ''' </summary>
        Protected WithEvents usrctrlErrMsg As ErrMsg
        Protected WithEvents buttonOk As System.Web.UI.WebControls.Button
        Protected WithEvents trCD As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents trPen As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents labelText As System.Web.UI.WebControls.Label
        Protected WithEvents trCDTitle As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents trPenTitle As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents trCDBase As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents imageAbout As System.Web.UI.WebControls.Image
        Protected WithEvents Image1 As System.Web.UI.WebControls.Image
        Protected WithEvents textHidden As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents buttonReturn As System.Web.UI.WebControls.Button
        Protected WithEvents tableMain As System.Web.UI.HtmlControls.HtmlTable
        Protected WithEvents checkboxDeletePen As System.Web.UI.WebControls.CheckBox
        Protected WithEvents buttonBackGround As System.Web.UI.WebControls.Button
        Protected WithEvents literalJavaScript As System.Web.UI.WebControls.Literal
        Protected WithEvents labelVolume As System.Web.UI.WebControls.Label
        Protected WithEvents tdJobStatus As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents checkboxDeleteMedia As System.Web.UI.WebControls.CheckBox
        Protected WithEvents checkboxValidate As System.Web.UI.WebControls.CheckBox
        Protected WithEvents myButton As System.Web.UI.HtmlControls.HtmlInputButton

        ''' <summary>
        ''' This field starts as Nothing, so it must be assigned before any member is called on it.
        ''' </summary>
        Private burner As LANwriterWrapper.clsBurner

    End Class

End Namespace
