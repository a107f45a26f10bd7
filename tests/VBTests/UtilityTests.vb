Imports System.Data.SqlClient
Imports ClsUtility.Generic.Utility

Public Class CryptographyTests

    <Fact>
    Public Sub DecryptGivesBackTheEncryptedText()
        ' The text includes a non-ASCII letter, so the round trip also covers how characters are
        ' encoded.
        Dim encrypted As String = ClsCryptography.EncryptText("pass word é")
        Assert.Equal("pass word é", ClsCryptography.DecryptText(encrypted))
        ' A seven-character input gives exactly 8 bytes of cipher text, which pins down the output
        ' length.
        Assert.Equal(8, Convert.FromBase64String(ClsCryptography.EncryptText("1234567")).Length)
    End Sub

    <Fact>
    Public Sub TextOfAnotherKeyIsNotDecrypted()
        Dim otherKey As String = New EncryptDecrypt.ClsCrypt().EncryptText("some text")
        ' Text that ClsCrypt encrypted must make DecryptText throw CryptographicException, not
        ' return scrambled text.
        Assert.Throws(Of Security.Cryptography.CryptographicException)(Function() ClsCryptography.DecryptText(otherKey))
    End Sub

    ' The key is the setting CryptographyKey of the program's config, not the built-in one. A domain of its own
    ' reads this project's config, whatever System.Web has made of the tests' domain.
    <Fact>
    Public Sub TheKeyComesFromTheProgramsConfig()
        ' ApplicationBase is the test output folder, so the new domain can load the utility
        ' assembly.
        Dim domain As AppDomain = AppDomain.CreateDomain("config", Nothing, New AppDomainSetup With {
            .ApplicationBase = AppDomain.CurrentDomain.BaseDirectory, .ConfigurationFile = GetType(CryptographyTests).Assembly.Location & ".config"})
        ' DoCallBack takes a shared method, and the result travels back as a string through
        ' SetData and GetData.
        domain.DoCallBack(AddressOf EncryptInThisDomain)
        Dim secret As String = CStr(domain.GetData("secret"))
        ' The domain is unloaded before the asserts, so it is dropped even if an assertion fails.
        AppDomain.Unload(domain)
        ' Only the configured key decrypts the text, and the other key raises
        ' CryptographicException.
        Assert.Equal("some text", ClsCryptography.Decrypt(secret, "T3stK3y!"))
        Assert.Throws(Of Security.Cryptography.CryptographicException)(Function() ClsCryptography.Decrypt(secret, "CHANGEME"))
    End Sub

    Private Shared Sub EncryptInThisDomain()
        AppDomain.CurrentDomain.SetData("secret", ClsCryptography.EncryptText("some text"))
    End Sub

End Class

Public Class EventLogTests

    <Fact>
    Public Sub TheEntryReachesTheLogUnderItsSource()
        Dim entry As String = "J17 entry " & Guid.NewGuid().ToString()
        ' WriteToEventLog returns True once the entry is written.
        Assert.True(ClsEventLog.WriteToEventLog(entry, "LANwriterTests", EventLogEntryType.Warning))

        ' The GUID in the message keeps entries from earlier runs from matching, and Single fails
        ' on zero matches or on repeats.
        Dim found = New EventLog("ApplicationLog").Entries.Cast(Of EventLogEntry)().Single(Function(e) e.Message = entry)
        Assert.Equal("LANwriterTests", found.Source)
        Assert.Equal(EventLogEntryType.Warning, found.EntryType)

        ' A source kept in another log is written there by the default overloads too.
        Assert.True(ClsEventLog.WriteToEventLog("J17 other log", "LANwriterOther", EventLogEntryType.Information, "OtherLog"))
        ' This overload names no log. The entry still ends up in OtherLog because the call before
        ' registered LANwriterOther there.
        Assert.True(ClsEventLog.WriteToEventLog(entry, "LANwriterOther"))
        Assert.Equal("LANwriterOther", New EventLog("OtherLog").Entries.Cast(Of EventLogEntry)().Single(Function(e) e.Message = entry).Source)
    End Sub

End Class

Public Class SqlFuncTests

    <Fact>
    Public Sub AddParamsNamesEachKeyWithAnAt()
        Dim cmd As New SqlCommand("select 1")
        ' Each key becomes a parameter named with a leading "@", and its value passes through
        ' unchanged, so Age stays the Integer 7.
        ClsSqlFunc.AddParams(cmd, New Hashtable From {{"UserName", "ann"}, {"Age", 7}})

        Assert.Equal(2, cmd.Parameters.Count)
        Assert.Equal("ann", cmd.Parameters("@UserName").Value)
        Assert.Equal(7, cmd.Parameters("@Age").Value)
    End Sub

End Class

Public Class StringManipulationTests

    ''' <summary>
    ''' Hashtable does not keep insertion order, so the tests take the actual order from GetAllKeys.
    ''' </summary>
    Private ReadOnly table As New Hashtable From {{"Name", "ann"}, {"Mail", "a@x"}}

    <Fact>
    Public Sub KeysValuesAndCsvFollowTheTablesOrder()
        Dim keys As ArrayList = ClsStringManipulationManager.GetAllKeys(table)
        Dim values As ArrayList = ClsStringManipulationManager.GetAllValues(table)
        Dim k0 As String = CStr(keys(0)), k1 As String = CStr(keys(1))

        ' Sorting checks which keys are present without depending on their order.
        Assert.Equal({"Mail", "Name"}, keys.Cast(Of String).OrderBy(Function(s) s))
        Assert.Equal(table(k0), values(0))
        ' Every CSV helper must enumerate in the same order as GetAllKeys. With keys Mail then
        ' Name, GetCsvKeyValueParam gives "Mail=@Mail,Name=@Name".
        Assert.Equal(k0 & "," & k1, ClsStringManipulationManager.GetCsvKeys(table))
        Assert.Equal(table(k0) & "," & table(k1), ClsStringManipulationManager.GetCsvValues(table))
        Assert.Equal("@" & k0 & ",@" & k1, ClsStringManipulationManager.GetCsvParams(table))
        Assert.Equal(k0 & "=@" & k0 & "," & k1 & "=@" & k1, ClsStringManipulationManager.GetCsvKeyValueParam(table))
        Assert.Equal(k0 & "," & k1, ClsStringManipulationManager.GetCsvFields(table, ClsStringManipulationManager.HashTableData.HashKeys))
        Assert.Equal(table(k0) & "," & table(k1), ClsStringManipulationManager.GetCsvFields(table, ClsStringManipulationManager.HashTableData.HashValues))
        Assert.Equal("ann", ClsStringManipulationManager.GetValueOfKey(table, "Name"))
        ' A key that is not in the table gives Nothing.
        Assert.Null(ClsStringManipulationManager.GetValueOfKey(table, "Missing"))
    End Sub

    <Fact>
    Public Sub EmptyTablesGiveEmptyResults()
        Dim empty As New Hashtable
        ' An empty table gives empty lists and "" strings, not Nothing.
        Assert.Empty(ClsStringManipulationManager.GetAllKeys(empty))
        Assert.Empty(ClsStringManipulationManager.GetAllValues(empty))
        Assert.Equal("", ClsStringManipulationManager.GetCsvKeys(empty))
        Assert.Equal("", ClsStringManipulationManager.GetCsvKeyValueParam(empty))
    End Sub

    <Fact>
    Public Sub FieldListsAreJoinedWithCommas()
        ' A single field is returned with no comma.
        Assert.Equal("a", ClsStringManipulationManager.GetCsvFields({"a"}))
        Assert.Equal("a,b,c", ClsStringManipulationManager.GetCsvFields({"a", "b", "c"}))
        Assert.Equal("a", ClsStringManipulationManager.GetCsvFields(New ArrayList From {"a"}))
        Assert.Equal("a,b", ClsStringManipulationManager.GetCsvFields(New ArrayList From {"a", "b"}))
        Assert.Equal("@a,@b", ClsStringManipulationManager.GetCsvParams({"a", "b"}))
        Assert.Equal("", ClsStringManipulationManager.GetCsvParams(New String() {}))
    End Sub

    <Fact>
    Public Sub AddedAndRemovedElementsCompareTheTwoLists()
        Dim old As New ArrayList From {"a", "b", "c"}
        Dim changed As New ArrayList From {"b", "c", "d"}
        ' Added means in changed but not in old, which is "d". Removed means in old but not in
        ' changed, which is "a".
        Assert.Equal(New Object() {"d"}, ClsStringManipulationManager.GetArrayListOfAddedElements(old, changed).ToArray())
        Assert.Equal(New Object() {"a"}, ClsStringManipulationManager.GetArrayListOfRemovedElements(old, changed).ToArray())
    End Sub

End Class
