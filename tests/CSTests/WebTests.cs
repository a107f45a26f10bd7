// The web application's job pages (011) through HTTP, on the site that hosts/web.sh starts (test.sh adds
// tests/web/seed.aspx to it, which sets the session and application state that the pages read).
using System;
using System.Configuration;
using System.IO;
using System.Net;
using System.Text;
using System.Text.RegularExpressions;
using ClsUtility.Generic.Utility;
using CreateCD_BL.CCDBase;
using Microsoft.Win32;
using Npgsql;
using Xunit;

public class WebTests
{
    /// <summary>
    /// The site must already be running; these tests do not start it.
    /// </summary>
    const string Site = "http://127.0.0.1:8011/";
    /// <summary>
    /// xUnit builds a new instance for each test, so the session cookie and UserCookie carry over
    /// only between requests of one test.
    /// </summary>
    readonly CookieContainer cookies = new CookieContainer();

    const string LANwriterKey = @"HKEY_LOCAL_MACHINE\Software\LANwriter";

    [Fact]
    public void TheDestinationPageChoosesTheCDByDefault()
    {
        // A missing value becomes "", and Split then yields one empty element, so the expected
        // link ends in Drive= with nothing after it.
        string drives = (string)Registry.GetValue(LANwriterKey, "Drives", "") ?? "";
        string page = Send("Step_1.aspx");
        Assert.Contains("id=\"radiobuttonCD\" type=\"radio\" name=\"destination\" value=\"radiobuttonCD\" checked=\"checked\"", page);
        Assert.Contains("innerHTML = '700'", page);
        Assert.Contains("href=\"/modExplore.aspx?Path=&amp;blnCD=1&amp;Drive=" + drives.Split('|')[0] + "\"", page);
        Assert.Contains("value=\"Find Files\"", page);
        // The error control renders this panel only when there is a message, so its absence shows
        // that no error was reported.
        Assert.DoesNotContain("usrctrlErrMsg_Panel1", page);
    }

    [Fact]
    public void TheDestinationPageLinksTheProjectsFolderAndShowsTheChosenPenDrive()
    {
        string uploads = (string)Registry.GetValue(LANwriterKey, "UPLOADS", "");
        // When the machine has no uploads folder set, one is written to the registry so the page
        // and the test agree; this needs write rights under HKEY_LOCAL_MACHINE.
        if (string.IsNullOrEmpty(uploads))
            Registry.SetValue(LANwriterKey, "UPLOADS", uploads = Path.Combine(Path.GetTempPath(), "lanwriter-uploads"));
        // The space, & and # in the project id must be encoded in the link: the asserts below
        // expect +, %26 and %23.
        string project = Path.Combine(uploads, "web 7&x#1");
        Directory.CreateDirectory(project);
        // The value is URL-escaped so that its & and # are not read as separators of the seed
        // query.
        Seed("app.ProjectID=" + Uri.EscapeDataString("web 7&x#1") + "&app.ProjectName=Holiday&app.SelectedDeviceID:=2&app.PD_Free_Space_=1234");
        string page = Send("Step_1.aspx");
        // The link's Path is form-encoded: each slash as %2f and the space as +.
        Assert.Contains("href=\"/modExplore.aspx?Path=%2f", page);
        Assert.Contains("%2fweb+7%26x%231&amp;blnCD=1", page);
        Assert.Contains("window.status ='Collecting File Statistics for:" + project + " ';", page);
        // The seeded device id makes the pen drive the chosen destination, which hides the CD cell
        // and shows the pen drive's cell with the seeded free space.
        Assert.Contains("value=\"radiobuttonPen\" checked=\"checked\"", page);
        Assert.Contains("<td id=\"tdCD\" style=\"display:none\">", page);
        Assert.Contains("<td id=\"tdPen\" style=\"display:block\">", page);
        Assert.Contains("innerHTML = '1234'", page);
        Assert.Contains("value=\"Project Name - Holiday\"", page);
    }

    [Fact]
    public void TheErrorPageShowsEachMessageOnce()
    {
        // %26 becomes & in the session value, which the page must then HTML-encode as &amp;.
        Seed("session.ErrorMessage=Disk%20full&session.SQLError=relation%20a%20%26%20b");
        string page = Send("LWError.aspx");
        Assert.Contains("<tr id=\"trServerError\"><td>Disk full</td>", page);
        Assert.Contains("<tr id=\"trSQLError\"><td>relation a &amp; b</td>", page);
        // The page clears both messages once shown, so a second request renders neither row.
        page = Send("LWError.aspx");
        Assert.DoesNotContain("trServerError", page);
        Assert.DoesNotContain("trSQLError", page);
    }

    [Fact]
    public void TheFooterShowsTheCustomerAndTheVersion()
    {
        string page = Send("LANwriter/bottom.aspx");
        Assert.Contains("<span id=\"labelCompanyName\">LANwriter customer</span>", page);
        Assert.Contains("<span id=\"labelTitle\">Version 1.0 Release 1</span>", page);
    }

    [Fact]
    public void AbandonRemovesTheUserAtTheHiddenIndexFromItsList()
    {
        // HiddenIndex 1 counts from zero: it picks b from a|b|c and q from p|q.
        Seed("users.NewUsersInfo=a|b|c&users.PendingUsersInfo=p|q&session.HiddenIndex=1");
        Send("LANwriter/Abandon.aspx?Action=NEW");
        // The list is read back through the seed page, so the change is checked in the stored
        // state rather than in Abandon's output.
        Assert.Equal("a|c", Seed("show=NewUsersInfo").Trim());
        Send("LANwriter/Abandon.aspx?Action=PENDING");
        Assert.Equal("p", Seed("show=PendingUsersInfo").Trim());
        // Removing from the pending list leaves the new users' list as it was.
        Assert.Equal("a|c", Seed("show=NewUsersInfo").Trim());
        Assert.Contains("self.close();", Send("LANwriter/Abandon.aspx?Action=SAVESCRIPTS"));
    }

    [Fact]
    public void TheApproversPageNamesThePrivilegeByRoleAndListsTheApprovers()
    {
        // roleId in UserCookie sets the privilege name in the drop-down: role 1 gives
        // Administrator, role 2 Top Approver.
        UserCookie("roleId=1");
        string page = Send("LANwriter/ApproverList.aspx");
        Assert.Contains("<option value=\"0\">Administrator</option>", page);
        Assert.Contains("<td>jdoe</td><td>John</td><td>Doe</td><td>john.doe@lanwriter.test</td><td>John Doe</td>", page);
        Assert.DoesNotContain("asmith", page);
        UserCookie("roleId=2");
        page = Send("LANwriter/ApproverList.aspx");
        Assert.Contains("<option value=\"0\">Top Approver</option>", page);

        // A search posts the page back, and the grid is filled anew from the directory.
        Approver("add");
        // finally removes the added member even when the assert fails, so later tests see the
        // directory as seeded.
        try { Assert.Contains("<td>asmith</td>", PostBack("LANwriter/ApproverList.aspx", page, "imagebuttonSearch.x=1&imagebuttonSearch.y=1")); }
        finally { Approver("delete"); }
    }

    // Adds Ann Smith to, or deletes her from, the directory's approvers' group.
    static void Approver(string change)
    {
        // -x makes a simple bind as the directory's admin on the local server.
        var info = new System.Diagnostics.ProcessStartInfo("ldapmodify", "-x -H ldap://127.0.0.1 -D cn=admin,dc=lanwriter,dc=test -w secret")
            { UseShellExecute = false, RedirectStandardInput = true };
        using (var ldapmodify = System.Diagnostics.Process.Start(info))
        {
            // LDIF text: change is add or delete, applied to the member attribute of the
            // approvers' group entry.
            ldapmodify.StandardInput.Write("dn: cn=Approvers,ou=Users,dc=lanwriter,dc=test\nchangetype: modify\n" + change +
                ": member\nmember: cn=Ann Smith,ou=Users,dc=lanwriter,dc=test\n");
            // Closing standard input ends the LDIF; ldapmodify reads until then, so without it
            // WaitForExit would not return.
            ldapmodify.StandardInput.Close();
            ldapmodify.WaitForExit();
        }
    }

    [Fact]
    public void ImportListsTheDomainsUsersAfterTheMessagesLeftForIt()
    {
        // The pipe-separated messages are expected joined by <br /> and dropped after one showing,
        // as the last assert checks.
        Seed("session.DomainName=lanwriter.test&list.ErrorMessages=First%20problem|Second%20problem");
        // The password goes into the cookie encrypted with ClsCryptography and URL-escaped; with
        // the right password the page lists the domain's users.
        UserCookie("userName=jdoe&lwDomain=lanwriter.test&password=" + Uri.EscapeDataString(ClsCryptography.EncryptText("Passw0rd")));
        string page = Send("import_domain_user.aspx");
        Assert.Contains("<span id=\"usrctrlErrMsg_labelError\">First problem<br />Second problem</span>", page);
        Assert.Contains("<td>asmith</td><td>Ann</td><td>Smith</td>", page);
        Assert.Contains("<td>jdoe</td>", page);
        Assert.DoesNotContain("First problem", Send("import_domain_user.aspx"));
    }

    [Fact]
    public void ImportShowsTheDomainsMessageWhenTheConnectionFails()
    {
        Seed("session.DomainName=lanwriter.test");
        UserCookie("userName=jdoe&lwDomain=lanwriter.test&password=" + Uri.EscapeDataString(ClsCryptography.EncryptText("wrong")));
        string page = Send("import_domain_user.aspx");
        // A failed bind shows the directory's own message and no user list.
        Assert.Contains("<span id=\"usrctrlErrMsg_labelError\">Invalid Credentials</span>", page);
        Assert.DoesNotContain("datalistUsers", page);
    }

    [Fact]
    public void TheFTPServerPageAddsThenEditsAnEntryAndLogsIt()
    {
        // A fresh display name each run lets the queries below find this test's row among rows
        // left by earlier runs.
        string name = "Web " + Guid.NewGuid().ToString("N");
        // These session values end up in the audit and transaction logs, which the last asserts
        // check.
        Seed("session.LoginID=admin&session.RootKey=" + name + "&session.RootID=7&session.Path=/a&session.CurrentSelectedItem=b");
        // The first GET supplies the view state; the post adds a Remote server with connection
        // mode on.
        PostBack("LANwriter/FTPserver.aspx", Send("LANwriter/FTPserver.aspx"),
            "textDisplayName=" + Uri.EscapeDataString(name) + "&textServerName=ftp.lanwriter.test&textUserName=burner&textPassword=s3cret" +
            "&textDefaultDirectory=/in&textDescription=first&servertype=radiobuttonRemote&checkboxConnectionMode=on&buttonSave=Save");
        Assert.Equal("FTP server added", Seed("show=ErrorStatus").Trim());

        using (var connection = new NpgsqlConnection(ConfigurationManager.ConnectionStrings["LANwriter"].ConnectionString))
        {
            connection.Open();
            var select = new NpgsqlCommand("SELECT ftp_server_id FROM ftp_server WHERE display_name = @name", connection);
            select.Parameters.AddWithValue("name", name);
            // The cast expects a boxed long, which Npgsql returns for a bigint column.
            var id = (long)select.ExecuteScalar();
            string edit = "LANwriter/FTPserver.aspx?FTPServerID=" + id;
            string page = Send(edit);
            Assert.Contains("value=\"" + name + "\"", page);
            Assert.Contains("value=\"radiobuttonRemote\" checked=\"checked\"", page);
            Assert.Contains("name=\"checkboxConnectionMode\" checked=\"checked\"", page);
            // Leaving checkboxConnectionMode out is how a browser posts an unchecked box; the
            // Local radio button is chosen.
            PostBack(edit, page, "textDisplayName=" + Uri.EscapeDataString(name) + "&textServerName=ftp2.lanwriter.test&textUserName=burner" +
                "&textPassword=s3cret&textDefaultDirectory=/in&textDescription=second&servertype=radiobuttonLocal&buttonSave=Save");
            Assert.Equal("FTP server updated", Seed("show=ErrorStatus").Trim());

            var server = new clsFTPServer();
            Assert.True(server.LoadFTPServer(id));
            Assert.Equal(new object[] { "ftp2.lanwriter.test", "second", "L" }, new object[] { server.Servername, server.Description, server.ServerType });
            // The two newest audit rows, joined in id order, must be the add then the edit, which
            // holds only if nothing else writes the log meanwhile.
            var audit = new NpgsqlCommand("SELECT string_agg(event_type || ' ' || description || ' ' || parameters, ',' ORDER BY audit_log_id) FROM " +
                "(SELECT * FROM audit_log ORDER BY audit_log_id DESC LIMIT 2) AS last", connection).ExecuteScalar();
            // The parameters join login, root id, path and selected item with the [[[$$$]]]
            // marker.
            Assert.Equal("FTPServer_Add FTP server added admin[[[$$$]]]7[[[$$$]]]/a[[[$$$]]]b,FTPServer_Edit FTP server updated admin[[[$$$]]]7[[[$$$]]]/a[[[$$$]]]b", audit);
            var progress = new NpgsqlCommand("SELECT count(*) FROM transaction_log WHERE login_id = 'admin' AND root_key = @name", connection);
            progress.Parameters.AddWithValue("name", name);
            // Each of the two saves adds one transaction row under this run's unique root key.
            Assert.Equal(2L, progress.ExecuteScalar());
        }
    }

    // GETs a page, or posts a form to it when form is given; an error page's text is returned too.
    string Send(string path, string form = null)
    {
        var request = (HttpWebRequest)WebRequest.Create(Site + path);
        // Sharing the container sends cookies set by the site or by UserCookie with every request.
        request.CookieContainer = cookies;
        if (form != null)
        {
            request.Method = "POST";
            request.ContentType = "application/x-www-form-urlencoded";
            byte[] body = Encoding.UTF8.GetBytes(form);
            using (Stream stream = request.GetRequestStream()) stream.Write(body, 0, body.Length);
        }
        try
        {
            using (WebResponse response = request.GetResponse())
                return new StreamReader(response.GetResponseStream()).ReadToEnd();
        }
        catch (WebException e) when (e.Response != null)
        {
            // An error status such as 500 raises WebException, and its body is returned so asserts
            // can read the error page; failures with no response, such as a refused connection,
            // still throw.
            return new StreamReader(e.Response.GetResponseStream()).ReadToEnd();
        }
    }

    // Posts a page back with its hidden fields (view state) and the given fields, as a browser does.
    string PostBack(string path, string page, string fields)
    {
        var form = new StringBuilder(fields);
        // The pattern expects the attributes in the order type, name, id, value; each value is
        // HTML-decoded from the markup, then URL-escaped for the form body.
        foreach (Match hidden in Regex.Matches(page, "<input type=\"hidden\" name=\"([^\"]+)\" id=\"[^\"]+\" value=\"([^\"]*)\""))
            form.Append("&" + hidden.Groups[1].Value + "=" + Uri.EscapeDataString(WebUtility.HtmlDecode(hidden.Groups[2].Value)));
        return Send(path, form.ToString());
    }

    string Seed(string query) => Send("seed.aspx?" + query);

    /// <summary>
    /// Replaces the whole UserCookie with the given subkeys; later requests to the site send it.
    /// </summary>
    void UserCookie(string values) => cookies.SetCookies(new Uri(Site), "UserCookie=" + values);
}
