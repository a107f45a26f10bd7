Imports System.Configuration
Imports Npgsql

Public Class clsUtility
    Public Enum ApplicationType
        LANWriter
    End Enum
End Class

''' <summary>
''' What an audit entry tells: the event, its category, status and severity, and the component it concerns.
''' </summary>
Public Class clsAuditLog
    Public Enum EnumEventType
        FTPServer_Add
        FTPServer_Edit
    End Enum

    Public Enum EnumEventCategory
        Configuration
    End Enum

    Public Enum EnumEventStatus
        Success
    End Enum

    Public Enum EnumEventSeverity
        Info
    End Enum

    Public Enum EnumComponentName
        FTPServer
    End Enum

    Public Enum EnumComponent
        FTPServer
    End Enum
End Class

''' <summary>
''' Writes the audit entries (table audit_log) and the transaction entries (table transaction_log) of the
''' application's database, connection string "LANwriter". Values are kept as text, enum members by name.
''' </summary>
Public Module AuditLog

    Public Sub LogAudit(ByVal appType As clsUtility.ApplicationType, ByVal loginId As String, ByVal rootKey As String, ByVal eventType As clsAuditLog.EnumEventType, ByVal category As clsAuditLog.EnumEventCategory, ByVal status As clsAuditLog.EnumEventStatus, _
        ByVal severity As clsAuditLog.EnumEventSeverity, ByVal description As String, ByVal componentName As clsAuditLog.EnumComponentName, ByVal component As clsAuditLog.EnumComponent, ByVal rootId As Object, ByVal parameters As String)
        Insert("audit_log (application_type, login_id, root_key, event_type, event_category, event_status, event_severity, description, component_name, component, root_id, parameters)", _
            appType, loginId, rootKey, eventType, category, status, severity, description, componentName, component, rootId, parameters)
    End Sub

    Public Sub LogProgress(ByVal appType As clsUtility.ApplicationType, ByVal loginId As String, ByVal rootKey As String)
        Insert("transaction_log (application_type, login_id, root_key)", appType, loginId, rootKey)
    End Sub

    'Inserts one row of the given values into table(columns); a missing value is kept as ""
    Private Sub Insert(ByVal tableAndColumns As String, ByVal ParamArray values() As Object)
        Using connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("LANwriter").ConnectionString), _
              command As New NpgsqlCommand()
            Dim names As New Collections.Generic.List(Of String)
            For i As Integer = 0 To values.Length - 1
                names.Add("@p" & i)
                command.Parameters.AddWithValue("p" & i, If(values(i), "").ToString())
            Next
            command.CommandText = "INSERT INTO " & tableAndColumns & " VALUES (" & String.Join(", ", names) & ")"
            command.Connection = connection
            connection.Open()
            command.ExecuteNonQuery()
        End Using
    End Sub

End Module
