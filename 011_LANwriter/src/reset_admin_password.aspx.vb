Imports System.Runtime.InteropServices
Imports System.Runtime.CompilerServices
Imports DatabaseAdmin.CustomRoles
Imports DomainUserProperties
Public Class reset_admin_password
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' The DLL is loaded on the first call and must be findable by the worker process.
    ''' </summary>
    <DllImport("MelreRia.dll")> Private Shared Function GetLoginStatus() As Integer
    End Function
    ''' <summary>
    ''' Shared, so these counters are common to every request and user of the application, not kept
    ''' per session.
    ''' </summary>
    Private Shared intStatus As Integer
    Private Shared intRetryCount As Integer
    Private Shared intResult As Integer
    Private Const Success As Integer = 0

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

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
