/*
 * Rowid binder whose type code 104 and byte length 130 come from the static init, which
 * T4CRowidCopyingBinder also calls.
 */
using System.Runtime.CompilerServices;
namespace oracle.jdbc.driver
{
	internal class T4CRowidBinder:RowidBinder
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal T4CRowidBinder():base()
		{
			// Every instance points at the one static copying binder instead of creating its own.
			theRowidCopyingBinder = OraclePreparedStatementReadOnly.theStaticT4CRowidCopyingBinder;
			init(this);
		}
		
		internal static void  init(Binder binder)
		{
			binder.type = 104;
			binder.bytelen = 130;
		}
	}
}
