Imports System, System.Web.UI, System.Web.UI.WebControls, System.Web.UI.HtmlControls

Namespace LANwriter
    ''' <summary>
    ''' Confirmation page shown after an FTP server change. Its WithEvents fields bind to markup
    ''' controls by ID.
    ''' </summary>
    Public Class FTPSuccess
        Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

        'This call is required by the Web Form Designer.
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

        End Sub
        Protected WithEvents trSuccess1 As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents trSuccess3 As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents linkButtonPath As System.Web.UI.WebControls.LinkButton
        Protected WithEvents buttonDone As System.Web.UI.WebControls.Button
        Protected WithEvents literalExplore As System.Web.UI.WebControls.Literal
        Protected WithEvents hrefExplorer As System.Web.UI.HtmlControls.HtmlAnchor
        Protected WithEvents labelVolume As System.Web.UI.WebControls.Label
        Protected WithEvents labelVolume1 As System.Web.UI.WebControls.Label
        ''' <summary>
        ''' Declared with Dim, so it is Private. It is not bound to any control in the markup.
        ''' </summary>
        Dim objData As Object
        Protected WithEvents tdJobStatus As System.Web.UI.HtmlControls.HtmlTableCell

        Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
            'CODEGEN: This method call is required by the Web Form Designer
            'Do not modify it using the code editor.
            InitializeComponent()
        End Sub

#End Region

    End Class
End Namespace
