Imports Microsoft.Win32
Imports System.Data.OleDb
Imports Microsoft.Web.UI.WebControls
Imports System.Web.Mail


Namespace LANwriter
Public Class welcomescreen
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' HtmlImage renders an img tag and has no ServerClick event, so this field handles no clicks
    ''' on the server.
    ''' </summary>
    Protected WithEvents Button As System.Web.UI.HtmlControls.HtmlImage


#Region "Web Form Designer Generated Code"

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

End Class
End Namespace
