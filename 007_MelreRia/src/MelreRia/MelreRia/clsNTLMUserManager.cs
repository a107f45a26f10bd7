/*
 * Creates a Windows user account through netapi32, but only when NetUserGetInfo cannot find an
 * account of that name. The public method reads its settings from a Hashtable of named entries. It
 * probes for the account, then turns the boolean entries into a flag word and a USER_INFO_3 record
 * for NetUserAdd. The private struct, constants and imports exist only to serve that path.
 */
using System;
using System.Collections;
using System.Runtime.InteropServices;
using ClsUtility.Generic.Utility;
using NativeProtection;


namespace MelreRia.MelreRia
{
    public class clsNTLMUserManager
    {
        /// <summary>
        /// Runs once, on first use of the class; both helpers guard themselves with static flags,
        /// so only the first class that calls them does any work.
        /// </summary>
        static clsNTLMUserManager()
        {
            ProtectionRuntime.ShowUnregisteredNotice();
            ProtectionRuntime.InitializeNativeLibrary();
        }
        #region USER_INFO_1008 Enumerations
        /// <summary>
        /// These are OR-ed into usri3_flags; 0x10000 needs more than 16 bits, so the field must
        /// stay an int.
        /// </summary>
        public enum UserCredentials
        {
            USR_CANT_CHANGE_PASSWORD = 0x0040,
            USR_PASSWD_NEVER_EXPIRES = 0x10000,
            USR_SCRIPT = 0x0001,
            USR_ACCOUNTDISABLE = 0x0002,
            USR_LOCKOUT = 0x0010
        }
        public enum UserMustChangePasswordAtNextLogin
        {
            USR_MUST_CHNGPWD_ATNEXTLOGON = 1,
            USR_CANNOT_CHNGPWD_ATNEXTLOGON = 0
        }
        #endregion

        #region netapi32
        /// <summary>
        /// Sequential layout passes fields by position, so their order and types must match the
        /// native level-3 record exactly; fields not set below go out as null or zero.
        /// </summary>
        [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Unicode)]
        private struct USER_INFO_3
        {
            public string usri3_name, usri3_password;
            public int usri3_password_age, usri3_priv;
            public string usri3_home_dir, usri3_comment;
            public int usri3_flags;
            public string usri3_script_path;
            public int usri3_auth_flags;
            public string usri3_full_name, usri3_usr_comment, usri3_parms, usri3_workstations;
            public int usri3_last_logon, usri3_last_logoff, usri3_acct_expires, usri3_max_storage, usri3_units_per_week;
            public IntPtr usri3_logon_hours;
            public int usri3_bad_pw_count, usri3_num_logons;
            public string usri3_logon_server;
            public int usri3_country_code, usri3_code_page, usri3_user_id, usri3_primary_group_id;
            public string usri3_profile, usri3_home_dir_drive;
            public int usri3_password_expired;
        }

        /// <summary>
        /// TIMEQ_FOREVER gives the account no expiry, and 0x201 (513) becomes every new account's
        /// primary group.
        /// </summary>
        private const int NERR_Success = 0, USER_PRIV_USER = 1, TIMEQ_FOREVER = -1, USER_MAXSTORAGE_UNLIMITED = -1, DOMAIN_GROUP_RID_USERS = 0x201;

        [DllImport("netapi32.dll", CharSet = CharSet.Unicode)]
        private static extern int NetUserGetInfo(string servername, string username, int level, out IntPtr bufptr);

        [DllImport("netapi32.dll", CharSet = CharSet.Unicode)]
        private static extern int NetUserAdd(string servername, int level, ref USER_INFO_3 buf, out int parm_err);

        [DllImport("netapi32.dll")]
        private static extern int NetApiBufferFree(IntPtr Buffer);
        #endregion

        /// <summary>
        /// Adds the account UserName (password encrypted by ClsCryptography) on the server of DomainName,
        /// with FullName, Description and the flags the table's settings name, unless it exists already.
        /// Returns 0 when the account exists or was added, else the netapi32 error code.
        /// </summary>
        public int AddUserToNTLMSAMDBIfUserDoesNotExist(Hashtable hInParams)
        {
            // String entries that are missing become null, but a missing flag entry makes its
            // (bool) unboxing below throw before NetUserAdd is reached.
            string server = (string)hInParams["DomainName"], userName = (string)hInParams["UserName"];
            IntPtr buffer;
            // Any failure code, not only user-not-found, falls through to the add attempt; on
            // success the API-allocated buffer must be released.
            if (NetUserGetInfo(server, userName, 0, out buffer) == NERR_Success)
            {
                NetApiBufferFree(buffer);
                return NERR_Success;
            }

            // USR_SCRIPT is the base bit on every account made here; for example,
            // cannot-change-password plus never-expires gives 0x0001 | 0x0040 | 0x10000 = 0x10041.
            int flags = (int)UserCredentials.USR_SCRIPT;
            if ((bool)hInParams["UserCannotChangePassword"]) flags |= (int)UserCredentials.USR_CANT_CHANGE_PASSWORD;
            if ((bool)hInParams["PasswordNeverExpires"]) flags |= (int)UserCredentials.USR_PASSWD_NEVER_EXPIRES;
            if ((bool)hInParams["UserAccountIsDisabled"]) flags |= (int)UserCredentials.USR_ACCOUNTDISABLE;
            if ((bool)hInParams["UserAccountLocked"]) flags |= (int)UserCredentials.USR_LOCKOUT;
            USER_INFO_3 user = new USER_INFO_3
            {
                usri3_name = userName,
                usri3_password = ClsCryptography.DecryptText((string)hInParams["Password"]),
                usri3_priv = USER_PRIV_USER,
                usri3_comment = (string)hInParams["Description"],
                usri3_full_name = (string)hInParams["FullName"],
                usri3_flags = flags,
                usri3_acct_expires = TIMEQ_FOREVER,
                usri3_max_storage = USER_MAXSTORAGE_UNLIMITED,
                usri3_primary_group_id = DOMAIN_GROUP_RID_USERS,
                usri3_password_expired = (int)((bool)hInParams["UserMustChangePasswordAtNextLogin"]
                    ? UserMustChangePasswordAtNextLogin.USR_MUST_CHNGPWD_ATNEXTLOGON
                    : UserMustChangePasswordAtNextLogin.USR_CANNOT_CHNGPWD_ATNEXTLOGON)
            };
            int parmErr;
            // Level 3 makes NetUserAdd read the struct as USER_INFO_3; its result code is returned
            // unchanged and parmErr is discarded.
            return NetUserAdd(server, 3, ref user, out parmErr);
        }
    }
}
