''' <summary>001, 009 and 014 run as programs on the ADSI and logon stand-ins, with a data file of the test's own.</summary>
Public Class DomainHelperTests

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own folder and data file,
    ''' and deletions in one test do not reach another.
    ''' </summary>
    Private ReadOnly data As String = IO.Path.Combine(NewFolder(), "adsi.xml")

    Public Sub New()
        ' The first domain, LANWRITER, is the machine's own, so the PDC lookup answers LWDC01.
        ' Each IIS dir points to a pool whose AppPoolIdentityType runs 0 to 3, and only P3 names
        ' an account.
        Call <adsi>
                 <domain name="LANWRITER" pdc="LWDC01">
                     <user name="lwservice" password="Serv1ce"/>
                     <user name="jdoe" password="Passw0rd"/>
                 </domain>
                 <iis>
                     <dir name="sys" AppPoolId="P0"/><dir name="local" AppPoolId="P1"/>
                     <dir name="network" AppPoolId="P2"/><dir name="custom" AppPoolId="P3"/>
                     <pool name="P0" AppPoolIdentityType="0"/><pool name="P1" AppPoolIdentityType="1"/>
                     <pool name="P2" AppPoolIdentityType="2"/><pool name="P3" AppPoolIdentityType="3" WAMUserName="LANWRITER\lwservice"/>
                 </iis>
             </adsi>.Save(data)
        ' AdsiData reads ADSI_DATA each time it is constructed, and child processes inherit this
        ' variable, so every program run below reads this file.
        Environment.SetEnvironmentVariable("ADSI_DATA", data)
    End Sub

    Private Function DomainUserManager(ByVal user As String, ByVal action As String, Optional ByVal servicePassword As String = "Serv1ce") As String
        Return Run("DomainUserManager.exe", "LANWRITER", "lwservice", servicePassword, user, "Pw1", "New User", "LANwriter user", action)
    End Function

    <Fact>
    Public Sub FindsAnExistingAccount()
        Assert.Equal("exists", DomainUserManager("jdoe", "check"))
    End Sub

    <Fact>
    Public Sub DeletesAnAccountThatThenNoLongerExists()
        Assert.Equal("deleted", DomainUserManager("jdoe", "delete"))
        ' The delete removed jdoe's element from the file, so both the check and a second delete
        ' now print "1".
        Assert.Equal("1", DomainUserManager("jdoe", "check"))
        Assert.Equal("1", DomainUserManager("jdoe", "delete"))
    End Sub

    <Fact>
    Public Sub AWrongServicePasswordIsRefused()
        Assert.Equal("1", DomainUserManager("jdoe", "delete", "wrong"))
        Assert.Equal("exists", DomainUserManager("jdoe", "check"))
    End Sub

    ' Past the logon, create reaches netapi32's NetUserGetInfo, which Mono lacks: the program ends on
    ' DllNotFoundException. It runs without a display, where the protection's notice box cannot wait.
    <Fact>
    Public Sub CreateReachesTheNetapi32LookUpAfterTheLogon()
        ' The process is started here rather than through Run, so that DISPLAY can be removed and
        ' standard error can be read.
        Dim info As New ProcessStartInfo("mono", String.Join(" ", IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DomainUserManager.exe"),
                                                             "LANWRITER lwservice Serv1ce newuser Pw1 New desc create"))
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        info.RedirectStandardError = True
        info.EnvironmentVariables.Remove("DISPLAY")
        Using p As Process = Process.Start(info)
            ' Standard error is read asynchronously while standard output is read to the end, so a
            ' full error pipe cannot stall the child.
            Dim errors As Task(Of String) = p.StandardError.ReadToEndAsync()
            Assert.Equal("", p.StandardOutput.ReadToEnd())
            Assert.Contains("DllNotFoundException: netapi32.dll", errors.Result)
            Assert.Contains("clsNTLMUserManager.NetUserGetInfo", errors.Result)
        End Using
    End Sub

    <Fact>
    Public Sub PrintsThePrimaryDomainController()
        Assert.Equal("LWDC01", Run("getPDC.exe"))
        Call <adsi><domain name="NOPDC"/></adsi>.Save(data)
        Assert.Equal("1", Run("getPDC.exe"))
    End Sub

    <Theory>
    <InlineData("sys", "NT AUTHORITY\SYSTEM")>
    <InlineData("local", "NT AUTHORITY\LOCAL SERVICE")>
    <InlineData("network", "NT AUTHORITY\NETWORK SERVICE")>
    <InlineData("custom", "LANWRITER\lwservice")>
    Public Sub StoresTheIdentityOfTheDirectorysPool(ByVal virtualDir As String, ByVal user As String)
        ' For example, "custom" leads to AppPoolId P3, then to pool P3 with type 3, whose
        ' WAMUserName LANWRITER\lwservice is stored.
        Run("GetCurrentUserPro.exe", virtualDir)
        Assert.Equal(user, LANwriterValue("User"))
    End Sub

    <Fact>
    Public Sub NoOrAnUnknownDirectoryPrintsTheError()
        Assert.Equal("Index was outside the bounds of the array.", Run("GetCurrentUserPro.exe"))
        ' AdsiData.Node finds no dir named "other", and the program prints that COMException's
        ' message.
        Assert.Equal("There is no IIS dir other", Run("GetCurrentUserPro.exe", "other"))
    End Sub

End Class
