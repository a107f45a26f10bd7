using NativeProtection;


namespace MelreRia.MelreRia
{
    public class clsNTLMUserManager
    {
        /// <summary>
        /// Same one-time startup as clsFolderManagement. The shared flags keep it from running
        /// twice.
        /// </summary>
        static clsNTLMUserManager()
        {
            ProtectionRuntime.ShowUnregisteredNotice();
            ProtectionRuntime.InitializeNativeLibrary();
        }
        #region USER_INFO_1008 Enumerations
        public enum UserCredentials
        {
            /// <summary>
            /// Bit flags that can be combined with bitwise OR.
            /// </summary>
            USR_CANT_CHANGE_PASSWORD = 0x0040,
            USR_PASSWD_NEVER_EXPIRES = 0x10000
        }
        public enum UserMustChangePasswordAtNextLogin
        {
            /// <summary>
            /// Plain 1 or 0 value, not a bit flag.
            /// </summary>
            USR_MUST_CHNGPWD_ATNEXTLOGON = 1,
            USR_CANNOT_CHNGPWD_ATNEXTLOGON = 0
        }
        #endregion
    }
}
