#Region " Imports Statement "

Imports System.Text
Imports System.Data.SqlClient
Imports System.Data.SqlDbType
Imports System.Web
Imports System.Web.UI.Page

#End Region

#Region " ClsStringManipulationManager "

''' <summary>
''' This class contains utility function for performing string manipulation on dataset, dataview or hashtable etc and return it to the caller.
''' </summary>
''' <remarks></remarks>
Public NotInheritable Class ClsStringManipulationManager

#Region " Constructor "

    Private Sub New()

    End Sub

#End Region

#Region " Public Methods "

    ''' ----------------------------------------------------------------------------
    ''' <summary>
    ''' Clear string builder object
    ''' </summary>
    ''' <param name="text"></param>
    ''' <remarks></remarks>
    ''' ----------------------------------------------------------------------------
    Public Shared Sub ClearStringBuilder(ByVal text As StringBuilder)
        text.Remove(0, text.Length)
    End Sub

    ''' ----------------------------------------------------------------------------
    ''' <summary>
    ''' Get all keys of HashTable
    ''' </summary>
    ''' <param name="hstData">HashTable which contains key value pair</param>
    ''' <returns>An Array list of keys</returns>
    ''' <remarks></remarks>
    ''' ----------------------------------------------------------------------------
    Public Shared Function GetAllKeys(ByVal hstData As Hashtable) As ArrayList

        Dim alstKeys As New ArrayList

        If hstData.Count > 0 Then

            'Create instance of enumerator from the hashtable( Dictionary )
            Dim ienumDataDictionary As IDictionaryEnumerator = hstData.GetEnumerator

            Do While ienumDataDictionary.MoveNext = True
                alstKeys.Add(ienumDataDictionary.Key)
            Loop
        End If

        Return alstKeys
    End Function

    ''' ----------------------------------------------------------------------------
    ''' <summary>
    ''' Get all values of HashTable
    ''' </summary>
    ''' <param name="hstData">HashTable which contains key value pair</param>
    ''' <returns>An Array list of Values</returns>
    ''' <remarks></remarks>
    ''' ----------------------------------------------------------------------------
    Public Shared Function GetAllValues(ByVal hstData As Hashtable) As ArrayList

        Dim alstValues As New ArrayList

        If hstData.Count > 0 Then

            'Create instance of enumerator from the hashtable( Dictionary )
            Dim ienumDataDictionary As IDictionaryEnumerator = hstData.GetEnumerator

            Do While ienumDataDictionary.MoveNext = True
                alstValues.Add(ienumDataDictionary.Value)
            Loop
        End If

        Return alstValues
    End Function

    ''' ----------------------------------------------------------------------------
    ''' <summary>
    ''' Get value of passed key
    ''' </summary>
    ''' <param name="hstData">HashTable which contains key value pair</param>
    ''' <param name="strKey">Key whose value is to be fetched from HashTable</param>
    ''' <returns>Value of the key specified or Null if key not found. </returns>
    ''' <remarks></remarks>
    ''' ----------------------------------------------------------------------------
    Public Shared Function GetValueOfKey(ByVal hstData As Hashtable, ByVal strKey As String) As Object
        If hstData.ContainsKey(strKey) Then
            Return hstData.Item(strKey)
        End If

        Return Nothing
    End Function

    ''' ----------------------------------------------------------------------------
    ''' <summary>
    ''' Get comma separated fields in a string builder object from array of fields
    ''' </summary>
    ''' <param name="astrReqFields">Array of fields to be returned as comma separated.</param>
    ''' <returns>Comma separated fields of the array passed</returns>
    ''' <remarks></remarks>
    ''' ----------------------------------------------------------------------------
    Public Shared Function GetCsvFields(ByVal astrReqFields() As String) As String

        Dim objCsv As New StringBuilder


        If astrReqFields.Length = 1 Then
            objCsv.Append(astrReqFields(0))
        Else
            Dim intArrLength As Integer = astrReqFields.Length - 1

            Dim intCounter As Integer
            For intCounter = 0 To intArrLength
                If intCounter <> 0 Then
                    objCsv.Append(",")
                End If
                objCsv.Append(astrReqFields(intCounter))
            Next

        End If

        Return objCsv.ToString

    End Function

    ''' ----------------------------------------------------------------------------
    ''' <summary>
    ''' Get comma separated fields in a string builder object from passed arraylist
    ''' </summary>
    ''' <param name="alstReqFields">String array list of fields to be returned as comma separated or Null if no field found.</param>
    ''' <returns>Comma separated fields of the array list</returns>
    ''' <remarks></remarks>
    ''' ----------------------------------------------------------------------------
    Public Shared Function GetCsvFields(ByVal alstReqFields As ArrayList) As String
        Dim objCsv As New StringBuilder
        Dim strCsv As String

        If alstReqFields.Count = 1 Then
            objCsv.Append(CType(alstReqFields.Item(0), String))
        Else
            Dim intArrLength As Integer = alstReqFields.Count - 1

            Dim intCounter As Integer
            For intCounter = 0 To intArrLength
                If intCounter <> 0 Then
                    objCsv.Append(",")
                End If
                objCsv.Append(CType(alstReqFields.Item(intCounter), String))
            Next
        End If

        Return objCsv.ToString

    End Function

    ''' ----------------------------------------------------------------------------
    ''' <summary>
    ''' Get comma separated fields in a string builder object from Hashtable
    ''' </summary>
    ''' <param name="hstReqFields">Hashtable containing fields as keys or values</param>
    ''' <param name="enmHashKeyValue">Enum mentioning which value is to be return comma separated. Whether keys or values </param>
    ''' <returns>Comma separated field values from hash table</returns>
    ''' <remarks></remarks>
    ''' ----------------------------------------------------------------------------
    Public Shared Function GetCsvFields(ByVal hstReqFields As Hashtable, ByVal enmHashKeyValue As HashTableData) As String

        'Create instance of enumerator from the hashtable( Dictionary )
        Dim ienumDataDictionary As IDictionaryEnumerator = hstReqFields.GetEnumerator

        Dim objCsv As New StringBuilder
        Dim intSizeOfArray As Integer = hstReqFields.Count
        Dim intCounter As Integer

        For intCounter = 0 To intSizeOfArray - 1
            ienumDataDictionary.MoveNext()
            If intCounter <> 0 Then
                objCsv.Append(",")
            End If

            If enmHashKeyValue = HashTableData.HashKeys Then
                objCsv.Append(CStr(ienumDataDictionary.Key))
            ElseIf enmHashKeyValue = HashTableData.HashValues Then
                objCsv.Append(CStr(ienumDataDictionary.Value))
            End If
        Next

        Return objCsv.ToString

    End Function

    ''' ----------------------------------------------------------------------------
    ''' <summary>
    ''' Get comma separated keys of the passed hash table
    ''' </summary>
    ''' <param name="hstReqFields">The hash table whose keys are to be returned comma separated</param>
    ''' <returns>Comma separated keys of the passed hashtable.</returns>
    ''' <remarks></remarks>
    ''' ----------------------------------------------------------------------------
    Public Shared Function GetCsvKeys(ByVal hstReqFields As Hashtable) As String

        'Create instance of enumerator from the hashtable( Dictionary )
        Dim ienumDataDictionary As IDictionaryEnumerator = hstReqFields.GetEnumerator

        Dim objCsv As New StringBuilder
        Dim intSizeOfArray As Integer = hstReqFields.Count
        Dim intCounter As Integer

        For intCounter = 0 To intSizeOfArray - 1
            ienumDataDictionary.MoveNext()
            If intCounter <> 0 Then
                objCsv.Append(",")
            End If

            objCsv.Append(CStr(ienumDataDictionary.Key))
        Next

        Return objCsv.ToString

    End Function

    ''' ----------------------------------------------------------------------------
    ''' <summary>
    ''' Get comma separated values of the passed hash table
    ''' </summary>
    ''' <param name="hstReqFields">The hash table whose values are to be returned comma separated</param>
    ''' <returns>Comma separated values of the passed hashtable.</returns>
    ''' <remarks></remarks>
    ''' ----------------------------------------------------------------------------
    Public Shared Function GetCsvValues(ByVal hstReqFields As Hashtable) As String

        'Create instance of enumerator from the hashtable( Dictionary )
        Dim ienumDataDictionary As IDictionaryEnumerator = hstReqFields.GetEnumerator

        Dim objCsv As New StringBuilder
        Dim intSizeOfArray As Integer = hstReqFields.Count
        Dim intCounter As Integer

        For intCounter = 0 To intSizeOfArray - 1
            ienumDataDictionary.MoveNext()
            If intCounter <> 0 Then
                objCsv.Append(",")
            End If

            objCsv.Append(CStr(ienumDataDictionary.Value))
        Next

        Return objCsv.ToString

    End Function

    ''' ----------------------------------------------------------------------------
    ''' <summary>
    ''' This function returned a comma separated param names which can be used in sql passing @ character at start.
    ''' </summary>
    ''' <param name="hstReqFields">The hash table whose keys are to be returned comma separated</param>
    ''' <returns>Comma separated parameter values of the passed hashtable.</returns>
    ''' <remarks></remarks>
    ''' ----------------------------------------------------------------------------
    Public Shared Function GetCsvParams(ByVal hstReqFields As Hashtable) As String

        'Create instance of enumerator from the hashtable( Dictionary )
        Dim ienumDataDictionary As IDictionaryEnumerator = hstReqFields.GetEnumerator

        Dim objCsv As New StringBuilder
        Dim intSizeOfArray As Integer = hstReqFields.Count
        Dim intCounter As Integer

        For intCounter = 0 To intSizeOfArray - 1
            ienumDataDictionary.MoveNext()
            If intCounter <> 0 Then
                objCsv.Append(",")
            End If

            objCsv.Append("@" & CStr(ienumDataDictionary.Key))
        Next

        Return objCsv.ToString

    End Function

    ''' ----------------------------------------------------------------------------
    ''' <summary>
    ''' This function returned a comma separated param names which can be used in sql passing @ character at start.
    ''' </summary>
    ''' <param name="astrReqFields">The array list whose items are to be returned as comma separated params.</param>
    ''' <returns>Comma separated parameter values of the passed array list</returns>
    ''' <remarks></remarks>
    ''' ----------------------------------------------------------------------------
    Public Shared Function GetCsvParams(ByVal astrReqFields() As String) As String

        Dim objCsv As New StringBuilder
        Dim intSizeOfArray As Integer = astrReqFields.Length
        Dim intCounter As Integer

        For intCounter = 0 To intSizeOfArray - 1
            If intCounter <> 0 Then
                objCsv.Append(",")
            End If

            objCsv.Append("@" & astrReqFields(intCounter))
        Next

        Return objCsv.ToString

    End Function


#End Region

#Region " Enum "

    ''' ----------------------------------------------------------------------------
    ''' <summary>
    ''' This enum is used to mention whether a function should return a hash table's keys or values comma separated. 
    ''' </summary>
    ''' <remarks></remarks>
    ''' ----------------------------------------------------------------------------
    Public Enum HashTableData
        HashKeys = 0
        HashValues = 1
    End Enum

#End Region

#Region "  "


    ''' ----------------------------------------------------------------------------
    ''' <summary>
    ''' This function returned a comma separated key=value which can be used in sql.
    ''' </summary>
    ''' <param name="hstReqFields">The hash table whose key value data is used to generate parameters for save function.</param>
    ''' <returns>Comma separated field-param pair values of the passed hashtable.</returns>
    ''' <remarks></remarks>
    ''' ----------------------------------------------------------------------------
    Public Shared Function GetCsvKeyValueParam(ByVal hstReqFields As Hashtable) As String

        'Create instance of enumerator from the hashtable( Dictionary )
        Dim ienumDataDictionary As IDictionaryEnumerator = hstReqFields.GetEnumerator

        Dim objCsv As New StringBuilder
        Dim intSizeOfArray As Integer = hstReqFields.Count
        Dim intCounter As Integer

        For intCounter = 0 To intSizeOfArray - 1
            ienumDataDictionary.MoveNext()
            If intCounter <> 0 Then
                objCsv.Append(",")
            End If

            objCsv.Append(CStr(ienumDataDictionary.Key) & "=" & "@" & CStr(ienumDataDictionary.Key))
        Next

        Return objCsv.ToString

    End Function

    ''' ----------------------------------------------------------------------------
    ''' <summary>
    ''' List of elements added
    ''' </summary>
    ''' <param name="alstOldArrList">Old arraylist to compare with changed array list</param>
    ''' <param name="alstChangedArrList">Changed array list</param>
    ''' <returns>Returns list of elements added</returns>
    ''' <remarks></remarks>
    ''' ----------------------------------------------------------------------------
    Public Shared Function GetArrayListOfAddedElements(ByVal alstOldArrList As ArrayList, ByVal alstChangedArrList As ArrayList) As ArrayList
        'Data collector array
        Dim alstDataCollector As New ArrayList

        Dim intCounter As Integer
        For intCounter = 0 To alstChangedArrList.Count - 1
            'If item in changed arraylist is not found in old arraylist then
            'it was added, so collect the item
            If Not alstOldArrList.Contains(alstChangedArrList.Item(intCounter)) Then
                alstDataCollector.Add(alstChangedArrList.Item(intCounter))
            End If
        Next

        Return alstDataCollector
    End Function


    ''' ----------------------------------------------------------------------------
    ''' <summary>
    ''' List of items removed
    ''' </summary>
    ''' <param name="alstOldArrList">Old arraylist to compare with changed array list</param>
    ''' <param name="alstChangedArrList">Changed array list</param>
    ''' <returns>Returns list of elements removed</returns>
    ''' <remarks></remarks>
    ''' ----------------------------------------------------------------------------
    Public Shared Function GetArrayListOfRemovedElements(ByVal alstOldArrList As ArrayList, ByVal alstChangedArrList As ArrayList) As ArrayList
        'Data collector array
        Dim alstDataCollector As New ArrayList

        Dim intCounter As Integer
        For intCounter = 0 To alstOldArrList.Count - 1
            'If item in old arraylist is not found in changed arraylist then
            'it was removed, so collect the item
            If Not alstChangedArrList.Contains(alstOldArrList.Item(intCounter)) Then
                alstDataCollector.Add(alstOldArrList.Item(intCounter))
            End If
        Next

        Return alstDataCollector
    End Function

#End Region

End Class

#End Region
