/*
 * Gives a bound column type 183 and a byte length of 11, and hands out one shared copying binder
 * taken from OraclePreparedStatementReadOnly.
 */
namespace oracle.jdbc.driver
{
	/// <summary>
	/// Summary description for IntervalDSBinder.
	/// </summary>
	class IntervalDSBinder:DatumBinder
	{		
		/// <summary>
		/// Set in the constructor to the static instance, so every IntervalDSBinder returns the
		/// same copying binder.
		/// </summary>
		internal Binder theIntervalDSCopyingBinder;

		[IKVM.Attributes.LineNumberTable(new byte[]{ 0xD0, 0x40, 2, 0x6B, 0x68 })]
		internal static void init(Binder binder)
		{
			// Shared with IntervalDSCopyingBinder so both binders report the same type and byte
			// length.
			binder.type = 183;
			binder.bytelen = 11;
		}

		[IKVM.Attributes.LineNumberTable(new byte[]{ 0xD0, 0x40, 7, 0xE8, 0x36, 0xEB, 0x4B, 0x66 })]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal IntervalDSBinder()
		{
			theIntervalDSCopyingBinder = OraclePreparedStatementReadOnly.theStaticIntervalDSCopyingBinder;
			init(this);
		}

		internal override Binder copyingBinder()
		{
			return theIntervalDSCopyingBinder;
		}
	}
}
