/*
 * Sets up a raw column accessor whose length limit depends on the server version, and reads one
 * row's bytes from the shared row buffers. Each row slot is two bytes wider than the data limit,
 * and getBytes skips those two leading bytes.
 */
namespace oracle.jdbc.driver
{
	internal class RawAccessor : RawCommonAccessor
	{
		internal RawAccessor(OracleStatement paramOracleStatement, int paramInt1, short paramShort, int paramInt2, bool paramBoolean)
		{
			base.init(paramOracleStatement, 23, 15, paramShort, paramBoolean);
			initForDataAccess(paramInt2, paramInt1, null);
		}

		internal override void initForDataAccess(int paramType, int paramInt, string paramString)
		{
			if (paramType != 0)
				this.externalType = paramType;
			// Version numbers of 8000 and above get the 2000-byte limit, and lower ones get 255.
			if (statement.connection.getVersionNumber() >= 8000)
			{
				internalTypeMaxLength = MAXLENGTH_NEW;
			}
			else
			{
				internalTypeMaxLength = MAXLENGTH_OLD;
			}
			if (paramInt > 0)
				if (paramInt < internalTypeMaxLength)
					internalTypeMaxLength = paramInt;
			// Each slot reserves two extra bytes ahead of the data, which getBytes skips.
			byteLength = (internalTypeMaxLength + 2);
		}

		internal RawAccessor(OracleStatement paramOracleStatement, int paramInt1, bool paramBoolean, int paramInt2, int paramInt3, int paramInt4, int paramInt5, int paramInt6, short paramShort)
		{
			base.init(paramOracleStatement, 23, 15, paramShort, false);
			initForDescribe(23, paramInt1, paramBoolean, paramInt2, paramInt3, paramInt4, paramInt5, paramInt6, paramShort, null);
			// A positive maxFieldSize replaces a described length of 0 and caps any larger
			// described length.
			int i = paramOracleStatement.maxFieldSize;
			if (i > 0)
				if (paramInt1 == 0 || i < paramInt1)
					paramInt1 = i;
			initForDataAccess(0, paramInt1, null);
		}

		internal override byte[] getBytes(int paramInt)
		{
			byte[] arrayOfByte = null;
			if (rowSpaceIndicator == null)
				DatabaseError.throwSqlException(21);
			if (rowSpaceIndicator[(indicatorIndex + paramInt)] != -1)
			{
				int i = rowSpaceIndicator[(lengthIndex + paramInt)];
				int j = columnIndex + byteLength * paramInt;
				arrayOfByte = new byte[i];
				// The data follows the two leading bytes. For example, with byteLength 2002, row 1
				// is copied from columnIndex + 2004.
				java.lang.System.arraycopy(rowSpaceByte, j + 2, arrayOfByte, 0, i);
			}
			return arrayOfByte;
		}

		internal const int MAXLENGTH_NEW = 2000;

		internal const int MAXLENGTH_OLD = 255;
	}
}
