Imports ClsUtility
Imports System.Security.Cryptography
Imports Scripting
Imports Microsoft.Win32
Imports System.Security.Principal

Namespace LANwriter
''' <summary>
''' Page for showing a file. It declares no control fields, only the designer placeholder.
''' </summary>
Public Class viewFile
    Inherits System.Web.UI.Page

#Region "Web Form Designer Generated Code"

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

    ''' <summary>
    ''' This runs at Init, before Load.
    ''' </summary>
    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

End Class
End Namespace
