/*
 * Supplies the once-only startup helpers that other classes' static constructors call, plus two
 * small string utilities. Three static flags make ShowUnregisteredNotice, LoadNativeLibrary and
 * InitializeNativeLibrary each run their body at most once, because each flag is set before the
 * work starts, even if that work then fails. InitializeNativeLibrary finds this assembly among the
 * process's loaded modules and passes its path and base address to native calls. If none of those
 * calls can be found, it shows a message and exits the application.
 */
using System;
using System.Diagnostics;
using System.Text;
using System.Windows.Forms;

namespace NativeProtection
{
	internal partial class ProtectionRuntime
	{
		internal static void LoadNativeLibrary()
		{
			if (!libraryLoaded)
			{
				libraryLoaded = true;
				f(typeof(ProtectionRuntime).Assembly.Location);
			}
		}

		internal static void Reserved(bool flag)
		{
		}

		/// <summary>
		/// Maps each character to 255 minus its low byte, so 'A' (65) becomes 190; applying it
		/// twice restores characters below 256 only.
		/// </summary>
		internal static string InvertChars(string plainText)
		{
			string strOut = "";
			int x;
			for (x = 0;x < (plainText.Length);x++)
			{
				strOut += (char)(255 - (byte)(plainText[x]));
			}
			return strOut;
		}

		/// <summary>
		/// Decodes the bytes as UTF-16 little-endian; malformed Base64 throws FormatException.
		/// </summary>
		internal static string DecodeUnicodeBase64(string base64EncodedText)
		{
			byte[] tmpArr = Convert.FromBase64String(base64EncodedText);

            string strResult =  Encoding.Unicode.GetString(tmpArr, 0, tmpArr.Length);

			return strResult;
		}

		private static bool noticeShown = false;
		private static bool libraryLoaded = false;
		private static bool nativeInitialized = false;

		internal static void ShowUnregisteredNotice()
		{
            // don't execute more than once
            if (!noticeShown)
            {
                noticeShown = true;

                // Any exception from showing the box is swallowed, so class initialization
                // continues.
                try
                {
                    MessageBox.Show("This assembly is protected by an unregistered version of \".NET Reactor\". Copyright @ Eziriz, www.eziriz.com", "Lock System");
                }
                catch
                {
                }
            }
		}

		internal static int GetDefaultValue()
		{
			return 0;
		}

		internal static object GetNullObject()
		{
			return null;
		}

		internal static void Noop()
		{
		}

		internal static void InitializeNativeLibrary()
		{
            if (!nativeInitialized)
            {
                nativeInitialized = true;
                string location = typeof(ProtectionRuntime).Assembly.Location.ToString();
                int pBaseAddress = 0;
                Process process = Process.GetCurrentProcess();
                int index;
                for (index = 0; (index < process.Modules.Count);index++)
                {
                    try
                    {
                        // This is an exact, case-sensitive path match; if no module matches, no
                        // native call is made.
                        if ((process.Modules[index].FileName.ToString() == location.ToString()))
                        {
                            pBaseAddress = process.Modules[index].BaseAddress.ToInt32();
                            bool loaded;
                            bool loadedFallback;
                            try
                            {
                                // If ABjXpQPua throws DllNotFoundException, e is called with the
                                // same path and base address; the user is told and the application
                                // exits only if both throw.
                                loaded = ABjXpQPua(location, pBaseAddress);
                            }
                            catch (DllNotFoundException)
                            {
                                try
                                {
                                    loadedFallback = e(location, pBaseAddress);
                                }
                                catch (DllNotFoundException)
                                {
                                    try
                                    {
                                        MessageBox.Show("Can\'t find native library!  Please install the  native library to your local directory or to your system(32) directory.", "\'MelreRia_nat.dll\' not found!");
                                        Application.Exit();
                                        Application.DoEvents();
                                    }
                                    catch
                                    {
                                    }
                                }
                            }
                            // Stops at the first matching module, whatever the calls returned.
                            break;
                        }
                    }
                    catch (DllNotFoundException)
                    {
                    }
                }
            }
		}
	}
}
