/*
 * Declares a non-generic enumerable type with no fields of its own.
 */
using System.DirectoryServices;
using System.Collections;

namespace ASPNet_App
{
	public class ADSIUsers : System.Collections.IEnumerable
	{
        public ADSIUsers()
		{
		}
		public IEnumerator GetEnumerator()
		{
			return null;
		}
	}
}
