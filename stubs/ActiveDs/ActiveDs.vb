' Stand-in for ADSI (the ActiveDs type library and the WinNT:// and IIS:// providers, COM, not on Mono,
' where Interaction.GetObject throws): the global GetObject, which VB binds before Microsoft.VisualBasic's,
' and the ActiveDs types that 001 and 009 use. It answers from the XML file named by the ADSI_DATA setting:
'   <adsi>
'     <domain name="CORP" pdc="DC01"><user name="svc" password="secret" /></domain>
'     <iis><dir name="LANwriter" AppPoolId="LWPool" />
'          <pool name="LWPool" AppPoolIdentityType="3" WAMUserName="CORP\svc" /></iis>
'   </adsi>
' The first domain is this machine's. Names match without regard to case, as ADSI's do.

Public Module AdsiMonikers

    Public Function GetObject(ByVal PathName As String) As Object
        Dim path() As String = PathName.Split(New String() {"://"}, 2, StringSplitOptions.None)
        Dim parts() As String = path(path.Length - 1).Split("/"c)
        Dim data As New ActiveDs.AdsiData()
        If path(0) = "WinNT" AndAlso parts.Length = 1 Then Return New ActiveDs.WinNTDomain(data, data.Domain(parts(0)))
        If path(0) = "WinNT" AndAlso parts.Length = 2 Then data.Account(parts(0), parts(1)) : Return New ActiveDs.WinNTUser()
        If path(0) = "IIS" AndAlso parts.Length = 5 AndAlso ActiveDs.AdsiData.Same(parts(3), "ROOT") Then Return New ActiveDs.IIsNode(data.Node("dir", parts(4)))
        If path(0) = "IIS" AndAlso parts.Length = 4 AndAlso ActiveDs.AdsiData.Same(parts(2), "AppPools") Then Return New ActiveDs.IIsNode(data.Node("pool", parts(3)))
        Throw New Runtime.InteropServices.COMException("No ADSI object at " & PathName)
    End Function

End Module

Namespace ActiveDs

    ''' <summary>The stand-in's data file; LWImpersonate checks accounts against it too.</summary>
    Public Class AdsiData
        Public ReadOnly File As String = Environment.GetEnvironmentVariable("ADSI_DATA")
        Public ReadOnly Document As XDocument

        Public Sub New()
            If String.IsNullOrEmpty(File) Then Throw New InvalidOperationException("ADSI_DATA names no ADSI data file")
            Document = XDocument.Load(File)
        End Sub

        Public Shared Function Same(ByVal a As String, ByVal b As String) As Boolean
            Return String.Equals(a, b, StringComparison.OrdinalIgnoreCase)
        End Function

        Private Shared Function Named(ByVal elements As IEnumerable(Of XElement), ByVal name As String, ByVal what As String) As XElement
            Dim found As XElement = elements.FirstOrDefault(Function(e) Same(e.@name, name))
            If found Is Nothing Then Throw New Runtime.InteropServices.COMException("There is no " & what & " " & name)
            Return found
        End Function

        Public Function Domain(ByVal name As String) As XElement
            Return Named(Document.Root.<domain>, name, "domain")
        End Function

        Public Function Account(ByVal domainName As String, ByVal name As String) As XElement
            Return Named(Domain(domainName).<user>, name, "account")
        End Function

        Public Function Node(ByVal kind As String, ByVal name As String) As XElement
            Return Named(Document.Root.<iis>.Elements(kind), name, "IIS " & kind)
        End Function
    End Class

    Public Interface IADsContainer
        Sub Delete(ByVal bstrClassName As String, ByVal bstrRelativeName As String)
    End Interface

    Public Interface IADsUser
    End Interface

    Public Interface IADsWinNTSystemInfo
        ReadOnly Property PDC As String
    End Interface

    Public Class WinNTDomain
        Implements IADsContainer
        Private ReadOnly data As AdsiData, domain As XElement

        Friend Sub New(ByVal data As AdsiData, ByVal domain As XElement)
            Me.data = data
            Me.domain = domain
        End Sub

        ' Removes the account from the data file; an unknown one throws.
        Public Sub Delete(ByVal bstrClassName As String, ByVal bstrRelativeName As String) Implements IADsContainer.Delete
            If Not AdsiData.Same(bstrClassName, "user") Then Throw New NotSupportedException("Only user objects can be deleted")
            data.Account(domain.@name, bstrRelativeName).Remove()
            data.Document.Save(data.File)
        End Sub
    End Class

    ''' <summary>An account of the data file: binding it is all that is asked of it.</summary>
    Public Class WinNTUser
        Implements IADsUser
    End Class

    ''' <summary>The first domain of the data file, this machine's.</summary>
    Public Class WinNTSystemInfo
        Implements IADsWinNTSystemInfo

        Public ReadOnly Property PDC As String Implements IADsWinNTSystemInfo.PDC
            Get
                Return New AdsiData().Document.Root.<domain>.First().Attribute("pdc").Value
            End Get
        End Property
    End Class

    ''' <summary>An IIS metabase node (virtual directory or application pool): its attributes are its properties.</summary>
    Public Class IIsNode
        Private ReadOnly node As XElement

        Friend Sub New(ByVal node As XElement)
            Me.node = node
        End Sub

        Public Function [Get](ByVal bstrName As String) As Object
            Dim value As XAttribute = node.Attributes().FirstOrDefault(Function(a) AdsiData.Same(a.Name.LocalName, bstrName))
            If value Is Nothing Then Throw New Runtime.InteropServices.COMException("The property " & bstrName & " is not set")
            Return value.Value
        End Function

        Public ReadOnly Property AppPoolId As Object
            Get
                Return [Get]("AppPoolId")
            End Get
        End Property
    End Class

End Namespace
