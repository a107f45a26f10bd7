/*
 * Declares COM interop bindings for disc recording: IDiscMaster hands out an IEnumDiscRecorders
 * through EnumDiscRecorders, whose Next yields IDiscRecorder objects that can be set as the active
 * recorder, queried for names, paths, state and media, or ejected and erased. Class1 adds an empty
 * entry point and a private binding to the kernel32 QueryDosDevice function.
 */
using System;
using System.Windows.Forms;
using System.Runtime.InteropServices;

namespace Interop_IMAPI
{
	public class Class1
	{
		/// <summary>
		/// Main has an empty body, so running this assembly only starts a thread marked as a
		/// single-threaded apartment.
		/// </summary>
		[STAThread]
		public static void Main(){}

		/// <summary>
		/// QueryDosDevice writes the mapping for deviceName into targetPath, up to maxLength
		/// characters, and returns the count stored or zero on failure; CharSet.Auto selects the
		/// Unicode entry point on current Windows.
		/// </summary>
		[global::System.Runtime.InteropServices.DllImport("kernel32", EntryPoint = "QueryDosDevice", CharSet = global::System.Runtime.InteropServices.CharSet.Auto)]
		private static extern int QueryDosDevice([global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.LPTStr)] string deviceName, [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.LPTStr)] string targetPath, int maxLength);
	}

	/// <summary>
	/// These interfaces derive straight from IUnknown, so member order must match the native
	/// vtable; inserting or reordering a method sends every later call to the wrong slot. Methods
	/// without PreserveSig throw on a failing HRESULT.
	/// </summary>
	[ComImport, Guid("520CCA62-51A5-11D3-9144-00104BA11C5E"),
	 InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
	interface IDiscMaster
	{
		void Open();
		void EnumDiscMasterFormats(out IntPtr ppEnum);
		void GetActiveDiscMasterFormat(ref Guid lpiid);
		void SetActiveDiscMasterFormat(ref Guid riid, out IntPtr ppUnk);
		/// Return Type: void
		///pEnumDiscRecorders: IEnumDiscRecorders**
		void EnumDiscRecorders(out IEnumDiscRecorders ppEnum);
		void GetActiveDiscRecorder(out IDiscRecorder ppRecorder);
		void SetActiveDiscRecorder(IDiscRecorder pRecorder);
		
		void ClearFormatContext();
		void ProgressAdvise(IntPtr pEvents, IntPtr pvCookie);
		void ProgressUnadvise(IntPtr vCookie);
		void RecordDisc(bool bSimulate, bool bEjectAfterBurn);
		void Close();

	}

	[ComImport,
	 Guid("85AC9776-CA88-4cf2-894E-09598C078A41"),
	 InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
	interface IDiscRecorder
	{
		void Init(IntPtr pbyUniqueID, uint nulIDSize, uint nulDriveNumber);
		/// <summary>
		/// The caller owns the ID buffer and passes its size; the size actually needed comes back
		/// through pulReturnSizeRequired.
		/// </summary>
		void GetRecorderGUID(IntPtr pbyUniqueID, uint ulBufferSize, out uint pulReturnSizeRequired);
		void GetRecorderType(out long fTypeCode);
		void GetDisplayNames([MarshalAs(UnmanagedType.BStr)] ref string pbstrVenderID, [MarshalAs(UnmanagedType.BStr)] ref string pbstrProductID, [MarshalAs(UnmanagedType.BStr)] ref string pbstrRevision);
		void GetBasePnPID([MarshalAs(UnmanagedType.BStr)] out string pbstrBasePnPID);
		void GetPath([Out, MarshalAs(UnmanagedType.BStr)] out string pbstrPath);
		/// Return Type: void
		///ppPropStg: IPropertyStorage**
		void GetRecorderProperties(out IntPtr ppPropStg);
		/// Return Type: void
		///pPropStg: IPropertyStorage*
		void SetRecorderProperties(IntPtr pPropStg);
		/// Return Type: void
		///pulDevStateFlags: ULONG*
		void GetRecorderState(out uint pulDevStateFlags);
		void OpenExclusive();
		void QueryMediaType(out uint fMediaType, out uint fMediaFlags);
		/// Return Type: HRESULT->int
		///pbSessions: BYTE*
		///pbLastTrack: BYTE*
		///ulStartAddress: ULONG*
		///ulNextWritable: ULONG*
		///ulFreeBlocks: ULONG*
		[PreserveSig]
		int QueryMediaInfo([Out] out byte pbSessions, [Out] out byte pbLastTrack, [Out] out uint ulStartAddress, [Out] out uint ulNextWritable, [Out] out uint ulFreeBlocks);
		void Eject();
		/// Return Type: void
		///bFullErase: boolean
		void Erase(bool bFullErase);
		void Close();
	}

	/// <summary>
	/// Next returns one recorder through a single out parameter, so cRecorders should be 1.
	/// PreserveSig means the end of the enumeration comes back as a nonzero success code instead of
	/// an exception, so callers loop only while it returns 0.
	/// </summary>
	[ComImport, Guid("9B1921E1-54AC-11d3-9144-00104BA11C5E"),
	 InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
	interface IEnumDiscRecorders
	{
		/// Return Type: HRESULT->int
		///cRecorders: ULONG->unsigned int
		///ppRecorder: IDiscRecorder**
		///pcFetched: ULONG*
		[PreserveSig]
		int Next(uint cRecorders, out IDiscRecorder ppRecorder, out uint pcFetched);
		/// Return Type: void
		///cRecorders: ULONG->unsigned int
		void Skip(uint cRecorders);
		/// Return Type: void
		void Reset();

		/// Return Type: void
		///ppEnum: IEnumDiscRecorders**
		void Clone(out IEnumDiscRecorders ppEnum);
	}
}
