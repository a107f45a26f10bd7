/*
 * Moves clsFTPServer objects to and from the ftp_server table through Npgsql. Each public call
 * opens its own connection from configuration, runs one parameterised statement and disposes the
 * connection before returning. Insert and Update share Write, which binds every column from the
 * object plus the id and copies back any id the statement returns. Load reads the same column list
 * in the same order.
 */
using CreateCD_BL.CCDBase;
using System.Windows.Forms;
using System.Configuration;
using System.Data.Common;
using Npgsql;

namespace CreateCD_BL.CCDDao
{
    /// <summary>
    /// Keeps FTP server entries in table ftp_server of the application's database (connection
    /// string "LANwriter"; schema in 011_LANwriter/db/schema.sql).
    /// </summary>
    public class clsFTPServerDao
    {
        /// <summary>
        /// This order fixes both the SET tuple in Update and the reader positions 0 to 8 in Load;
        /// reordering it without changing those indexes would load values into the wrong
        /// properties.
        /// </summary>
        private const string Columns = "server_name, user_name, server_password, display_name, default_directory, server_type, connection_mode, description, owner_security_id";

        /// <summary>
        /// A missing "LANwriter" entry gives a null from ConnectionStrings and so a
        /// NullReferenceException, and an unreachable server throws from Open; the caller owns and
        /// must dispose the returned connection.
        /// </summary>
        private static NpgsqlConnection Open()
        {
            NpgsqlConnection connection = new NpgsqlConnection(ConfigurationManager.ConnectionStrings["LANwriter"].ConnectionString);
            connection.Open();
            return connection;
        }

        public string Insert(clsFTPServer server)
        {
            // RETURNING makes the new key the scalar result, which Write stores in FTPServerid.
            return Write("INSERT INTO ftp_server (" + Columns + ") VALUES (@server_name, @user_name, @server_password, @display_name, @default_directory, @server_type, @connection_mode, @description, @owner_security_id) RETURNING ftp_server_id", server, "FTP server added");
        }

        public string Update(clsFTPServer server)
        {
            // With no RETURNING, ExecuteScalar yields null, so FTPServerid is left as it was. When
            // no row has that id, nothing changes and the "updated" message is still returned.
            return Write("UPDATE ftp_server SET (" + Columns + ") = (@server_name, @user_name, @server_password, @display_name, @default_directory, @server_type, @connection_mode, @description, @owner_security_id) WHERE ftp_server_id = @id", server, "FTP server updated");
        }

        /// <summary>
        /// Runs an insert or an update with the entry's values, and takes the id that an insert
        /// returns. A database error sets clsGeneral.LWSQLError and gives its message.
        /// </summary>
        private static string Write(string sql, clsFTPServer server, string done)
        {
            try
            {
                using (NpgsqlConnection connection = Open())
                using (NpgsqlCommand command = new NpgsqlCommand(sql, connection))
                {
                    // Bound for both statements so one binding list serves Insert and Update; only
                    // the update text refers to @id.
                    command.Parameters.AddWithValue("id", server.FTPServerid);
                    command.Parameters.AddWithValue("server_name", server.Servername);
                    command.Parameters.AddWithValue("user_name", server.Username);
                    command.Parameters.AddWithValue("server_password", server.Serverpassword);
                    command.Parameters.AddWithValue("display_name", server.Serverdisplayname);
                    command.Parameters.AddWithValue("default_directory", server.Serverdefaultdirectory);
                    command.Parameters.AddWithValue("server_type", server.ServerType);
                    command.Parameters.AddWithValue("connection_mode", server.ConnectionMode);
                    command.Parameters.AddWithValue("description", server.Description);
                    command.Parameters.AddWithValue("owner_security_id", server.OwnerSecurityID);
                    // The (long) cast unboxes, so it needs ftp_server_id to arrive as a 64-bit
                    // integer; any other type throws InvalidCastException, which the DbException
                    // handler below does not catch.
                    object id = command.ExecuteScalar();
                    if (id != null)
                        server.FTPServerid = (long)id;
                }
                return done;
            }
            catch (DbException ex)
            {
                // The flag is static and only set to true here, so a caller who wants to know
                // whether this call failed must clear it beforehand.
                clsGeneral.LWSQLError = true;
                return ex.Message;
            }
        }

        /// <summary>
        /// Unlike Write there is no catch, so connection and query errors reach the caller. A
        /// missing row returns false and leaves the object untouched; a NULL in any column makes
        /// GetString or GetInt32 throw.
        /// </summary>
        public bool Load(long id, clsFTPServer server)
        {
            using (NpgsqlConnection connection = Open())
            using (NpgsqlCommand command = new NpgsqlCommand("SELECT " + Columns + " FROM ftp_server WHERE ftp_server_id = @id", connection))
            {
                command.Parameters.AddWithValue("id", id);
                using (DbDataReader reader = command.ExecuteReader())
                {
                    if (!reader.Read())
                        return false;
                    // Copied from the argument, because Columns does not include ftp_server_id.
                    server.FTPServerid = id;
                    server.Servername = reader.GetString(0);
                    server.Username = reader.GetString(1);
                    server.Serverpassword = reader.GetString(2);
                    server.Serverdisplayname = reader.GetString(3);
                    server.Serverdefaultdirectory = reader.GetString(4);
                    server.ServerType = reader.GetString(5);
                    server.ConnectionMode = reader.GetInt32(6);
                    server.Description = reader.GetString(7);
                    server.OwnerSecurityID = reader.GetString(8);
                    return true;
                }
            }
        }
    }
}
