Imports System.Configuration

''' <summary>
''' The product details that the pages' footer shows, from appSettings CustomerName, SoftwareVersion and
''' SoftwareRelease.
''' </summary>
Public Class SoftRuleReader
    Public Shared Function GetCustomerName(ByVal page As Page) As String
        Return ConfigurationManager.AppSettings("CustomerName")
    End Function

    Public Shared Function GetSoftwareVersionRelease(ByVal page As Page) As String
        Return "Version " & ConfigurationManager.AppSettings("SoftwareVersion") & " Release " & ConfigurationManager.AppSettings("SoftwareRelease")
    End Function
End Class
