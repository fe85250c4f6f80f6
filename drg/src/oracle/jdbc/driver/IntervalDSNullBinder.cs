/*
 * Binds a null value: bind writes only a -1 indicator, and copyingBinder returns this binder
 * itself.
 */
namespace oracle.jdbc.driver
{
	/// <summary>
	/// Summary description for IntervalDSNullBinder.
	/// </summary>
	sealed class IntervalDSNullBinder:IntervalDSBinder
	{
		[IKVM.Attributes.LineNumberTable(new byte[]{ 0xD0, 0x40, 0x1F, 0x66 })]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal IntervalDSNullBinder()
		{
		}

		[IKVM.Attributes.LineNumberTable(new byte[]{ 0xD0, 0x40, 0x28, 0x66 })]
		internal override void  bind(OraclePreparedStatement the_statement, int indicatorIndex, 
			int lengthIndex, int columnIndex, byte[] rowSpaceByte, 
			char[] rowSpaceChar, short[] rowSpaceIndicator, int charLengthOffset, 
			int lengthOffset, int indicatorOffset, int position, 
			int valueOffset, int rowsSoFar, bool outBind)
		{
			// Only the indicator slot at rowsSoFar is written; the byte buffer and length slot are
			// left as they were.
			rowSpaceIndicator[rowsSoFar] = -1;
		}

		internal override Binder copyingBinder()
		{
			// Returns itself rather than the shared copying binder inherited from
			// IntervalDSBinder, so a copy of this binding still writes a null.
			return this;
		}
	}
}
