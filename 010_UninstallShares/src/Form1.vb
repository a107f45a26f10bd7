' Runs as a Windows Forms program that removes Windows file shares for two folders whose paths it
' reads from the local machine registry. On load, the form reads the uploads path and then the
' archives path. It passes each one to DeleteShares, which lists every Win32_Share instance
' through WMI and deletes those whose path is that folder or lies under it. The program then ends.
' Registry reads and share deletion swallow their exceptions, so a missing key or a failed delete
' does not stop it.
Imports System
Imports System.IO
Imports Microsoft.Win32
Imports System.Management

Public Class Form1
	Inherits System.Windows.Forms.Form

	<STAThread()>
	Public Shared Sub Main()
		System.Windows.Forms.Application.Run(New Form1)
	End Sub

	Public Sub New()
		MyBase.New()

		InitializeComponent()

	End Sub

	Public Function GetUploadsPathFromRegistry() As String
		Dim registryKey As Microsoft.Win32.RegistryKey
		Dim resultString As String
		Try
			'HKEY_LOCAL_MACHINE\Software\LANwriter\UPLOADS
			registryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\\LANwriter")
			' If the subkey does not exist, OpenSubKey returns Nothing and this line throws. The
			' empty Catch then leaves resultString as Nothing, which is what the caller receives.
			' A missing UPLOADS value yields the literal default text instead.
			resultString = registryKey.GetValue("UPLOADS", "DEFAULT-VALUE").ToString
			registryKey.Close()
		Catch
		End Try
		Return resultString
	End Function
	Public Function GetArchivesPathFromRegistry() As String
		Dim registryKey As Microsoft.Win32.RegistryKey
		Dim resultString As String
		Try
			'HKEY_LOCAL_MACHINE\Software\LANwriter\ARCHIVES
			registryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\\LANwriter")
			' Same lookup as the uploads path but for the ARCHIVES value, and a missing subkey
			' again gives Nothing.
			resultString = registryKey.GetValue("ARCHIVES", "DEFAULT-VALUE").ToString
			registryKey.Close()
		Catch
		End Try
		Return resultString
	End Function

	''' <summary>
	''' Removes shares whose share name equals the name of a direct child folder of ServerPath. Each
	''' DeleteShare call has its own Try, so one failure does not stop the rest. The load sequence
	''' does not call this.
	''' </summary>
	Public Function DeleteSharesBackup(ByVal ServerPath As String)

		Dim objServerDir As DirectoryInfo
		Dim arrChildDirs() As DirectoryInfo
		Dim intX As Integer


		objServerDir = New DirectoryInfo(ServerPath)
		Try
			'if an exception happens below, it won't be during deletion,
			'deletion happens on DeleteShare
			arrChildDirs = objServerDir.GetDirectories()

			'only enter this if there are child directories
			If Not IsNothing(arrChildDirs) Then

				'loop thru each child directory and delete the share if its name matches
				For intX = 0 To arrChildDirs.Length - 1

					Try
						Call DeleteShare(arrChildDirs(intX).Name)
					Catch

					End Try
				Next

			End If

		Catch

		End Try
	End Function

	Public Function DeleteShares(ByVal strFolderPath As String)

		Dim objWMIClass As ManagementClass
		Dim objWMIObject As ManagementObject
		Dim objCollection As ManagementObjectCollection
		Dim enumObjectCollection As ManagementObjectCollection.ManagementObjectEnumerator
		Dim strComputer As String
		Dim strNameSpace As String
		Dim arrPathParts() As String
		Dim strSharePath As String

		Dim blnShareFound As Boolean = False
		Try

			' The class or namespace is bound to a particular computer 
			If strComputer <> "" Then
				strNameSpace = "\\" & strComputer & "\root\cimv2:"
			End If
			' With no namespace prefix, the class binds to the default WMI namespace on the local
			' machine.
			objWMIClass = New ManagementClass(strNameSpace & "win32_share")
			objCollection = objWMIClass.GetInstances

			enumObjectCollection = objCollection.GetEnumerator
			Try
				Do While enumObjectCollection.MoveNext
					objWMIObject = CType(enumObjectCollection.Current, ManagementObject)
					strSharePath = objWMIObject.Item("path").ToString
					arrPathParts = Split(LCase(strSharePath) & Path.DirectorySeparatorChar, LCase(strFolderPath).TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar)
					'check for matching pathname: the folder itself or one under it
					If UBound(arrPathParts) > 0 AndAlso strFolderPath <> "" Then
						objWMIObject.Delete()
						blnShareFound = True
					End If
				Loop
			Finally
				' The enumerator is disposed even when Delete throws. The exception then reaches
				' the outer Catch, the remaining shares are skipped, and the function returns the
				' flag as it stood.
				If enumObjectCollection IsNot Nothing Then
					enumObjectCollection.Dispose()
				End If
			End Try
			objCollection.Dispose()
		Catch exc As Exception
		End Try
		Return blnShareFound
	End Function

	Public Function DeleteShare(ByVal strShareName As String)

		Dim objWMIClass As ManagementClass
		Dim objWMIObject As ManagementObject
		Dim objCollection As ManagementObjectCollection
		Dim enumObjectCollection As ManagementObjectCollection.ManagementObjectEnumerator
		Dim strComputer As String
		Dim strNameSpace As String

		Dim blnShareFound As Boolean = False
		Try

			' The class or namespace is bound to a particular computer 
			If strComputer <> "" Then
				strNameSpace = "\\" & strComputer & "\root\cimv2:"
			End If
			objWMIClass = New ManagementClass(strNameSpace & "win32_share")
			objCollection = objWMIClass.GetInstances

			enumObjectCollection = objCollection.GetEnumerator
			Try
				Do While enumObjectCollection.MoveNext
					objWMIObject = CType(enumObjectCollection.Current, ManagementObject)
					' The match is exact and case-sensitive, unlike the lowercased path match in
					' DeleteShares.
					If objWMIObject.Item("name").ToString = strShareName Then
						objWMIObject.Delete()
						blnShareFound = True
					End If
				Loop
			Finally
				If enumObjectCollection IsNot Nothing Then
					enumObjectCollection.Dispose()
				End If
			End Try
			objCollection.Dispose()
		Catch exc As Exception
		End Try
		Return blnShareFound
	End Function

	Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.Hide()
		Dim strArchivesPath As String
		' The uploads shares are removed before the archives path is read. After both calls, End
		' terminates the process without returning to the message loop.
		Dim strServerPath As String = GetUploadsPathFromRegistry()
		DeleteShares(strServerPath)

		strArchivesPath = GetArchivesPathFromRegistry()
		DeleteShares(strArchivesPath)
		End

	End Sub
End Class
