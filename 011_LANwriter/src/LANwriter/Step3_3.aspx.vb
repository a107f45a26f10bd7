' Declares a subset of Step3_2's controls, namely the progress and write tables, the time, percent
' and status spans, and the volume labels, without its success, error or erase tables.
Namespace LANwriter
Public Class Step3_3
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    Protected WithEvents tableProgress As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents tableWrite As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents tdJobStatus As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents spanTime As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents spanPercent As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents labelVolume As System.Web.UI.WebControls.Label
    Protected WithEvents spanStatus As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents labelVolume1 As System.Web.UI.WebControls.Label
    Protected WithEvents labelTitle As System.Web.UI.WebControls.Label
#End Region

    ''' <summary>
    ''' Same types as the fields on Step3_2, but they belong to a different class, so the two pages
    ''' share no state through them.
    ''' </summary>
    Dim csburner As LANwriterWrapper.clsBurner
    Public g As Guid
End Class
End Namespace
