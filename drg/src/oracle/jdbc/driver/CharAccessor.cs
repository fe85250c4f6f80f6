/*
 * Character accessor: both constructors pass fixed type codes and a 255 limit for older servers.
 * The newer-server limit is 2000, or MAX_NB_CHAR_PLSQL when the statement's sqlKind is 1.
 */
namespace oracle.jdbc.driver
{
	internal class CharAccessor : CharCommonAccessor
	{
		internal CharAccessor(OracleStatement oracleStatement, int maxLength, short form, int externalType, bool forBind)
		{
			int maxLengthNewer = 2000;
			// With sqlKind 1, the newer-server limit becomes 32512 characters instead of 2000.
			if (oracleStatement.sqlKind == 1)
			{
				maxLengthNewer = MAX_NB_CHAR_PLSQL;
			}
			this.init(oracleStatement, 96, 9, maxLength, form, externalType, forBind, maxLengthNewer, 255);
		}

		internal CharAccessor(OracleStatement oracleStatement, int maxLength, bool nullable, int flags, int precision, int scale, int contFlag, int total, short form)
		{
			int maxLengthNewer = 2000;
			if (oracleStatement.sqlKind == 1)
			{
				maxLengthNewer = MAX_NB_CHAR_PLSQL;
			}
			this.init(oracleStatement, 96, 9, maxLength, nullable, flags, precision, scale, contFlag, total, form, maxLengthNewer, 255);
		}
	}
}
