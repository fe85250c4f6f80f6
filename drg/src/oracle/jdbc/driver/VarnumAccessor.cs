/*
 * Builds a varnum accessor through NumberCommonAccessor's init methods, in the same way as
 * NumberAccessor.
 */
namespace oracle.jdbc.driver
{
	internal class VarnumAccessor : NumberCommonAccessor
	{
		internal VarnumAccessor(OracleStatement paramOracleStatement, int paramInt1, short paramShort, int paramInt2, bool paramBoolean)
		{
			base.init(paramOracleStatement, paramInt1, paramShort, paramInt2, paramBoolean);
		}

		internal VarnumAccessor(OracleStatement paramOracleStatement, int paramInt1, bool paramBoolean, int paramInt2, int paramInt3, int paramInt4, int paramInt5, int paramInt6, short paramShort)
		{
			// Passes 6 in the slot where NumberAccessor passes 2, and forwards every other
			// argument unchanged.
			base.init(paramOracleStatement, 6, paramInt1, paramBoolean, paramInt2, paramInt3, paramInt4, paramInt5, paramInt6, paramShort);
		}
	}
}
