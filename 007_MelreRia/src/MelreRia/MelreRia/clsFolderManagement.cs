/*
 * Holds three named folder permission values as an enum; the static constructor runs the notice
 * and native initialization helpers before the class is first used.
 */
using NativeProtection;

namespace MelreRia.MelreRia
{
    public class clsFolderManagement
    {
        static clsFolderManagement()
        {
            ProtectionRuntime.ShowUnregisteredNotice();
            ProtectionRuntime.InitializeNativeLibrary();
        }
        public enum FolderPermissions
        {
            PERMISSION_FULL = 2032127,
            PERMISSION_CHANGE = 1245631,
            PERMISSION_READ = 1179817
        }
    }
}
