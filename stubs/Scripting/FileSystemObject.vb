' Stand-in for the Scripting Runtime's drive list (COM, not here): FileSystemObject.Drives answers
' from the drive table named by the SCRIPTING_DRIVES setting, a text file of lines "<letter> <type>",
' such as "D CDRom", the type named as in DriveTypeConst.

Public Enum DriveTypeConst
    UnknownType = 0
    Removable = 1
    Fixed = 2
    Remote = 3
    CDRom = 4
    RamDisk = 5
End Enum

Public Class Drive
    Public ReadOnly Property DriveLetter As String
    Public ReadOnly Property DriveType As DriveTypeConst

    Friend Sub New(ByVal line As String)
        Dim fields() As String = line.Split(New Char() {" "c, ControlChars.Tab, ":"c}, StringSplitOptions.RemoveEmptyEntries)
        DriveLetter = fields(0).ToUpperInvariant()
        DriveType = CType([Enum].Parse(GetType(DriveTypeConst), fields(1), True), DriveTypeConst)
    End Sub
End Class

Public Class FileSystemObject
    Public ReadOnly Property Drives As IEnumerable(Of Drive)
        Get
            Dim table As String = Environment.GetEnvironmentVariable("SCRIPTING_DRIVES")
            If String.IsNullOrEmpty(table) Then Throw New InvalidOperationException("SCRIPTING_DRIVES names no drive table")
            Return IO.File.ReadAllLines(table).Where(Function(l) l.Trim() <> "").Select(Function(l) New Drive(l)).ToList()
        End Get
    End Property
End Class
