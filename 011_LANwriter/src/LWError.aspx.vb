Imports System.Web.HttpContext

Public Class LWError
    Inherits System.Web.UI.Page


    Private SQLError As Object

#Region " Web Form Designer Generated Code "

    'This call is required by the ASP.NET Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

#End Region

#Region " Private/Friend Property "

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' Shows any server and SQL error messages left in session, hiding each row that has none.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ErrorMessage As String = ""

        If Not String.IsNullOrEmpty(HttpContext.Current.Session("ErrorMessage")) Then
            ErrorMessage = Session("ErrorMessage").ToString
            ' Cleared once read, so a later visit does not show an old message again.
            Session("ErrorMessage") = Nothing
        End If

        If Not String.IsNullOrEmpty(HttpContext.Current.Session("SQLError")) Then
            SQLError = HttpContext.Current.Session("SQLError")
            HttpContext.Current.Session("SQLError") = Nothing
            ' InnerText is HTML-encoded, so message text is shown literally rather than as markup.
            trSQLError.Cells(0).InnerText = SQLError
        Else
            trSQLError.Visible = False
        End If
        If String.IsNullOrEmpty(ErrorMessage) Then
            trServerError.Visible = False
        Else
            trServerError.Cells(0).InnerText = ErrorMessage
        End If
    End Sub

End Class
