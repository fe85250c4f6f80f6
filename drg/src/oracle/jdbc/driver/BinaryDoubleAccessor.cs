/*
 * Reads binary double column values out of a statement's shared row buffers and converts them to
 * the JDBC types callers ask for. Each value sits at columnIndex + byteLength * row in
 * rowSpaceByte, and a per-row entry in rowSpaceIndicator marks SQL NULL with -1. getDouble decodes
 * the eight stored bytes back into a double, and the other getters build on it. The exceptions are
 * getBINARY_DOUBLE and getOracleObject, which hand out a raw copy of the bytes. The constructors
 * and init overloads set the external type and byteLength through initForDataAccess, and every
 * getter's offsets depend on that byteLength.
 */
namespace oracle.jdbc.driver
{
	using System;
	using IKVM.Attributes;

	using SQLException = java.sql.SQLException;
	using BinaryDouble = oracle.sql.BINARY_DOUBLE;

	internal class BinaryDoubleAccessor : Accessor
	{
		/// <summary>
		/// Width in bytes of one encoded double, matching the eight bytes getDouble reads.
		/// </summary>
		internal const int MAXLENGTH = 8;

		[ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		})]
		override internal void initForDataAccess(int paramInt1, int paramInt2, string paramString)
		{
			// A zero external type keeps whatever type the accessor already has; only a nonzero
			// value replaces it.
			if (paramInt1 != 0)
			{
				this.externalType = paramInt1;
			}
			this.internalTypeMaxLength = 8;
			// A requested length from 1 to 7 shrinks the slot; zero, negative or anything 8 or
			// above keeps 8. For example 4 gives byteLength 4, while 0 or 22 gives 8.
			if (paramInt2 > 0 && paramInt2 < this.internalTypeMaxLength)
			{
				this.internalTypeMaxLength = paramInt2;
			}
			this.byteLength = this.internalTypeMaxLength;
		}

		[ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(new byte[] {
			(byte)62, (byte)232, (byte)69, (byte)231, (byte)70, (byte)114, (byte)134, (byte)112, (byte)105, (byte)107, 
			(byte)107, (byte)108, (byte)108, (byte)108, (byte)108, (byte)140, (byte)137, (byte)101, (byte)104, (byte)104, 
			(byte)106, (byte)106, (byte)106, (byte)106, (byte)207, (byte)106, (byte)106, (byte)106, (byte)108, (byte)108, 
			(byte)108, (byte)108, (byte)172, (byte)114, (byte)117, (byte)147
		})]
		override internal double getDouble(int paramInt)
		{
			// Without row buffers there is nothing to read, so this raises error 21 through
			// DatabaseError.
			if (this.rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			// A NULL row yields 0.0, so a NULL and a stored zero give the same result from this
			// method.
			if (this.rowSpaceIndicator[this.indicatorIndex + paramInt] == -1)
			{
				return 0.0f;
			}
			// Row offset: with columnIndex 100 and byteLength 8, row 3 starts at byte 124.
			int i = this.columnIndex + this.byteLength * paramInt;
			int j = this.rowSpaceByte[i];
			int k = this.rowSpaceByte[i + 1];
			int l = this.rowSpaceByte[i + 2];
			int i1 = this.rowSpaceByte[i + 3];
			int i2 = this.rowSpaceByte[i + 4];
			int i3 = this.rowSpaceByte[i + 5];
			int i4 = this.rowSpaceByte[i + 6];
			int i5 = this.rowSpaceByte[i + 7];
			// A set top bit marks a value whose sign bit was clear, so dropping that bit restores
			// the IEEE bits; the masks with 255 undo any sign extension from widening a byte to an
			// int.
			if ((j & 128) != 0)
			{
				j &= 127;
				k &= 255;
				l &= 255;
				i1 &= 255;
				i2 &= 255;
				i3 &= 255;
				i4 &= 255;
				i5 &= 255;
			}
			else
			{
				// A clear top bit marks a negative value whose bytes were all inverted; inverting
				// again restores them, so stored 40 0F FF FF FF FF FF FF becomes BF F0 00 00 00 00
				// 00 00, which is -1.0.
				j = (j ^ -1) & 255;
				k = (k ^ -1) & 255;
				l = (l ^ -1) & 255;
				i1 = (i1 ^ -1) & 255;
				i2 = (i2 ^ -1) & 255;
				i3 = (i3 ^ -1) & 255;
				i4 = (i4 ^ -1) & 255;
				i5 = (i5 ^ -1) & 255;
			}
			// The bytes are big-endian: the first four form the high word and the last four the
			// low word.
			int i6 = j << 24 | k << 16 | l << 8 | i1;
			int i7 = i2 << 24 | i3 << 16 | i4 << 8 | i5;
			// The low word is masked to 32 bits so its sign extension cannot overwrite the high
			// word.
			long l1 = (long)i6 << 32 | (long)i7 & 4294967295L;
			return BitConverter.Int64BitsToDouble(l1);
		}

		[ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(new byte[] {
			(byte)160, (byte)138, (byte)130, (byte)232, (byte)69, (byte)231, (byte)70, (byte)146, (byte)112, (byte)112, 
			(byte)135, (byte)143, (byte)167
		})]
		virtual internal BinaryDouble getBINARY_DOUBLE(int paramInt)
		{
			BinaryDouble localBINARY_DOUBLE = null;
			if (this.rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			// Unlike getDouble, a NULL row gives null here rather than a number.
			if (this.rowSpaceIndicator[this.indicatorIndex + paramInt] != -1)
			{
				// The copy length comes from the row's length entry in rowSpaceIndicator, not from
				// byteLength, and the bytes stay in stored form without decoding.
				int i = this.rowSpaceIndicator[this.lengthIndex + paramInt];
				int j = this.columnIndex + this.byteLength * paramInt;
				byte[] arrayOfByte = new byte[i];
				Array.Copy(this.rowSpaceByte, j, arrayOfByte, 0, i);
				localBINARY_DOUBLE = new BinaryDouble(arrayOfByte);
			}
			return localBINARY_DOUBLE;
		}

		[ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(new byte[] {
			(byte)125, (byte)232, (byte)69, (byte)231, (byte)70, (byte)114, (byte)143
		})]
		override internal string getString(int paramInt)
		{
			if (this.rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			// The text is Java's Double.toString of the decoded value; getBigDecimal and
			// getBigInteger parse this text.
			if (this.rowSpaceIndicator[this.indicatorIndex + paramInt] != -1)
			{
				return java.lang.Double.toString(this.getDouble(paramInt));
			}
			return null;
		}

		[ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(new byte[] {
			159, 136, 134, 104, 109, 106
		})]
		internal BinaryDoubleAccessor(OracleStatement paramOracleStatement, int paramInt1, short paramShort, int paramInt2, bool paramBoolean)
		{
			// Type code 101 is given to the base init as both types; paramInt2 then becomes the
			// external type and paramInt1 the requested length.
			this.init(paramOracleStatement, 101, 101, paramShort, paramBoolean);
			this.initForDataAccess(paramInt2, paramInt1, null);
		}

		[ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(new byte[] {
			159, 134, 134, 104, 109, 182, 135, 107, 131, 105
		})]
		internal BinaryDoubleAccessor(OracleStatement paramOracleStatement, int paramInt1, bool paramBoolean, int paramInt2, int paramInt3, int paramInt4, int paramInt5, int paramInt6, short paramShort)
		{
			this.init(paramOracleStatement, 101, 101, paramShort, false);
			this.initForDescribe(101, paramInt1, paramBoolean, paramInt2, paramInt3, paramInt4, paramInt5, paramInt6, paramShort, null);
			// A positive maxFieldSize caps the length, replacing a zero or larger request: with
			// maxFieldSize 5 and paramInt1 22 the length becomes 5, which initForDataAccess keeps
			// since it is below 8.
			int i = paramOracleStatement.maxFieldSize;
			if (i > 0 && (paramInt1 == 0 || i < paramInt1))
			{
				paramInt1 = i;
			}
			this.initForDataAccess(0, paramInt1, null);
		}

		[ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(new byte[] {
			159, 130, 131, 107, 107
		})]
		virtual internal void init(OracleStatement paramOracleStatement, int paramInt1, int paramInt2, int paramInt3, short paramShort, int paramInt4)
		{
			// Same sequence as the first constructor, but the caller supplies the type codes
			// instead of 101.
			this.init(paramOracleStatement, paramInt1, paramInt2, paramShort, false);
			this.initForDataAccess(paramInt4, paramInt3, null);
		}

		[ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(new byte[] {
			159, 128, 134, 107, 182, 135, 109, 131, 106
		})]
		virtual internal void init(OracleStatement paramOracleStatement, int paramInt1, int paramInt2, int paramInt3, bool paramBoolean, int paramInt4, int paramInt5, int paramInt6, int paramInt7, int paramInt8, short paramShort)
		{
			this.init(paramOracleStatement, paramInt1, paramInt2, paramShort, false);
			this.initForDescribe(paramInt1, paramInt3, paramBoolean, paramInt4, paramInt5, paramInt6, paramInt7, paramInt8, paramShort, null);
			// Same maxFieldSize cap as the describe constructor; the external type passed is 0, so
			// initForDataAccess leaves the type set by the earlier calls.
			int i = paramOracleStatement.maxFieldSize;
			if (i > 0 && (paramInt3 == 0 || i < paramInt3))
			{
				paramInt3 = i;
			}
			this.initForDataAccess(0, paramInt3, null);
		}

		[ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(new byte[] {
			160, 87, 232, 69, 231, 70, 114, 148
		})]
		override internal object getObject(int paramInt)
		{
			if (this.rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (this.rowSpaceIndicator[this.indicatorIndex + paramInt] != -1)
			{
                return new java.lang.Double(this.getDouble(paramInt));
			}
			return null;
		}

		[ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable((ushort)228)]
		override internal object getObject(int paramInt, java.util.Map paramMap)
		{
            // The type map is not consulted; the result matches the one-argument overload.
            return this.getObject(paramInt);
		}

		[ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable((ushort)240)]
		override internal oracle.sql.Datum getOracleObject(int paramInt)
		{
			// Returns the undecoded bytes wrapped as BINARY_DOUBLE, or null for a NULL row.
			return this.getBINARY_DOUBLE(paramInt);
		}

		[ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(new byte[] {
			160, 167, 232, 69, 231, 70, 114, 148
		})]
		override internal oracle.sql.NUMBER getNUMBER(int paramInt)
		{
			if (this.rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (this.rowSpaceIndicator[this.indicatorIndex + paramInt] != -1)
			{
				return new oracle.sql.NUMBER(this.getDouble(paramInt));
			}
			return null;
		}

		[ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(new byte[] {
			160, 186, 232, 69, 231, 70, 114, 148
		})]
		virtual internal java.math.BigInteger getBigInteger(int paramInt)
		{
			if (this.rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (this.rowSpaceIndicator[this.indicatorIndex + paramInt] != -1)
			{
				// Goes through the decimal text of the double, and toBigInteger drops the
				// fraction, so 12.9 gives 12.
				return new java.math.BigDecimal(this.getString(paramInt)).toBigInteger();
			}
			return null;
		}

		[ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(new byte[] {
			160, 205, 232, 69, 231, 70, 114, 148
		})]
		override internal java.math.BigDecimal getBigDecimal(int paramInt)
		{
			if (this.rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (this.rowSpaceIndicator[this.indicatorIndex + paramInt] != -1)
			{
				return new java.math.BigDecimal(this.getString(paramInt));
			}
			return null;
		}

		[ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable((ushort)338)]
		override internal byte getByte(int paramInt)
		{
			// Java's double-to-int conversion runs first, then the C# cast keeps the low eight
			// bits: 300.7 becomes 300 and then 44.
			return (byte)IKVM.Runtime.ByteCodeHelper.d2i(this.getDouble(paramInt));
		}

		[ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable((ushort)343)]
		override internal short getShort(int paramInt)
		{
			return (short)IKVM.Runtime.ByteCodeHelper.d2i(this.getDouble(paramInt));
		}

		[ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable((ushort)348)]
		override internal int getInt(int paramInt)
		{
			return IKVM.Runtime.ByteCodeHelper.d2i(this.getDouble(paramInt));
		}

		[ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable((ushort)353)]
		override internal long getLong(int paramInt)
		{
			// Java's double-to-long conversion drops the fraction toward zero.
			return IKVM.Runtime.ByteCodeHelper.d2l(this.getDouble(paramInt));
		}

		[ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable((ushort)358)]
		override internal float getFloat(int paramInt)
		{
			// Narrowing may round the value, and magnitudes beyond float range become infinity.
			return (float)this.getDouble(paramInt);
		}
	}
}
