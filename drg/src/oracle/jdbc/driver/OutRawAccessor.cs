/*
 * Sets up a raw out-parameter accessor and reads one row's bytes from the shared row buffers. Each
 * row's data occupies byteLength bytes starting at columnIndex, and its length and null indicator
 * sit in rowSpaceIndicator.
 */
namespace oracle.jdbc.driver
{
	internal class OutRawAccessor : RawCommonAccessor
	{
		internal OutRawAccessor(OracleStatement paramOracleStatement, int paramInt1, short paramShort, int paramInt2)
		{
			base.init(paramOracleStatement, 23, 23, paramShort, true);
			initForDataAccess(paramInt2, paramInt1, null);
		}

		internal override void initForDataAccess(int paramType, int paramInt, string paramString)
		{
			if (paramType != 0)
				this.externalType = paramType;
			if (statement.connection.getVersionNumber() >= 8000)
			{
				internalTypeMaxLength = 32767;
			}
			else
			{
				internalTypeMaxLength = 32767;
			}
			// A positive requested length can only lower internalTypeMaxLength, never raise it.
			if (paramInt > 0)
				if (paramInt < internalTypeMaxLength)
					internalTypeMaxLength = paramInt;
			byteLength = internalTypeMaxLength;
		}

		internal override byte[] getBytes(int paramInt)
		{
			byte[] arrayOfByte = null;
			if (rowSpaceIndicator == null)
				DatabaseError.throwSqlException(21);
			// An indicator of -1 makes this return a null array.
			if (rowSpaceIndicator[(indicatorIndex + paramInt)] != -1)
			{
				int i = rowSpaceIndicator[(lengthIndex + paramInt)];
				// Rows are laid out back to back. For example, with byteLength 100, row 3 starts
				// at columnIndex + 300.
				int j = columnIndex + byteLength * paramInt;
				arrayOfByte = new byte[i];
				java.lang.System.arraycopy(rowSpaceByte, j, arrayOfByte, 0, i);
			}
			return arrayOfByte;
		}

		internal const int MAXLENGTH_NEW = 32767;

		internal const int MAXLENGTH_OLD = 32767;
	}
}
