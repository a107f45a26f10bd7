''' <summary>
''' Login page whose shared status, retry and result fields span all requests.
''' </summary>
Public Class Login
    Inherits System.Web.UI.Page

    Private Shared intStatus As Integer
    Private Shared intRetryCount As Integer
    Private Shared intResult As Integer
    Private Const Success As Integer = 0

End Class
