/*
 * Converts 4-byte encoded BINARY_FLOAT column values held in the statement's shared row buffers
 * into .NET, Java and Oracle types. The constructors and init overloads set the type, clamp the
 * column size to the statement's maxFieldSize, and then call initForDataAccess, which fixes
 * byteLength as the per-row stride. getFloat does the only decoding: it locates a row's bytes by
 * columnIndex plus byteLength times the row number and undoes the sign-dependent byte encoding.
 * Every other getter checks the row's indicator and then builds its result from getFloat, from
 * getString, or from a raw copy of the bytes.
 */
using System;
using System.Runtime.CompilerServices;
using java.math;
using oracle.sql;

namespace oracle.jdbc.driver
{
	internal class BinaryFloatAccessor : Accessor
	{
		internal new const int MAXLENGTH = 4;

		internal BinaryFloatAccessor(OracleStatement stmt, int rowPrefetch, short formOfUse, int externalType, bool forAlwaysSettableDef)
		{
			int num = (int)formOfUse;
			bool usesSettableStream = forAlwaysSettableDef;
			// The value 100 is passed both as the defined column size and as the defined column
			// type.
			init(stmt, 100, 100, (short)num, usesSettableStream);
			initForDataAccess(externalType, rowPrefetch, null);
		}

		internal BinaryFloatAccessor(OracleStatement stmt, int definedColumnSize, bool forAlwaysUpdatableDef, int dbType, int dbForm, int defType, int outSizeMax, int maxCharSize, short formOfUse)
		{
			int num = (int)formOfUse;
			bool usesUpdatableStream = forAlwaysUpdatableDef;
			init(stmt, 100, 100, (short)num, false);
			initForDescribe(100, definedColumnSize, usesUpdatableStream, dbType, dbForm, defType, outSizeMax, maxCharSize, (short)num, null);
			// A positive maxFieldSize replaces the size when the size is 0 or larger. For example,
			// maxFieldSize 2 with definedColumnSize 4 gives 2, and initForDataAccess then sets
			// byteLength to 2.
			int maxFieldSize = stmt.maxFieldSize;
			if (maxFieldSize > 0)
			{
				if (definedColumnSize == 0 || maxFieldSize < definedColumnSize)
				{
					definedColumnSize = maxFieldSize;
				}
			}
			initForDataAccess(0, definedColumnSize, null);
		}

		internal virtual void init(OracleStatement stmt, int definedColumnSize, int definedColumnType, int columnSize, short formOfUse, int externalType)
		{
			int num = (int)formOfUse;
			init(stmt, definedColumnSize, definedColumnType, (short)num, false);
			initForDataAccess(externalType, columnSize, null);
		}

		internal virtual void init(OracleStatement stmt, int definedColumnSize, int definedColumnType, int dbType, bool forAlwaysUpdatableDef, int dbForm, int defType, int dbCharSize, int outSizeMax, int maxCharSize, short formOfUse)// throws SQLException
		{
			int num = (int)formOfUse;
			bool usesUpdatableStream = forAlwaysUpdatableDef;
			init(stmt, definedColumnSize, definedColumnType, (short)num, false);
			initForDescribe(definedColumnSize, dbType, usesUpdatableStream, dbForm, defType, dbCharSize, outSizeMax, maxCharSize, (short)num, null);
			int maxFieldSize = stmt.maxFieldSize;
			if (maxFieldSize > 0)
			{
				// The value that arrives as dbType is clamped here in the same way as in the
				// constructor and is then handed to initForDataAccess as the column size.
				if (dbType == 0 || maxFieldSize < dbType)
				{
					dbType = maxFieldSize;
				}
			}
			initForDataAccess(0, dbType, null);
		}

		internal override void initForDataAccess(int externalType, int columnSize, string param3)// throws SQLException
		{
			// An externalType of 0 keeps whatever external type is already set.
			if (externalType != 0)
			{
				base.externalType = externalType;
			}
			internalTypeMaxLength = 4;
			// The length is 4 unless columnSize is between 1 and 3. For example, 0 gives 4, 2
			// gives 2 and 10 gives 4. byteLength then equals this length and serves as the row
			// stride.
			if (columnSize > 0 && columnSize < internalTypeMaxLength)
			{
				internalTypeMaxLength = columnSize;
			}
			byteLength = internalTypeMaxLength;
		}

		internal override float getFloat(int rowNum)// throws SQLException
		{
			// Without row buffers there is nothing to read, so DatabaseError is called with code
			// 21.
			if (rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			// An indicator of -1 marks a null row, and this method returns 0f for it. The integral
			// and double getters therefore also yield 0 for null rows.
			if (rowSpaceIndicator[indicatorIndex + rowNum] == -1)
			{
				return 0f;
			}
			// The byte offset is computed as, for example, columnIndex 8 + byteLength 4 × row 3 =
			// 20. Four bytes are always read from that offset, whatever byteLength is.
			int num = columnIndex + byteLength * rowNum;
			int num2 = (int)(sbyte)rowSpaceByte[num];
			int num3 = (int)(sbyte)rowSpaceByte[num + 1];
			int num4 = (int)(sbyte)rowSpaceByte[num + 2];
			int num5 = (int)(sbyte)rowSpaceByte[num + 3];
			// A set top bit in the first byte marks a non-negative value: that bit is cleared and
			// the other bytes are kept. Otherwise all four bytes are inverted. For example, BF 80
			// 00 00 becomes 3F 80 00 00, which is 1.0f, and 40 7F FF FF becomes BF 80 00 00, which
			// is -1.0f.
			if ((sbyte)num2 < 0)
			{
				num2 = (int)((sbyte)num2 & 127);
				num3 &= 255;
				num4 &= 255;
				num5 &= 255;
			}
			else
			{
				num2 = (num2 ^ -1) & 255;
				num3 = (num3 ^ -1) & 255;
				num4 = (num4 ^ -1) & 255;
				num5 = (num5 ^ -1) & 255;
			}
			// The bytes are joined big-endian into the IEEE bit pattern.
			int value = num2 << 24 | num3 << 16 | num4 << 8 | num5;
			return java.lang.Float.intBitsToFloat(value);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual BINARY_FLOAT getBINARY_FLOAT(int rowNum)// throws SQLException
		{
			BINARY_FLOAT result = null;
			if (rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (rowSpaceIndicator[indicatorIndex + rowNum] != -1)
			{
				// The byte count comes from the row's length slot rather than from byteLength. The
				// bytes are copied into a new array, so the returned value does not share the row
				// buffer.
				int num = rowSpaceIndicator[lengthIndex + rowNum];
				int num2 = columnIndex + byteLength * rowNum;
				byte[] array = new byte[num];
				Array.Copy(rowSpaceByte, num2, array, 0, num);
				result = new BINARY_FLOAT(array);
			}
			return result;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override string getString(int rowNum)// throws SQLException
		{
			if (rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (rowSpaceIndicator[indicatorIndex + rowNum] != -1)
			{
				// The text is Java's Float.toString form of the decoded value. getBigInteger and
				// getBigDecimal parse this string.
				return java.lang.Float.toString(getFloat(rowNum));
			}
			return null;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override object getObject(int rowNum)// throws SQLException
		{
			if (rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (rowSpaceIndicator[indicatorIndex + rowNum] != -1)
			{
				float num = (float)getFloat(rowNum);
				return new java.lang.Float(num);
			}
			return null;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override object getObject(int rowNum, java.util.Map map)// throws SQLException
		{
			if (rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (rowSpaceIndicator[indicatorIndex + rowNum] != -1)
			{
				float num = (float)getFloat(rowNum);
				return new java.lang.Float(num);
			}
			return null;
		}

		internal override Datum getOracleObject(int rowNum)// throws SQLException
		{
			// Null rows give null here, because getBINARY_FLOAT leaves its result null.
			return getBINARY_FLOAT(rowNum);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override NUMBER getNUMBER(int rowNum)// throws SQLException
		{
			if (rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (rowSpaceIndicator[indicatorIndex + rowNum] != -1)
			{
				float num = (float)getFloat(rowNum);
				return new NUMBER(num);
			}
			return null;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual BigInteger getBigInteger(int rowNum)// throws SQLException
		{
			if (rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (rowSpaceIndicator[indicatorIndex + rowNum] != -1)
			{
				string val = getString(rowNum);
				// toBigInteger drops the fraction, so the string "2.5" yields 2.
				BigInteger result = new BigDecimal(val).toBigInteger();
				return result;
			}
			return null;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override BigDecimal getBigDecimal(int rowNum)// throws SQLException
		{
			if (rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (rowSpaceIndicator[indicatorIndex + rowNum] != -1)
			{
				string val = getString(rowNum);
				BigDecimal result = new BigDecimal(val);
				return result;
			}
			return null;
		}

		internal override byte getByte(int rowNum)// throws SQLException
		{
			// The float is truncated toward zero to an int, and the byte cast then keeps the low 8
			// bits. For example, 300.7f gives 300 and then 44.
			return (byte)(int)getFloat(rowNum);
		}

		internal override short getShort(int rowNum)// throws SQLException
		{
			return (short)getFloat(rowNum);
		}

		internal override int getInt(int rowNum)// throws SQLException
		{
			return (int)getFloat(rowNum);
		}

		internal override long getLong(int rowNum)// throws SQLException
		{
			return (long)getFloat(rowNum);
		}

		internal override double getDouble(int rowNum)// throws SQLException
		{
			return (double)getFloat(rowNum);
		}
	}
}
