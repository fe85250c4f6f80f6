/*
 * Copying counterpart of T4CRowidBinder, reusing its init so both carry type 104 and byte length
 * 130.
 */
using System.Runtime.CompilerServices;
namespace oracle.jdbc.driver
{
sealed internal class T4CRowidCopyingBinder:RowidCopyingBinder
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal T4CRowidCopyingBinder():base()
		{
			T4CRowidBinder.init(this);
		}
	}
}
