/*
 * Declares an empty public class with no members or behavior.
 */
using Microsoft.Win32.SafeHandles;

namespace GetLWWritableDrives
{
	public class Class1
	{
	}
}
