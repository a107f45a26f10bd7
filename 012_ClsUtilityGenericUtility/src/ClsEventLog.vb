Imports System.Diagnostics

Public NotInheritable Class ClsEventLog
#Region " Event Log Methods "

    ''' <summary>
    ''' One shared instance serves every call, and its Log and Source are reset on each call; the
    ''' SyncLock keeps one caller's settings from mixing into another caller's write.
    ''' </summary>
    Private Shared objEventLog As New EventLog("Application")

    ''' <summary>
    ''' Each overload adds one default and passes on: source "Application", then Information type,
    ''' then log "ApplicationLog".
    ''' </summary>
    Public Shared Function WriteToEventLog(ByVal entry As String) As Boolean
        Dim appName As String = "Application"
        Return WriteToEventLog(entry, appName)
    End Function

    Public Shared Function WriteToEventLog(ByVal entry As String, ByVal appName As String) As Boolean
        Dim eventType As EventLogEntryType = EventLogEntryType.Information
        Return WriteToEventLog(entry, appName, eventType)
    End Function

    Public Shared Function WriteToEventLog(ByVal entry As String, ByVal appName As String, ByVal eventType As EventLogEntryType) As Boolean
        Dim logName As String = "ApplicationLog"
        Return WriteToEventLog(entry, appName, eventType, logName)
    End Function

    Public Shared Function WriteToEventLog(ByVal entry As String, ByVal appName As String, ByVal eventType As EventLogEntryType, ByVal logName As String) As Boolean
        Try
            ' Only a new source is registered under logName. An existing source keeps its own log,
            ' which is looked up on the local machine ("."), so logName is ignored.
            If Not EventLog.SourceExists(appName) Then
                EventLog.CreateEventSource(appName, logName)
            End If

            SyncLock objEventLog
                objEventLog.Log = EventLog.LogNameFromSourceName(appName, ".")
                objEventLog.Source = appName
                objEventLog.WriteEntry(entry, eventType)
            End SyncLock
            Return True
        Catch ex As Security.SecurityException
            Return False
        End Try
    End Function

#End Region

End Class
