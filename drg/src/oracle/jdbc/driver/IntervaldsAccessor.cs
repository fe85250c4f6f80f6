/*
 * Reads column values of type 183 from the statement's row buffers and returns them as
 * oracle.sql.INTERVALDS objects or as their strings. Both constructors call init and then
 * initForDataAccess, which sets the per-row slot width byteLength to at most 11. The describe
 * constructor also calls initForDescribe between those two calls. Each getter first checks that
 * rowSpaceIndicator exists and treats an indicator of -1 as null. Otherwise it copies that row's
 * bytes out of rowSpaceByte using the slot width and the stored length. getObject and
 * getOracleObject delegate to getINTERVALDS.
 */
using java.sql;
using System;

namespace oracle.jdbc.driver
{
	/// <summary>
	/// Summary description for IntervaldsAccessor.
	/// </summary>
	internal class IntervaldsAccessor:Accessor
	{
		internal const int maxLength = 11;

		[IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		internal override void initForDataAccess(int newType, int forcedWidth, System.String charset)
		{
			// A newType of 0 leaves externalType unchanged; the describe constructor passes 0.
			if (newType != 0)
			{
				externalType = newType;
			}
			internalTypeMaxLength = 11;
			// The width can only be narrowed: forcedWidth 5 gives 5, while 0, a negative value or
			// 20 leaves 11.
			if ((forcedWidth > 0) && (forcedWidth < internalTypeMaxLength))
			{
				internalTypeMaxLength = forcedWidth;
			}
			// byteLength is the slot size per row, which the getters use to locate each row's
			// bytes.
			byteLength = internalTypeMaxLength;
		}

		[IKVM.Attributes.LineNumberTable(new byte[]{ 112, 130, 232, 69, 231, 71, 
																				   146, 112, 144, 135, 143, 167 })]
		[IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal override oracle.sql.INTERVALDS getINTERVALDS(int rowIndex)
		{
			oracle.sql.INTERVALDS result = null;
			if (this.rowSpaceIndicator == null)
			{
				// No row buffers are allocated yet, so error 21 is reported through DatabaseError.
				DatabaseError.throwSqlException(21);
			}
			// An indicator of -1 marks a null value, and null is returned for it.
			if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] != -1)
			{
				// Rows sit in byteLength-sized slots starting at columnIndex; e.g. columnIndex
				// 100, byteLength 11 and row 2 start at 122.
				int byteOffset = this.columnIndex + this.byteLength * rowIndex;
				// The stored length can be shorter than the slot, so it is read per row from the
				// length slots.
				int intervalds_length = (int)this.rowSpaceIndicator[this.lengthIndex + rowIndex];
				byte[] bytes = new byte[intervalds_length];
				// The bytes are copied into a new array, so the returned object does not refer to
				// rowSpaceByte.
				Array.Copy(this.rowSpaceByte, byteOffset, bytes, 0, intervalds_length);
				result = new oracle.sql.INTERVALDS(bytes);
			}
			return result;
		}

		[IKVM.Attributes.LineNumberTable(new byte[]{ 159, 136, 134, 104, 115, 106 })]
		[IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal IntervaldsAccessor(OracleStatement stmt, int arraySize, short formOfUse, int newType, bool binder)
		{
			// Binder-side constructor: arraySize is passed to initForDataAccess as the forced
			// width.
			init(stmt, 183, 183, formOfUse, binder);
			initForDataAccess(newType, arraySize, (System.String)null);
		}

		[IKVM.Attributes.LineNumberTable(new byte[]{ 159, 134, 134, 104, 115, 153, 
																				   105 })]
		[IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal IntervaldsAccessor(OracleStatement stmt, int rowPrefetch, bool isNullable, int defineType, int maxsize, int maxLength, int maxCharSize, int maxNameLen, short formOfUse)
		{
			// Describe-side constructor: rowPrefetch is passed as the forced width, and newType 0
			// leaves externalType unchanged.
			init(stmt, 183, 183, formOfUse, false);
			initForDescribe(183, rowPrefetch, isNullable, defineType, maxsize, maxLength, maxCharSize, maxNameLen, formOfUse, (System.String)null);
			initForDataAccess(0, rowPrefetch, (System.String)null);
		}

		[IKVM.Attributes.LineNumberTable(new byte[]{ 159, 135, 103, 144, 135, 135, 
																				   103, 103, 135, 103, 135, 124, 
																				   103, 103 })]
		[IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal override System.String getString(int rowIndex)
		{
			System.String result = null;
			if (this.rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			// Follows the same lookup as getINTERVALDS, but returns the value as text from
			// INTERVALDS.toString, or null for a null row.
			if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] != -1)
			{
				int byteOffset = this.columnIndex + this.byteLength * rowIndex;
				int intervalds_length = (int)this.rowSpaceIndicator[this.lengthIndex + rowIndex];
				byte[] bytes = new byte[intervalds_length];
				Array.Copy(this.rowSpaceByte, byteOffset, bytes, 0, intervalds_length);
				result = new oracle.sql.INTERVALDS(bytes).toString();
			}
			return result;
		}

		[IKVM.Attributes.LineNumberTable(111)]
		[IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal override System.Object getObject(int rowIndex)
		{
			return getINTERVALDS(rowIndex);
		}

		[IKVM.Attributes.LineNumberTable(131)]
		[IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal override oracle.sql.Datum getOracleObject(int rowIndex)
		{
			return getINTERVALDS(rowIndex);
		}

		[IKVM.Attributes.LineNumberTable(146)]
		[IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal override System.Object getObject(int rowIndex, java.util.Map map)
		{
			// The type map is not used, so the result is the same as getObject(rowIndex).
			return getINTERVALDS(rowIndex);
		}
	}
}
