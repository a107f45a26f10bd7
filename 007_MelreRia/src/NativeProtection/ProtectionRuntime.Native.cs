using System.Runtime.InteropServices;

namespace NativeProtection
{
	internal partial class ProtectionRuntime
	{
		// Entry points of the protection's native library, which is not shipped here.
		[DllImport("MelreRia_nat.dll", CharSet = CharSet.Unicode)]
		private static extern void f(string location);

		[DllImport("MelreRia_nat.dll", CharSet = CharSet.Unicode)]
		private static extern bool ABjXpQPua(string location, int baseAddress);

		[DllImport("MelreRia_nat.dll", CharSet = CharSet.Unicode)]
		private static extern bool e(string location, int baseAddress);
	}
}
