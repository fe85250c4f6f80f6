/*
 * Reads TIMESTAMP column values from a statement's row buffer. Row i's value starts at columnIndex
 * + byteLength * i, and its length comes from rowSpaceIndicator. Slots hold at most 11 bytes,
 * fewer when a smaller positive internal length is given. getTIMESTAMP copies the bytes into
 * oracle.sql.TIMESTAMP, and getString formats the fields straight from the buffer. getObject picks
 * between getTIMESTAMP and the inherited getTimestamp by externalType and the connection's
 * j2ee13Compliant flag, and getOracleObject and the map overload of getObject reuse these.
 */
namespace oracle.jdbc.driver
{
	
	
	internal class TimestampAccessor : DateTimeCommonAccessor
	{
		/// <exception cref="SQLException"></exception>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[IKVM.Attributes.LineNumberTable(new byte[]{159, 136, 134, 104, 115, 106})]
		[IKVM.Attributes.Throws(new string[]{"java.sql.SQLException"})]
		internal TimestampAccessor(OracleStatement stmt, int row, short arrayIndex, int forceEnabledSet, bool define)
		{
			init(stmt, 180, 180, (short) arrayIndex, define);
			initForDataAccess(forceEnabledSet, row, null);
		}
		
		//@Override
		/// <exception cref="SQLException"></exception>
		internal override void  initForDataAccess(int conversion, int internalByteLen, System.String columnName)
		{
			if (conversion != 0)
				externalType = conversion;
			
			// Eleven bytes is the largest value; a positive internalByteLen below that lowers it,
			// so 7 gives byteLength 7 and 0 keeps 11.
			internalTypeMaxLength = 11;
			
			if (internalByteLen > 0 && internalByteLen < internalTypeMaxLength)
				internalTypeMaxLength = internalByteLen;
			
			byteLength = internalTypeMaxLength;
		}
		
		/// <exception cref="SQLException"></exception>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[IKVM.Attributes.LineNumberTable(new byte[]{118, 130, 232, 69, 231, 71, 146, 112, 112, 103, 111, 167})]
		internal override oracle.sql.TIMESTAMP getTIMESTAMP(int i)
		{
			oracle.sql.TIMESTAMP ts = null;
			
			if (rowSpaceIndicator == null)
				oracle.jdbc.driver.DatabaseError.throwSqlException(21);
			
			if (rowSpaceIndicator[indicatorIndex + i] != - 1)
			{
				int len = rowSpaceIndicator[lengthIndex + i];
				// Unlike the ROWID layout, the value starts right at the slot start, with no
				// leading bytes skipped.
				int offset = columnIndex + byteLength * i;
				byte[] bytes = new byte[len];
				
				// len may be under 11, and the TIMESTAMP is built from just those bytes.
				System.Array.Copy((System.Array)rowSpaceByte, offset, (System.Array) bytes, (int) 0, (int) len);
				
				ts = new oracle.sql.TIMESTAMP(bytes);
			}
			
			return ts;
		}
		
		//@Override
		/// <exception cref="SQLException"></exception>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[IKVM.Attributes.LineNumberTable(new byte[]{53, 130, 232, 69, 231, 70, 146, 136, 178, 202, 234, 69, 177, 234, 69, 134, 226, 72})]
		internal override System.Object getObject(int i)
		{
			System.Object timestampValue = null;
			
			if (rowSpaceIndicator == null)
				oracle.jdbc.driver.DatabaseError.throwSqlException(21);
			
			if (rowSpaceIndicator[indicatorIndex + i] != - 1)
			{
				// With no requested conversion the connection flag decides: j2ee13Compliant yields
				// the getTimestamp result, otherwise an oracle.sql.TIMESTAMP.
				if (((int) externalType) == 0)
				{
					if (statement.connection.j2ee13Compliant)
					{
						timestampValue = getTimestamp(i);
					}
					else 
					{
						timestampValue = getTIMESTAMP(i);
					}
				}
				else if (((int) externalType) == oracle.jdbc.OracleTypes.TIMESTAMP)
				{
					return getTimestamp(i);
				}
				else
				{
					// Any other externalType is rejected with error 4 instead of being converted.
					oracle.jdbc.driver.DatabaseError.throwSqlException(4);
				}
			}
			
			return timestampValue;
		}
		
		/// <exception cref="SQLException"></exception>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[IKVM.Attributes.LineNumberTable(new byte[]{8, 130, 232, 69, 231, 71, 149, 112, 112, 191, 0, 131, 133, 169, 255, 160, 70, 75})]
		internal override System.String getString(int i)
		{
			System.String stringValue = null;
			
			if (rowSpaceIndicator == null)
				oracle.jdbc.driver.DatabaseError.throwSqlException(21);
			
			if (rowSpaceIndicator[indicatorIndex + i] != - 1)
			{
				// Compute the column offset in our row
				int len = rowSpaceIndicator[lengthIndex + i];
				int offset = columnIndex + byteLength * i;
				
				// Fetch Year
				// convert to base 100
				int year = ((int) rowSpaceByte[0 + offset] - 100) * 100 + ((int) rowSpaceByte[1 + offset] - 100);
				
				// Check if nanosecond is zero
				int nanos = 0;
				// Only an 11-byte value carries fractional seconds; shorter values report nanos as
				// 0.
				if (len == 11)
					nanos = oracleNanos(offset);
				
				// Month and day bytes are printed as stored, while hour, minute and second bytes
				// have 1 subtracted; the text reads year-month-day.hour.minute. second. nanos with
				// no zero padding.
				stringValue = year + "-" + ((int) (sbyte) rowSpaceByte[2 + offset]) + "-" + ((int) (sbyte) rowSpaceByte[3 + offset]) + "." + (((int) (sbyte) rowSpaceByte[4 + offset]) - 1) + "." + (((int) (sbyte) rowSpaceByte[5 + offset]) - 1) + ". " + (((int) (sbyte) rowSpaceByte[6 + offset]) - 1) + ". " + nanos;
			}
			
			return stringValue;
		}
		
		//@Override
		/// <exception cref="SQLException"></exception>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[IKVM.Attributes.LineNumberTable((ushort) 156)]
		internal override oracle.sql.Datum getOracleObject(int i)
		{
			return getTIMESTAMP(i);
		}
		
		//@Override
		/// <exception cref="SQLException"></exception>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[IKVM.Attributes.LineNumberTable((ushort) 162)]
		internal override System.Object getObject(int i, java.util.Map map)
		{
			// The map is not consulted; the result depends only on externalType and the connection
			// flag.
			return getObject(i);
		}
		
		/// <exception cref="SQLException"></exception>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[IKVM.Attributes.LineNumberTable(new byte[]{159, 134, 134, 104, 115, 153, 105})]
		internal TimestampAccessor(OracleStatement stmt, int describeType, bool isNullable, int maxLength, int cacheMaxLength, int formOfUse, int internalOtype, int csfrm, short arrayIndex)
		{
			init(stmt, 180, 180, (short) arrayIndex, false);
			initForDescribe(180, describeType, isNullable, maxLength, cacheMaxLength, formOfUse, internalOtype, csfrm, (short) arrayIndex, (System.String) null);
			// describeType goes in as internalByteLen, so it can only lower the slot size below
			// 11, as in initForDataAccess.
			initForDataAccess(0, describeType, (System.String) null);
		}
	}
}
