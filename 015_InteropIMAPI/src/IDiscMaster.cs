/*
 * Declares the COM disc master interface used to open a session, enumerate recorders and record
 * discs. Methods must stay in this order because they map to the interface's vtable slots, and
 * failing HRESULTs surface as exceptions.
 */
using System;
using System.Runtime.InteropServices;
namespace Interop_IMAPI
{
    [ComImport,
    Guid("520CCA62-51A5-11D3-9144-00104BA11C5E"),
    InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    internal interface IDiscMaster
    {
        void Open();
        void EnumDiscMasterFormats(out IntPtr ppEnum);
        void GetActiveDiscMasterFormat(ref Guid lpiid);
        void SetActiveDiscMasterFormat(ref Guid riid, out IntPtr ppUnk);
        void EnumDiscRecorders(out IEnumDiscRecorders ppEnum);
        void GetActiveDiscRecorder(out IDiscRecorder ppRecorder);
        void SetActiveDiscRecorder(IDiscRecorder pRecorder);
        void ClearFormatContext();
        void ProgressAdvise(IntPtr pEvents, IntPtr pvCookie);
        void ProgressUnadvise(IntPtr vCookie);
        void RecordDisc(bool bSimulate, bool bEjectAfterBurn);
        void Close();
    }
}
