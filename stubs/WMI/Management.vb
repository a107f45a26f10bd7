' Stand-in for WMI's System.Management (Mono throws NotImplementedException): answers the queries that
' LANwriter writes from the repository file named by the WMI_REPOSITORY setting, an XML document whose
' root holds one element per instance, named by its class, with its properties as attributes, e.g.
'   <repository><Win32_Share Name="UPLOADS" Path="C:\LANwriter\Uploads" /></repository>
' An association instance holds the paths of the instances it joins (Antecedent="Win32_DiskDrive.DeviceID='X'").
Imports System.Text.RegularExpressions

Friend Class Repository
    Public ReadOnly File As String = Environment.GetEnvironmentVariable("WMI_REPOSITORY")
    Public ReadOnly Document As XDocument

    Public Sub New()
        If String.IsNullOrEmpty(File) Then Throw New InvalidOperationException("WMI_REPOSITORY names no repository file")
        Document = XDocument.Load(File)
    End Sub

    ' The instances of a class; with a property, only those whose value is the given one.
    Public Function Instances(ByVal className As String, Optional ByVal prop As String = Nothing, Optional ByVal value As String = Nothing) As IEnumerable(Of XElement)
        Return Document.Root.Elements().Where(Function(e) Same(e.Name.LocalName, className) AndAlso
                                                 (prop Is Nothing OrElse Same(ManagementObject.Value(e, prop), value)))
    End Function

    ' The instance that a path "Class.Property='Value'" names; any other text names none.
    Public Function Resolve(ByVal path As String) As IEnumerable(Of XElement)
        Dim m As Match = Regex.Match(path, "^\s*(\w+)\.(\w+)\s*=\s*['""](.*)['""]\s*$")
        If Not m.Success Then Return Enumerable.Empty(Of XElement)()
        Return Instances(m.Groups(1).Value, m.Groups(2).Value, m.Groups(3).Value)
    End Function

    Public Shared Function Same(ByVal a As String, ByVal b As String) As Boolean
        Return String.Equals(a, b, StringComparison.OrdinalIgnoreCase)
    End Function
End Class

Public Class ManagementObject
    Private ReadOnly repository As Repository
    Private ReadOnly instance As XElement

    Friend Sub New(ByVal repository As Repository, ByVal instance As XElement)
        Me.repository = repository
        Me.instance = instance
    End Sub

    Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
        Get
            Return Value(instance, propertyName)
        End Get
    End Property

    Friend Shared Function Value(ByVal instance As XElement, ByVal propertyName As String) As String
        Dim found As XAttribute = instance.Attributes().FirstOrDefault(Function(a) Repository.Same(a.Name.LocalName, propertyName))
        Return If(found Is Nothing, Nothing, found.Value)
    End Function

    ' Removes the instance from the repository file.
    Public Sub Delete()
        instance.Remove()
        repository.Document.Save(repository.File)
    End Sub
End Class

Public Class ManagementObjectCollection
    Implements IDisposable

    Private ReadOnly objects As List(Of ManagementObject)

    Friend Sub New(ByVal repository As Repository, ByVal instances As IEnumerable(Of XElement))
        objects = instances.Select(Function(e) New ManagementObject(repository, e)).ToList()
    End Sub

    Public Function GetEnumerator() As ManagementObjectEnumerator
        Return New ManagementObjectEnumerator(objects)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

    Public Class ManagementObjectEnumerator
        Implements IDisposable

        Private ReadOnly objects As List(Of ManagementObject)
        Private index As Integer = -1

        Friend Sub New(ByVal objects As List(Of ManagementObject))
            Me.objects = objects
        End Sub

        Public ReadOnly Property Current As ManagementObject
            Get
                Return objects(index)
            End Get
        End Property

        Public Function MoveNext() As Boolean
            index += 1
            Return index < objects.Count
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Class

Public Class ManagementClass
    Private ReadOnly className As String

    Public Sub New(ByVal path As String)
        className = path
    End Sub

    Public Function GetInstances() As ManagementObjectCollection
        Dim repository As New Repository()
        Return New ManagementObjectCollection(repository, repository.Instances(className))
    End Function
End Class

Public Class ManagementObjectSearcher
    Private ReadOnly query As String

    Public Sub New(ByVal queryString As String)
        query = queryString
    End Sub

    ' Answers "select * from C where P='V'" and "ASSOCIATORS OF {C.P='V'} WHERE AssocClass = A".
    Public Function [Get]() As ManagementObjectCollection
        Dim repository As New Repository()
        Dim sel As Match = Regex.Match(query, "^\s*select\s+\*\s+from\s+(\w+)\s+where\s+(\w+)\s*=\s*'(.*)'\s*$", RegexOptions.IgnoreCase)
        If sel.Success Then
            Return New ManagementObjectCollection(repository, repository.Instances(sel.Groups(1).Value, sel.Groups(2).Value, sel.Groups(3).Value))
        End If
        Dim assoc As Match = Regex.Match(query, "^\s*associators\s+of\s+\{(.*)\}\s+where\s+assocclass\s*=\s*(\w+)\s*$", RegexOptions.IgnoreCase)
        If Not assoc.Success Then Throw New ArgumentException("Invalid query: " & query)
        Dim source As XElement = repository.Resolve(assoc.Groups(1).Value).FirstOrDefault()
        ' Each association holding a reference to the source leads to the instances its other references name.
        Dim found As New List(Of XElement)
        For Each link As XElement In repository.Instances(assoc.Groups(2).Value)
            Dim targets As List(Of XElement) = link.Attributes().SelectMany(Function(a) repository.Resolve(a.Value)).ToList()
            If source IsNot Nothing AndAlso targets.Contains(source) Then
                found.AddRange(targets.Where(Function(t) t IsNot source))
            End If
        Next
        Return New ManagementObjectCollection(repository, found)
    End Function
End Class
