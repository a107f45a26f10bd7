/*
 * Checks two of 013's business objects against real resources: FileSystem's folder look-up against
 * a folder made under the system temp directory, and clsFTPServer's save, update and load against
 * the database. The FTP steps depend on each other, because the id assigned by the save is the one
 * the update and the load use.
 */
using System.IO;
using CreateCD_BL;
using CreateCD_BL.CCDBase;
using Xunit;

// 013's business objects: the project folder waiting to be written, and FTP server entries in the
// database that hosts/postgres.sh starts (connection string "LANwriter" in App.config).
public class CreateCDTests
{
    [Fact]
    public void TheProjectFolderIsFoundUnderTheUploadsFolder()
    {
        // The folder stays between runs; CreateDirectory does nothing when it already exists, so
        // repeated runs still pass.
        string uploads = Path.Combine(Path.GetTempPath(), "lanwriter-uploads");
        Directory.CreateDirectory(Path.Combine(uploads, "p7"));
        FileSystem files = new FileSystem();
        Assert.Equal(Path.Combine(uploads, "p7"), files.readCurrentDirectoryToWrite(uploads, "p7"));
        // Only p7 is created, so p8 stands for a project with no folder; the null id takes the
        // early empty return before any path is combined.
        Assert.Equal("", files.readCurrentDirectoryToWrite(uploads, "p8"));
        Assert.Equal("", files.readCurrentDirectoryToWrite(uploads, null));
    }

    [Fact]
    public void AnFTPServerEntryIsSavedUpdatedAndLoaded()
    {
        // Display name and ServerType are changed after the save, so the loaded values show that
        // the update reached the row.
        clsFTPServer server = new clsFTPServer
        {
            Servername = "ftp.lanwriter.test", Username = "burner", Serverpassword = "s3cret",
            Serverdisplayname = "Archive", Serverdefaultdirectory = "/incoming", ServerType = "R",
            ConnectionMode = 0, Description = "night copies", OwnerSecurityID = "S-1-5-21-7"
        };
        Assert.Equal("FTP server added", server.SaveFTPserver());
        Assert.False(clsGeneral.LWSQLError);
        // The save fills FTPServerid on the same object, and the update and load below rely on
        // that id.
        Assert.True(server.FTPServerid > 0);

        server.Serverdisplayname = "Archive 2";
        server.ServerType = "L";
        Assert.Equal("FTP server updated", server.UpdateFTPServer());

        clsFTPServer loaded = new clsFTPServer();
        Assert.True(loaded.LoadFTPServer(server.FTPServerid));
        Assert.Equal(server.FTPServerid, loaded.FTPServerid);
        Assert.Equal(new object[] { "ftp.lanwriter.test", "burner", "s3cret", "Archive 2", "/incoming", "L", 0, "night copies", "S-1-5-21-7" },
            new object[] { loaded.Servername, loaded.Username, loaded.Serverpassword, loaded.Serverdisplayname, loaded.Serverdefaultdirectory,
                loaded.ServerType, loaded.ConnectionMode, loaded.Description, loaded.OwnerSecurityID });
        // No saved entry has id -1, so the load must report false rather than fill the object.
        Assert.False(new clsFTPServer().LoadFTPServer(-1));
    }
}
