''' <summary>
''' Application class whose Shared ProcessingResults list is a single instance common to all
''' requests.
''' </summary>
Public Class [Global]
    Inherits System.Web.HttpApplication

    Public Shared ProcessingResults As New ArrayList

    Dim CRegistration1 As StarBurn.CRegistration

#Region " Component Designer Generated Code "

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

#End Region

End Class
