/*
 * Reads character column values from the statement's shared rowSpaceChar buffer and turns them
 * into strings, numbers, dates, streams, bytes or CHAR objects. An init overload must run first:
 * it stores the newer and older length limits and calls initForDataAccess, which sets
 * internalTypeMaxLength and the per-row slot width charLength. setOffsets then claims this
 * column's region of the buffer. Each getter checks rowSpaceIndicator and treats -1 as SQL NULL.
 * Most typed getters parse the trimmed result of getString.
 */
using System;

namespace oracle.jdbc.driver
{
	internal abstract class CharCommonAccessor : Accessor
	{
		internal override void initForDataAccess(int type, int maxLength, string typeName)
		{
			if (type != 0)
			{
				this.externalType = type;
			}
			// The server version decides which limit applies: 8000 or higher uses
			// internalMaxLengthNewer, anything lower uses internalMaxLengthOlder.
			if (this.statement.connection.getVersionNumber() >= 8000)
			{
				this.internalTypeMaxLength = this.internalMaxLengthNewer;
			}
			else
			{
				this.internalTypeMaxLength = this.internalMaxLengthOlder;
			}
			// A positive maxLength can only shrink the limit. With a limit of 2000, maxLength 100
			// gives 100, while 0 or 5000 keeps 2000.
			if (maxLength > 0 && maxLength < this.internalTypeMaxLength)
			{
				this.internalTypeMaxLength = maxLength;
			}
			// Each row slot holds one header char followed by the data chars, so a limit of 100
			// gives a slot of 101 chars.
			this.charLength = this.internalTypeMaxLength + 1;
		}

		internal override string getString(int row)
		{
			string text = null;
			// Row data must be bound before any read. Otherwise error 21 is reported through
			// DatabaseError.
			if (this.rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (this.rowSpaceIndicator[this.indicatorIndex + row] != -1)
			{
				// Row slots lie back to back from columnIndex. Row 2 with charLength 101 starts at
				// columnIndex + 202.
				int offset = this.columnIndex + this.charLength * row;
				// The header char holds twice the character count. A header of 10 means 5 chars,
				// and the count is capped at internalTypeMaxLength.
				int length = (int)this.rowSpaceChar[offset] >> 1;
				if (length > this.internalTypeMaxLength)
				{
					length = this.internalTypeMaxLength;
				}
				text = new string(this.rowSpaceChar, offset + 1, length);
			}
			return text;
		}

		internal override java.math.BigDecimal getBigDecimal(int row)
		{
			java.math.BigDecimal result = null;
			if (this.rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (this.rowSpaceIndicator[this.indicatorIndex + row] != -1)
			{
				try
				{
					string text = this.getString(row);
					if (text != null)
					{
						// Surrounding whitespace is trimmed before parsing. A text that is not a
						// number is reported as error 59.
						result = new java.math.BigDecimal(text.Trim());
					}
				}
				catch (java.lang.NumberFormatException)
				{
					DatabaseError.throwSqlException(59);
				}
			}
			return result;
		}

		internal override oracle.sql.CHAR getCHAR(int row)
		{
			byte[] bytes = this.getBytes(row);
			// A NULL value and a value that converts to zero bytes both give null rather than an
			// empty CHAR.
			if (bytes == null || bytes.Length == 0)
			{
				return null;
			}
			oracle.sql.CharacterSet charSet;
			// formOfUse 2 picks the connection's NCHAR character set, and every other value picks
			// the CHAR set.
			if (this.formOfUse == 2)
			{
				charSet = this.statement.connection.conversion.getDriverNCharSetObj();
			}
			else
			{
				charSet = this.statement.connection.conversion.getDriverCharSetObj();
			}
			return new oracle.sql.CHAR(bytes, charSet);
		}

		internal override byte[] getBytes(int row)
		{
			byte[] array = null;
			if (this.rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (this.rowSpaceIndicator[this.indicatorIndex + row] != -1)
			{
				int offset = this.columnIndex + this.charLength * row;
				int length = (int)this.rowSpaceChar[offset] >> 1;
				if (length > this.internalTypeMaxLength)
				{
					length = this.internalTypeMaxLength;
				}
				DBConversion conversion = this.statement.connection.conversion;
				// The scratch buffer allows six bytes per char. The result is then copied into an
				// array of exactly the converted count, so 3 chars needing 4 bytes return 4 bytes.
				byte[] buffer = new byte[length * 6];
				int count;
				if (this.formOfUse != 2)
				{
					count = conversion.javaCharsToCHARBytes(this.rowSpaceChar, offset + 1, buffer, 0, length);
				}
				else
				{
					count = conversion.javaCharsToNCHARBytes(this.rowSpaceChar, offset + 1, buffer, 0, length);
				}
				array = new byte[count];
				Array.Copy(buffer, 0, array, 0, count);
			}
			return array;
		}

		internal CharCommonAccessor()
		{
		}

		internal override void setOffsets(int rows)
		{
			// Claims rows * charLength chars starting at the statement's current cursor and moves
			// the cursor past them. With a cursor at 0, 10 rows and charLength 101, this column
			// gets 0 and the next one starts at 1010. Columns therefore take their offsets in call
			// order.
			this.columnIndex = this.statement.defineCharSubRange;
			this.statement.defineCharSubRange = this.columnIndex + rows * this.charLength;
		}

		internal virtual void init(OracleStatement oracleStatement, int internalType, int databaseType, int maxLength, short form, int type, bool forBind, int maxLengthNewer, int maxLengthOlder)
		{
			if (forBind)
			{
				// For binds, every internal type other than 23 is replaced by 1.
				if (internalType != 23)
				{
					internalType = 1;
				}
				// A bind length of -1, or one below maxFieldSize, is raised to maxFieldSize before
				// the limits are applied.
				if (maxLength == -1 || maxLength < oracleStatement.maxFieldSize)
				{
					maxLength = oracleStatement.maxFieldSize;
				}
			}
			this.init(oracleStatement, internalType, databaseType, form, forBind);
			if (forBind && oracleStatement.connection.defaultNChar)
			{
				this.formOfUse = 2;
			}
			this.internalMaxLengthNewer = maxLengthNewer;
			this.internalMaxLengthOlder = maxLengthOlder;
			// The limits must be stored before this call because initForDataAccess reads them.
			this.initForDataAccess(type, maxLength, null);
		}

		internal virtual void init(OracleStatement oracleStatement, int internalType, int databaseType, int maxLength, bool nullable, int flags, int precision, int scale, int contFlag, int total, short form, int maxLengthNewer, int maxLengthOlder)
		{
			this.init(oracleStatement, internalType, databaseType, form, false);
			this.initForDescribe(internalType, maxLength, nullable, flags, precision, scale, contFlag, total, form, null);
			int maxFieldSize = oracleStatement.maxFieldSize;
			// A nonzero maxFieldSize caps the described length. maxFieldSize 50 with a described
			// length of 200 gives 50.
			if (maxFieldSize != 0 && maxFieldSize <= maxLength)
			{
				maxLength = maxFieldSize;
			}
			this.internalMaxLengthNewer = maxLengthNewer;
			this.internalMaxLengthOlder = maxLengthOlder;
			// Type 0 leaves externalType as set by the earlier init calls.
			this.initForDataAccess(0, maxLength, null);
		}

		internal override int getInt(int row)
		{
			int result = 0;
			if (this.rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (this.rowSpaceIndicator[this.indicatorIndex + row] != -1)
			{
				try
				{
					// A NULL value returns 0. A non-numeric or out-of-range text is reported as
					// error 59, and the same holds for the other integer and floating getters.
					result = java.lang.Integer.parseInt(this.getString(row).Trim());
				}
				catch (java.lang.NumberFormatException)
				{
					DatabaseError.throwSqlException(59);
				}
			}
			return result;
		}

		internal override bool getBoolean(int row)
		{
			java.math.BigDecimal bigDecimal = this.getBigDecimal(row);
			// Any nonzero numeric value is true. NULL and zero are false, and a non-numeric text
			// fails in getBigDecimal.
			return bigDecimal != null && bigDecimal.signum() != 0;
		}

		internal override short getShort(int row)
		{
			int result = 0;
			if (this.rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (this.rowSpaceIndicator[this.indicatorIndex + row] != -1)
			{
				try
				{
					result = (int)java.lang.Short.parseShort(this.getString(row).Trim());
				}
				catch (java.lang.NumberFormatException)
				{
					DatabaseError.throwSqlException(59);
				}
			}
			return (short)result;
		}

		internal override byte getByte(int row)
		{
			int result = 0;
			if (this.rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (this.rowSpaceIndicator[this.indicatorIndex + row] != -1)
			{
				try
				{
					result = (int)((sbyte)java.lang.Byte.parseByte(this.getString(row).Trim()));
				}
				catch (java.lang.NumberFormatException)
				{
					DatabaseError.throwSqlException(59);
				}
			}
			return (byte)result;
		}

		internal override long getLong(int row)
		{
			long result = 0L;
			if (this.rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (this.rowSpaceIndicator[this.indicatorIndex + row] != -1)
			{
				try
				{
					result = java.lang.Long.parseLong(this.getString(row).Trim());
				}
				catch (java.lang.NumberFormatException)
				{
					DatabaseError.throwSqlException(59);
				}
			}
			return result;
		}

		internal override float getFloat(int row)
		{
			float result = 0f;
			if (this.rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (this.rowSpaceIndicator[this.indicatorIndex + row] != -1)
			{
				try
				{
					result = java.lang.Float.parseFloat(this.getString(row).Trim());
				}
				catch (java.lang.NumberFormatException)
				{
					DatabaseError.throwSqlException(59);
				}
			}
			return result;
		}

		internal override double getDouble(int row)
		{
			double result = 0.0;
			if (this.rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (this.rowSpaceIndicator[this.indicatorIndex + row] != -1)
			{
				try
				{
					result = java.lang.Double.parseDouble(this.getString(row).Trim());
				}
				catch (java.lang.NumberFormatException)
				{
					DatabaseError.throwSqlException(59);
				}
			}
			return result;
		}

		internal override java.math.BigDecimal getBigDecimal(int row, int scale)
		{
			java.math.BigDecimal bigDecimal = this.getBigDecimal(row);
			if (bigDecimal != null)
			{
				// Rescales with rounding mode 6. A NULL value stays null.
				bigDecimal = bigDecimal.setScale(scale, 6);
			}
			return bigDecimal;
		}

		internal override java.sql.Date getDate(int row)
		{
			java.sql.Date result = null;
			if (this.rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (this.rowSpaceIndicator[this.indicatorIndex + row] != -1)
			{
				// Parse failures from valueOf are not caught here, so they reach the caller
				// unchanged. The same holds for getTime and getTimestamp.
				result = java.sql.Date.valueOf(this.getString(row).Trim());
			}
			return result;
		}

		internal override java.sql.Time getTime(int row)
		{
			java.sql.Time result = null;
			if (this.rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (this.rowSpaceIndicator[this.indicatorIndex + row] != -1)
			{
				result = java.sql.Time.valueOf(this.getString(row).Trim());
			}
			return result;
		}

		internal override java.sql.Timestamp getTimestamp(int row)
		{
			java.sql.Timestamp result = null;
			if (this.rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (this.rowSpaceIndicator[this.indicatorIndex + row] != -1)
			{
				result = java.sql.Timestamp.valueOf(this.getString(row).Trim());
			}
			return result;
		}

		internal override java.io.InputStream getAsciiStream(int row)
		{
			java.io.InputStream result = null;
			if (this.rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (this.rowSpaceIndicator[this.indicatorIndex + row] != -1)
			{
				int offset = this.columnIndex + this.charLength * row;
				int length = (int)this.rowSpaceChar[offset] >> 1;
				if (length > this.internalTypeMaxLength)
				{
					length = this.internalTypeMaxLength;
				}
				PhysicalConnection physicalConnection = this.statement.connection;
				// The char count is passed with stream kind 10, while getUnicodeStream passes
				// twice the count with kind 11.
				result = physicalConnection.conversion.CharsToStream(this.rowSpaceChar, offset + 1, length, 10);
			}
			return result;
		}

		internal override java.io.InputStream getUnicodeStream(int row)
		{
			java.io.InputStream result = null;
			if (this.rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (this.rowSpaceIndicator[this.indicatorIndex + row] != -1)
			{
				int offset = this.columnIndex + this.charLength * row;
				int length = (int)this.rowSpaceChar[offset] >> 1;
				if (length > this.internalTypeMaxLength)
				{
					length = this.internalTypeMaxLength;
				}
				PhysicalConnection physicalConnection = this.statement.connection;
				// The length is doubled before it is passed, so 5 chars are passed as 10.
				result = physicalConnection.conversion.CharsToStream(this.rowSpaceChar, offset + 1, length << 1, 11);
			}
			return result;
		}

		internal override java.io.Reader getCharacterStream(int row)
		{
			java.io.CharArrayReader result = null;
			if (this.rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (this.rowSpaceIndicator[this.indicatorIndex + row] != -1)
			{
				int offset = this.columnIndex + this.charLength * row;
				int length = (int)this.rowSpaceChar[offset] >> 1;
				if (length > this.internalTypeMaxLength)
				{
					length = this.internalTypeMaxLength;
				}
				// The reader works directly on the shared buffer over this row's chars.
				result = new java.io.CharArrayReader(this.rowSpaceChar, offset + 1, length);
			}
			return result;
		}

		internal override java.io.InputStream getBinaryStream(int row)
		{
			java.io.ByteArrayInputStream result = null;
			if (this.rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (this.rowSpaceIndicator[this.indicatorIndex + row] != -1)
			{
				int offset = this.columnIndex + this.charLength * row;
				int length = (int)this.rowSpaceChar[offset] >> 1;
				if (length > this.internalTypeMaxLength)
				{
					length = this.internalTypeMaxLength;
				}
				DBConversion conversion = this.statement.connection.conversion;
				// Converts like getBytes but skips the exact-size copy: the stream covers only the
				// first count bytes of the scratch array.
				byte[] array = new byte[length * 6];
				int count;
				if (this.formOfUse != 2)
				{
					count = conversion.javaCharsToCHARBytes(this.rowSpaceChar, offset + 1, array, 0, length);
				}
				else
				{
					count = conversion.javaCharsToNCHARBytes(this.rowSpaceChar, offset + 1, array, 0, length);
				}
				result = new java.io.ByteArrayInputStream(array, 0, count);
			}
			return result;
		}

		internal override object getObject(int row)
		{
			// Both getObject overloads return the string form, and the type map is ignored.
			return this.getString(row);
		}

		internal override object getObject(int row, java.util.Map map)
		{
			return this.getString(row);
		}

		internal override oracle.sql.Datum getOracleObject(int row)
		{
			return this.getCHAR(row);
		}

		internal override java.net.URL getURL(int row)
		{
			java.net.URL result = null;
			if (this.rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (this.rowSpaceIndicator[this.indicatorIndex + row] != -1)
			{
				try
				{
					// The raw, untrimmed text is parsed. A malformed URL is reported as error 136.
					result = new java.net.URL(this.getString(row));
				}
				catch (java.net.MalformedURLException)
				{
					DatabaseError.throwSqlException(136);
				}
			}
			return result;
		}

		/// <summary>
		/// Length limit used when the server version number is 8000 or higher.
		/// </summary>
		internal int internalMaxLengthNewer;

		/// <summary>
		/// Length limit used for servers whose version number is below 8000.
		/// </summary>
		internal int internalMaxLengthOlder;

		internal const int MAX_NB_CHAR_PLSQL = 32512;
	}
}
