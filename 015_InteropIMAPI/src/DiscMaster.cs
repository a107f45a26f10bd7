using System.Runtime.InteropServices;
namespace Interop_IMAPI
{
    /// <summary>
    /// IMAPI's MSDiscMasterObj coclass: new creates the COM object, which is then cast to IDiscMaster.
    /// </summary>
    [ComImport,
    Guid("520CCA63-51A5-11D3-9144-00104BA11C5E"),
    ClassInterface(ClassInterfaceType.None)]
    internal class DiscMaster
    {
    }
}
