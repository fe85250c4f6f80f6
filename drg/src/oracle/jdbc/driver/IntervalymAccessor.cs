/*
 * Reads year-month interval values out of a statement's shared row buffers, with one slot of at
 * most 5 bytes per row. Both constructors call init and then initForDataAccess, which sets
 * byteLength, the stride between rows. Each getter checks the row's null indicator, then copies
 * that row's bytes into a new oracle.sql.INTERVALYM; the object getters return that value
 * directly.
 */
using System;
using oracle;
using oracle.jdbc;
using oracle.jdbc.driver;
using oracle.jdbc.util;

namespace oracle.jdbc.driver
{
	internal class IntervalymAccessor : Accessor
	{
		internal const int maxLength = 5;

		/// <exception cref="java.sql.SQLException">java.sql.SQLException</exception>
		internal override void initForDataAccess(int externalType, int clientDefinedLength, String encoding)
		{
			// Zero keeps the external type that init already set.
			if (externalType != 0)
			{
				base.externalType = externalType;
			}
			internalTypeMaxLength = 5;
			// A client length can only shrink the 5-byte slot: 3 gives 3, while 0 or 10 gives 5.
			if (clientDefinedLength > 0 && clientDefinedLength < internalTypeMaxLength)
			{
				internalTypeMaxLength = clientDefinedLength;
			}
			byteLength = internalTypeMaxLength;
		}

		/// <exception cref="java.sql.SQLException">java.sql.SQLException</exception>
		internal override oracle.sql.INTERVALYM getINTERVALYM(int rowIndex)
		{
			oracle.sql.INTERVALYM result = null;
			if (rowSpaceIndicator == null)
			{
				// Row buffers are not allocated yet; raises SQL error 21 instead of returning
				// null.
				DatabaseError.throwSqlException(21);
			}
			if (rowSpaceIndicator[indicatorIndex + rowIndex] != -1)
			{
				// Example: with columnIndex 100, byteLength 5 and row 2, the offset is 110; the
				// number of bytes copied comes from the row's length slot, not from byteLength.
				int offset = (columnIndex + (byteLength * rowIndex));
				int length = rowSpaceIndicator[lengthIndex + rowIndex];
				byte[] intervalymBytes = new byte[length];
				Array.Copy(rowSpaceByte, offset, intervalymBytes, 0, length);
				result = new oracle.sql.INTERVALYM(intervalymBytes);
			}
			return result;
		}

		/// <exception cref="java.sql.SQLException">java.sql.SQLException</exception>
		internal IntervalymAccessor(OracleStatement stmt, int internalType, short form, int jdbcType, bool nullable)
			: base()
		{
			init(stmt, 182, 182, form, nullable);
			// internalType is passed on as the client-defined length.
			initForDataAccess(jdbcType, internalType, null);
		}

		/// <exception cref="java.sql.SQLException">java.sql.SQLException</exception>
		internal IntervalymAccessor(OracleStatement stmt, int defineType, bool nullable, int cn, int csfrm, int charset, int maxLen, int precision, short form)
			: base()
		{
			init(stmt, 182, 182, form, false);
			initForDescribe(182, defineType, nullable, cn, csfrm, charset, maxLen, precision, form, null);
			initForDataAccess(0, defineType, null);
		}

		/// <exception cref="java.sql.SQLException">java.sql.SQLException</exception>
		internal override string getString(int rowIndex)
		{
			string str = null;
			if (rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (rowSpaceIndicator[indicatorIndex + rowIndex] != -1)
			{
				int offset = (columnIndex + (byteLength * rowIndex));
				int length = rowSpaceIndicator[lengthIndex + rowIndex];
				byte[] intervalymBytes = new byte[length];
				Array.Copy(rowSpaceByte, offset, intervalymBytes, 0, length);
				str = (new oracle.sql.INTERVALYM(intervalymBytes)).toString();
			}
			return str;
		}

		/// <exception cref="java.sql.SQLException">java.sql.SQLException</exception>
		internal override Object getObject(int rowIndex)
		{
			return getINTERVALYM(rowIndex);
		}

		/// <exception cref="java.sql.SQLException">java.sql.SQLException</exception>
		internal override oracle.sql.Datum getOracleObject(int rowIndex)
		{
			return getINTERVALYM(rowIndex);
		}

		/// <exception cref="java.sql.SQLException">java.sql.SQLException</exception>
		internal override Object getObject(int rowIndex, java.util.Map map)
		{
			// The type map is ignored; the result is the same as getObject(rowIndex).
			return getINTERVALYM(rowIndex);
		}
	}
}
