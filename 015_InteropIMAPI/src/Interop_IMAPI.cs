/*
 * Declares the COM recorder and recorder-enumerator interfaces the mapper uses to read each
 * recorder's type and device path. Method order mirrors the vtable, so entries cannot be reordered
 * or removed.
 */
using System;
using System.Runtime.InteropServices;
namespace Interop_IMAPI
{

    [ComImport]
    [Guid("85AC9776-CA88-4cf2-894E-09598C078A41"),
    InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    internal interface IDiscRecorder
    {
        void Init(IntPtr pbyUniqueID, UInt32 nulIDSize, UInt32 nulDriveNumber);
        void GetRecorderGUID(IntPtr pbyUniqueID, UInt32 ulBufferSize, out UInt32 pulReturnSizeRequired);
        /// <summary>
        /// Types 1 (write-once) and 2 (rewritable) are the values the mapper treats as writable.
        /// </summary>
        void GetRecorderType(out Int64 fTypeCode);
        void GetDisplayNames(
            [MarshalAs(UnmanagedType.BStr)] ref String pbstrVenderID,
            [MarshalAs(UnmanagedType.BStr)] ref String pbstrProductID,
            [MarshalAs(UnmanagedType.BStr)] ref String pbstrRevision);
        void GetBasePnPID([MarshalAs(UnmanagedType.BStr)] out String pbstrBasePnPID);
        /// <summary>
        /// Returns the device path as a BSTR; the mapper matches it exactly against QueryDosDevice
        /// targets.
        /// </summary>
        void GetPath([Out, MarshalAs(UnmanagedType.BStr)] out String pbstrPath);
        void GetRecorderProperties(out IntPtr ppPropStg);
        void SetRecorderProperties(IntPtr pPropStg);
        void GetRecorderState(out UInt32 pulDevStateFlags);
        void OpenExclusive();
        void QueryMediaType(out UInt32 fMediaType, out UInt32 fMediaFlags);
        /// <summary>
        /// PreserveSig hands back the raw HRESULT instead of throwing, so callers must check the
        /// returned value themselves.
        /// </summary>
        [PreserveSig()]
        Int32 QueryMediaInfo(
        out Byte pbSessions,
        out Byte pbLastTrack,
        out UInt32 ulStartAddress,
        out UInt32 ulNextWritable,
        out UInt32 ulFreeBlocks);
        void Eject();
        void Erase(Boolean bFullErase);
        void Close();
    }


    [ComImport]
    [InterfaceType(ComInterfaceType.InterfaceIsIUnknown),
    Guid("9B1921E1-54AC-11d3-9144-00104BA11C5E")]
    internal interface IEnumDiscRecorders
    {
        /// <summary>
        /// Returns the HRESULT rather than throwing, so the end of the sequence (1, S_FALSE) can be
        /// tested in a loop; cRecorders is the number requested.
        /// </summary>
        [PreserveSig()]
        Int32 Next(
        UInt32 cRecorders,
        out IDiscRecorder ppRecorder,
        out UInt32 pcFetched);
        void Skip(UInt32 cRecorders);
        void Reset();
        void Clone(out IEnumDiscRecorders ppEnum);
    }
}
