#Region " Imports Statement "

Imports System.Data.SqlClient
Imports System.Data.SqlDbType

#End Region

#Region " ClsSqlFunc "

''' <summary>
''' This class contains utility function
''' </summary>
''' <remarks></remarks>
Public NotInheritable Class ClsSqlFunc

#Region " Constructor "

    Public Sub New()

    End Sub

#End Region

#Region " Public Methods "

    ''' ----------------------------------------------------------------------------
    ''' <summary>
    '''  Add Parameters to the Command Object based on the Collection info
    '''  Collection key-value pair
    '''           key   - Parameter Name
    '''           value - Value          
    ''' </summary>
    ''' <param name="objCmd">Command Object</param>
    ''' <param name="hstData">Holds Parameter Name-Value pair</param>
    ''' <remarks></remarks>
    ''' ----------------------------------------------------------------------------
    Public Overloads Shared Sub AddParams(ByVal objCmd As SqlCommand, ByVal hstData As Hashtable)
        'Create instance of enumerator from the hashtable( Dictionary )
        Dim ienumDataDictionary As IDictionaryEnumerator = hstData.GetEnumerator
        Dim intSizeOfArray As Integer = hstData.Count
        Dim intCounter As Integer

        For intCounter = 0 To intSizeOfArray - 1
            ienumDataDictionary.MoveNext()
            objCmd.Parameters.Add("@" & CStr(ienumDataDictionary.Key), ienumDataDictionary.Value)
        Next

    End Sub

#End Region

#Region " Helper Methods "

    Public Overloads Shared Function GetHashTableFromDataReader(ByVal objDRDetails As SqlDataReader) As Hashtable

        Dim intColCount As Integer = objDRDetails.FieldCount
        Dim hstData As New Hashtable

        Dim intCounter As Integer
        Do While objDRDetails.Read

            For intCounter = 0 To intColCount - 1
                hstData(objDRDetails.GetName(intCounter)) = objDRDetails.GetValue(intCounter)
            Next

        Loop
        Return hstData
    End Function

#End Region


End Class

#End Region
