/*
 * Builds a varchar accessor through CharCommonAccessor's init methods. It passes a limit of 4000,
 * or MAX_NB_CHAR_PLSQL when the statement's sqlKind is 1, together with 2000.
 */
namespace oracle.jdbc.driver
{
	internal class VarcharAccessor : CharCommonAccessor
	{
		internal VarcharAccessor(OracleStatement paramOracleStatement, int paramInt1, short paramShort, int paramInt2, bool paramBoolean)
		{
			int i = 4000;
			if (paramOracleStatement.sqlKind == 1)
				i = MAX_NB_CHAR_PLSQL;
			base.init(paramOracleStatement, 1, 9, paramInt1, paramShort, paramInt2, paramBoolean, i, 2000);
		}

		internal VarcharAccessor(OracleStatement paramOracleStatement, int paramInt1, bool paramBoolean, int paramInt2, int paramInt3, int paramInt4, int paramInt5, int paramInt6, short paramShort)
		{
			int i = 4000;
			if (paramOracleStatement.sqlKind == 1)
				i = MAX_NB_CHAR_PLSQL;
			base.init(paramOracleStatement, 1, 9, paramInt1, paramBoolean, paramInt2, paramInt3, paramInt4, paramInt5, paramInt6, paramShort, i, 2000);
		}
	}
}
