/*
 * Finds each disc recorder reported through COM, maps its device path to a drive letter, and saves
 * the writable drives in the registry. For every recorder, each logical drive's QueryDosDevice
 * target is compared with the recorder's path, and the joined list is written once the loop ends.
 */
using System;
using System.Runtime.InteropServices;
using System.IO;
namespace Interop_IMAPI
{
    internal class DiscRecorderDriveMapper
    {
        [DllImport("kernel32", CharSet = CharSet.Auto)]
        static extern int QueryDosDevice(
        [MarshalAs(UnmanagedType.LPTStr)]
        string lpDeviceName,
        [MarshalAs(UnmanagedType.LPTStr)]
        string lpTargetPath,
        int ucchMax);

        [STAThread()]
        public static void Main()
        {
            IDiscMaster master = null;
            IDiscRecorder recorder = null;
            IEnumDiscRecorders recorders = null;
            uint fetched;

            master = new DiscMaster() as IDiscMaster;
            master.Open();
            master.EnumDiscRecorders(out recorders);

            long recorderType = 0;
            string path = "";
            int length = 0;
            string deviceName = "";
            string writableDrives = "";

            // Next returns 1 (S_FALSE) once no recorder is left, which ends the loop.
            while (recorders.Next(1, out recorder, out fetched) != 1)
            {
                
                recorder.GetRecorderType(out recorderType);
                recorder.GetPath(out path);
                
                // Stays empty if no logical drive matches, in which case an empty entry still
                // joins the list.
                string drive = "";
                foreach (String s in System.IO.Directory.GetLogicalDrives())
                {
                    // Drops the trailing backslash, so "D:\" becomes "D:", the form QueryDosDevice
                    // takes.
                    deviceName = s.Substring(0, s.Length - 1);
                    string targetPath = new string('\0', 260);
                    length = QueryDosDevice(deviceName, targetPath, 260);
                    // Cuts the two trailing nulls counted in length, leaving the bare device path
                    // to compare with the recorder's path.
                    targetPath = targetPath.Substring(0,length-2);
                    if (targetPath.Equals(path))
                    {
                        drive = s;
                        break;
                    }
                }
                
                // Write-once (1) and rewritable (2) recorders are gathered; their drive letters are
                // joined with "|", e.g. "D:\|E:\".
                if (1 == recorderType || 2 == recorderType)
                    if(writableDrives != "")
                        writableDrives = writableDrives + "|" + drive;
                    else
                    writableDrives = drive;
                System.Console.WriteLine("RecorderType = {0} Drive {1}", recorderType, drive);
            }
            // Writes the list as the Drives value of HKLM\Software\LANWriter; the Drives subkey
            // created beside it stays empty.
            Microsoft.Win32.RegistryKey key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software",true);
            Microsoft.Win32.RegistryKey subKey = key.CreateSubKey("LANWriter");
            subKey.CreateSubKey("Drives");
            subKey.SetValue("Drives", writableDrives); 
        }
    }
}
