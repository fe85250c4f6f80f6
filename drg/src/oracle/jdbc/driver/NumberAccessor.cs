/*
 * Builds a number accessor through NumberCommonAccessor's init methods. The first constructor
 * passes its arguments straight through, and the second one inserts 2 ahead of its describe
 * arguments.
 */
namespace oracle.jdbc.driver
{
	internal class NumberAccessor : NumberCommonAccessor
	{
		internal NumberAccessor(OracleStatement paramOracleStatement, int paramInt1, short paramShort, int paramInt2, bool paramBoolean)
		{
			base.init(paramOracleStatement, paramInt1, paramShort, paramInt2, paramBoolean);
		}

		internal NumberAccessor(OracleStatement paramOracleStatement, int paramInt1, bool paramBoolean, int paramInt2, int paramInt3, int paramInt4, int paramInt5, int paramInt6, short paramShort)
		{
			// Same argument order as VarnumAccessor's second constructor, which passes 6 in this
			// slot instead of 2.
			base.init(paramOracleStatement, 2, paramInt1, paramBoolean, paramInt2, paramInt3, paramInt4, paramInt5, paramInt6, paramShort);
		}
	}
}
