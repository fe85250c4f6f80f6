/*
 * Serves a sequence of element values as rows of a two-column result set. A constructor fixes the
 * source, which is either a Datum array or an ARRAY. It also sets the position one before the
 * first visible row and the inclusive last position. next() moves a shared position forward, and
 * most getters call getOracleObject, which finds the element at that position; each getter then
 * checks or converts the returned datum. getOracleObject is the one method that writes the null
 * state that wasNull() reports, so a caller reads a column before asking wasNull(). Scrolling,
 * row-state and update calls go to BaseResultSet, and the newer interface members throw
 * AbstractMethodError.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using IKVM.Attributes;
using IKVM.Runtime;

#pragma warning disable 1591

namespace oracle.jdbc.driver
{
	/// <summary>
	/// Read-only result set whose rows come from an in-memory array of values or from an ARRAY,
	/// exposing two columns: 1 is the row's position and 2 is the element value. currentIndex is
	/// 1-based; 0 or less means no row has been reached yet.
	/// </summary>
	[Implements(new string[] { "java.sql.ResultSet" })]
	public class ArrayDataResultSet : BaseResultSet
	{
		// Compile-time constant fixed at false. Because it is const, any code that reads it gets
		// the value built in when it is compiled, not looked up at run time.
		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public new const string BUILD_DATE = "Sat_Feb__2_11:39:35_PST_2008";

		// Elements of the in-memory source, set by the first two constructors and left null by the
		// third; row n reads data[n - 1]. When it is set, getOracleObject reads from here and
		// never looks at array.
		internal oracle.sql.Datum[] data;

		// Type map taken at construction and passed on by getObject(int) to getObject(int, Map),
		// where only STRUCT values use it. It may be null.
		internal java.util.Map map;

		// Shared by next(), getOracleObject, getRow and the
		// isFirst/isLast/isBeforeFirst/isAfterLast queries. Each constructor sets it one below the
		// first visible position, and next() is the only method here that changes it afterwards.
		private int currentIndex;

		// Inclusive upper bound on positions: next() returns true while currentIndex is at or
		// below it. Only the constructors assign it, so the visible range is fixed for the life of
		// the set.
		private int lastIndex;

		// Set by close(). Only next() and getMetaData() test it, so the value getters keep reading
		// the current row after close().
		internal bool closed;

		// The connection passed to the constructor, cast to PhysicalConnection. getUnicodeStream
		// reads its conversion object to turn RAW or CHAR bytes into a stream.
		internal PhysicalConnection connection;

		// Holds one of three states: null before any column has been read, otherwise BOOLEAN_TRUE
		// or BOOLEAN_FALSE as set by the most recent getOracleObject call that found a value.
		private java.lang.Boolean lastValueWasNull;

		// Shared instances made once in the static constructor. getOracleObject assigns one of
		// them to lastValueWasNull, and wasNull() unboxes it with booleanValue().
		private static java.lang.Boolean BOOLEAN_TRUE;

		private static java.lang.Boolean BOOLEAN_FALSE;

		// Set by the constructors and by setFetchSize, and read back by getFetchSize. No code in
		// this class uses it to limit or group reads.
		private int fetchSize;

		// ARRAY source used by the third constructor and null otherwise. getOracleObject calls
		// getOracleArray for one element on every read, so reading the same column twice on one
		// row fetches it twice.
		internal oracle.sql.ARRAY array;

		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_;
		
		// The body is empty, so calling this method has no effect.
		[LineNumberTable(17)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[SpecialName]
		public static void dvv() {}

		// Central read path for the value getters. Its position check, its column dispatch and its
		// update of lastValueWasNull therefore apply to each of them. Being Synchronized, it holds
		// the lock on this instance while it runs.
		[LineNumberTable(new byte[] {160, 71, 105, 168, 132, 139, 147, 135, 136, 191, 4, 144, 200, 148, 136, 151, 196, 171, 167})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.Datum getOracleObject(int i)
		{
			// Reading before the first next() fails instead of indexing at position 0 or below.
			if (currentIndex <= 0)
			{
				DatabaseError.throwSqlException(14, (object)null);
			}
			// Column 1 is the current position itself, so it is never null. With an offset start
			// it reports the absolute position: start 3 gives 3 on the first row, not 1.
			if (i == 1)
			{
				lastValueWasNull = BOOLEAN_FALSE;
				oracle.sql.NUMBER.dvd();
				// A new NUMBER is built on every call, so two reads of column 1 on the same row
				// return separate objects holding the same position.
				return new oracle.sql.NUMBER(currentIndex);
			}
			// Column 2 tries the in-memory data first and then the ARRAY. Which of the two the
			// constructor filled decides the path taken.
			if (i == 2)
			{
				if (data != null)
				{
					// currentIndex is 1-based while the array is 0-based, hence the -1. A null
					// element records a SQL NULL for wasNull() and is returned as null.
					lastValueWasNull = data[currentIndex - 1] != null ? BOOLEAN_FALSE : BOOLEAN_TRUE;
					// The stored element reference itself is returned, not a copy, so the caller
					// and this set hold the same Datum object.
					return data[currentIndex - 1];
				}
				if (array != null)
				{
					// Fetches exactly one element at the 1-based position. The Java array is only
					// read when no in-memory data array was supplied.
					oracle.sql.Datum[] a = array.getOracleArray((long) currentIndex, 1);
					// A null or empty result from getOracleArray is not treated as SQL NULL. It
					// falls through to the Out of sync error below, and lastValueWasNull keeps its
					// earlier value.
					if (a != null && a.Length >= 1)
					{
						// A null entry in the fetched one-element array counts as SQL NULL, in the
						// same way as a null element of data.
						lastValueWasNull = a[0] != null ? BOOLEAN_FALSE : BOOLEAN_TRUE;
						return a[0];
					}
				}
				// Column 2 reaches this only when neither source produced a value.
				DatabaseError.throwSqlException(1, "Out of sync");
			}
			// Any column number other than 1 or 2 is rejected here.
			DatabaseError.throwSqlException(3, null);
			// Follows the calls to throwSqlException so that every path through the method ends in
			// a return, as the compiler requires.
			return null;
		}

		[LineNumberTable(new byte[] {161, 83, 136, 131, 104, 135, 203})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.BFILE getBFILE(int i)
		{
			// The typed getters here and below all share one pattern. A SQL NULL returns null, a
			// value of the matching type is cast, and any other type raises an error instead of
			// being converted.
			oracle.sql.Datum oracleObject = getOracleObject(i);
			// A null here means SQL NULL, so wasNull() reports true at this point because
			// getOracleObject has just set the flag.
			if (oracleObject != null)
			{
				if (oracleObject is oracle.sql.BFILE)
					return (oracle.sql.BFILE) oracleObject;
				// The getter's own name is passed with error 4, which makes the failing call
				// identifiable; the other typed getters below pass their own names the same way.
				DatabaseError.throwSqlException(4, "getBFILE");
			}
			return null;
		}

		[LineNumberTable(new byte[] {161, 172, 136, 131, 169})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override long getLong(int i)
		{
			// The numeric getters map SQL NULL to 0 (false for getBoolean). Callers must use
			// wasNull() to tell a stored zero from a missing value.
			oracle.sql.Datum oracleObject = getOracleObject(i);
			// The conversion is left to the datum's longValue(). For column 1 this is the NUMBER
			// built from the position, so row 4 gives 4.
			if (oracleObject != null)
				return (long) oracleObject.longValue();
			return 0L;
		}

		[LineNumberTable(new byte[] {162, 212, 136, 131, 104, 143, 169})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override object getObject(int i, java.util.Map m)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i);
			if (oracleObject != null)
			{
				// A STRUCT is converted with the supplied type map so that user mappings apply.
				// Every other type uses its default conversion.
				if (oracleObject is oracle.sql.STRUCT)
					return (object) ((oracle.sql.STRUCT) oracleObject).toJdbc(m);
				// Values other than STRUCT, including REF, ARRAY and the NUMBER for column 1,
				// ignore the map and go through the plain toJdbc() conversion.
				return (object) oracleObject.toJdbc();
			}
			return null;
		}

		[LineNumberTable(new byte[] {160, 239, 136, 131, 104, 135, 203})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.REF getREF(int i)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i);
			if (oracleObject != null)
			{
				if (oracleObject is oracle.sql.REF)
					return (oracle.sql.REF) oracleObject;
				DatabaseError.throwSqlException(4, "getREF");
			}
			return null;
		}

		[LineNumberTable(new byte[] {161, 43, 136, 131, 104, 135, 203})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.BLOB getBLOB(int i)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i);
			if (oracleObject != null)
			{
				if (oracleObject is oracle.sql.BLOB)
					return (oracle.sql.BLOB) oracleObject;
				DatabaseError.throwSqlException(4, "getBLOB");
			}
			return null;
		}

		[LineNumberTable(new byte[] {161, 63, 136, 131, 104, 135, 203})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.CLOB getCLOB(int i)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i);
			if (oracleObject != null)
			{
				if (oracleObject is oracle.sql.CLOB)
					return (oracle.sql.CLOB) oracleObject;
				DatabaseError.throwSqlException(4, "getCLOB");
			}
			return null;
		}

		[LineNumberTable(new byte[] {160, 179, 136, 131, 104, 135, 203})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.ARRAY getARRAY(int i)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i);
			if (oracleObject != null)
			{
				if (oracleObject is oracle.sql.ARRAY)
					return (oracle.sql.ARRAY) oracleObject;
				DatabaseError.throwSqlException(4, "getARRAY");
			}
			return null;
		}

		// Builds a set over every element of darr. After construction the position is 0 and
		// lastIndex equals the array length, so three elements give rows 1 to 3.
		[LineNumberTable(new byte[] {4, 232, 69, 108, 103, 103, 103, 120, 107})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public ArrayDataResultSet(OracleConnection oc, oracle.sql.Datum[] darr, java.util.Map m) : base(oc)
		{
			// The base constructor has already run with oc. This cast throws InvalidCastException
			// when oc is not a PhysicalConnection, so construction fails before data or map are
			// stored.
			connection = (PhysicalConnection) oc;
			data = darr;
			map = m;
			// Starting at 0 makes isBeforeFirst() true and lets the first next() reach position 1.
			currentIndex = 0;
			// Every element of the array is a row. A null array gives zero rows, so the first
			// next() returns false.
			lastIndex = data != null ? data.Length : 0;
			// Starts from the connection-wide default; setFetchSize(0) later restores this same
			// value.
			fetchSize = OracleConnection.DEFAULT_ROW_PREFETCH;
		}

		// l is the 1-based start position and i the largest number of rows to expose, both applied
		// to darr.
		[LineNumberTable(new byte[] {28, 232, 69, 108, 103, 104, 138, 147, 156, 107})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public ArrayDataResultSet(OracleConnection oc, oracle.sql.Datum[] darr, long l, int i, java.util.Map m) : base(oc)
		{
			connection = (PhysicalConnection) oc;
			data = darr;
			map = m;
			// The start argument is a 1-based position, so currentIndex is set one before it and
			// the first next() lands on that position. For example, start 3 gives currentIndex 2.
			currentIndex = (int) l - 1;
			// A null darr counts as zero elements. With start 1 and count 5, lastIndex is 0 +
			// min(0, 5) = 0, so the first next() returns false.
			int num = data != null ? data.Length : 0;
			// The row count is capped both by the requested count and by what is left in the
			// array. For example, 10 elements, start 3 and count 4 give lastIndex 2 + min(8, 4) =
			// 6, so rows 3 to 6 are visible.
			lastIndex = currentIndex + java.lang.Math.min(num - currentIndex, i);
			fetchSize = OracleConnection.DEFAULT_ROW_PREFETCH;
		}

		// Same start and count rules as the constructor above, but the source is an ARRAY whose
		// elements getOracleObject fetches one at a time. Here a count of -1 also has a meaning.
		[LineNumberTable(new byte[] {47, 232, 69, 108, 103, 104, 138, 146, 191, 12, 107})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public ArrayDataResultSet(OracleConnection oc, oracle.sql.ARRAY array, long l, int i, java.util.Map m) : base(oc)
		{
			connection = (PhysicalConnection) oc;
			// this. is needed because the parameter named array hides the field of the same name
			// inside the constructor.
			this.array = array;
			map = m;
			// Same 1-based conversion as the second constructor: start 1 gives currentIndex 0 and
			// start 5 gives 4.
			currentIndex = (int) l - 1;
			// A null ARRAY counts as zero length, so lastIndex ends at or below currentIndex and
			// next() returns false at once.
			int length = this.array != null ? array.length() : 0;
			// A count of -1 means every remaining element. For example, 10 elements with start 3
			// give lastIndex 2 + 8 = 10; a count of 4 instead gives 6.
			lastIndex = currentIndex + (i != -1 ? java.lang.Math.min(length - currentIndex, i) : length - currentIndex);
			fetchSize = OracleConnection.DEFAULT_ROW_PREFETCH;
		}

		[LineNumberTable(new byte[] {71, 104, 236, 69, 142})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override bool next()
		{
			// The check comes before the increment, so on a closed set error 10 is raised for next
			// and the position does not move.
			if (closed)
			{
				DatabaseError.throwSqlException(10, "next");
			}
			// The index keeps advancing even past the end, so isAfterLast() turns true after the
			// last row and stays true on further calls.
			currentIndex++;
			// A row is valid while the position stays at or below lastIndex. With lastIndex 6, the
			// calls that reach 3 to 6 return true.
			return currentIndex <= lastIndex;
		}

		[LineNumberTable(172)]
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override void close()
		{
			// Marks the set closed; only next() and getMetaData() check the flag.
			closed = true;
		}

		// Reports the null state of the last column read, not of the current row; next() does not
		// reset it. After next(), the flag still refers to the previous row until a column of the
		// new row is read.
		[LineNumberTable(new byte[] {97, 104, 136})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override bool wasNull()
		{
			// The flag stays null until some column has been read through getOracleObject. Calling
			// wasNull() before any read is therefore an error, not a false result.
			if (lastValueWasNull == null)
			{
				DatabaseError.throwSqlException(24, null);
			}
			return lastValueWasNull.booleanValue();
		}

		// SQL NULL gives null. Otherwise the datum's stringValue() supplies the text, so column 1
		// comes back as the position in text form.
		[LineNumberTable(new byte[] {109, 136, 99, 137})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override string getString(int i)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i);
			if (oracleObject != null)
				return (string) oracleObject.stringValue();
			return null;
		}

		// This method does not call getOracleObject, so neither the position check nor the null
		// flag is touched before the error.
		[LineNumberTable(new byte[] {123, 171})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.sql.ResultSet getCursor(int i)
		{
			// Cursor values cannot appear among array elements, so this call always fails.
			DatabaseError.throwSqlException(4, "getCursor");
			return null;
		}

		[LineNumberTable(new byte[] {160, 119, 136, 131, 104, 135, 203})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.ROWID getROWID(int i)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i);
			if (oracleObject != null)
			{
				if (oracleObject is oracle.sql.ROWID)
					return (oracle.sql.ROWID) oracleObject;
				DatabaseError.throwSqlException(4, "getROWID");
			}
			return null;
		}

		// Column 1 always passes this type test because getOracleObject builds it as a NUMBER.
		// Column 2 passes only when the element is a NUMBER.
		[LineNumberTable(new byte[] {160, 139, 136, 131, 104, 135, 203})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.NUMBER getNUMBER(int i)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i);
			if (oracleObject != null)
			{
				if (oracleObject is oracle.sql.NUMBER)
					return (oracle.sql.NUMBER) oracleObject;
				DatabaseError.throwSqlException(4, "getNUMBER");
			}
			return null;
		}

		[LineNumberTable(new byte[] {160, 159, 136, 131, 104, 135, 203})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.DATE getDATE(int i)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i);
			if (oracleObject != null)
			{
				if (oracleObject is oracle.sql.DATE)
					return (oracle.sql.DATE) oracleObject;
				DatabaseError.throwSqlException(4, "getDATE");
			}
			return null;
		}

		[LineNumberTable(new byte[] {160, 199, 136, 131, 104, 135, 203})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.STRUCT getSTRUCT(int i)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i);
			if (oracleObject != null)
			{
				// The STRUCT is returned as stored; the type map is not applied. getObject is the
				// path that converts a STRUCT with the map.
				if (oracleObject is oracle.sql.STRUCT)
					return (oracle.sql.STRUCT) oracleObject;
				DatabaseError.throwSqlException(4, "getSTRUCT");
			}
			return null;
		}

		[LineNumberTable(new byte[] {160, 219, 136, 131, 104, 135, 203})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.OPAQUE getOPAQUE(int i)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i);
			if (oracleObject != null)
			{
				if (oracleObject is oracle.sql.OPAQUE)
					return (oracle.sql.OPAQUE) oracleObject;
				DatabaseError.throwSqlException(4, "getOPAQUE");
			}
			return null;
		}

		[HideFromReflection]
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override string getCursorName()
		{
			// Cursor movement, update and row-state calls are passed to the base class unchanged.
			// The scrolling calls there do not update currentIndex as shown in this class.
			return base.getCursorName();
		}

		[HideFromReflection]
		public override void closeStatementOnClose()
		{
			base.closeStatementOnClose();
		}

		// currentIndex and lastIndex are private to this class, so the base class versions of
		// beforeFirst, afterLast, first, last, absolute, relative and previous cannot change them.
		// isBeforeFirst, getRow and next keep working from the values that next() left.
		[HideFromReflection]
		public override void beforeFirst()
		{
			base.beforeFirst();
		}

		[HideFromReflection]
		public override void afterLast()
		{
			base.afterLast();
		}

		[HideFromReflection]
		public override bool first()
		{
			return base.first();
		}

		[HideFromReflection]
		public override bool last()
		{
			return base.last();
		}

		[HideFromReflection]
		public override bool absolute(int row)
		{
			return base.absolute(row);
		}

		[HideFromReflection]
		public override bool relative(int rows)
		{
			return base.relative(rows);
		}

		[HideFromReflection]
		public override bool previous()
		{
			return base.previous();
		}

		// The fetch direction is kept wholly by the base class. The fetchSize field of this class
		// is separate from it and from what these calls return.
		[HideFromReflection]
		public override void setFetchDirection(int direction)
		{
			base.setFetchDirection(direction);
		}

		[HideFromReflection]
		public override int getFetchDirection()
		{
			return base.getFetchDirection();
		}

		// Type and concurrency answers come from the base class, not from anything set in the
		// constructors here.
		[HideFromReflection]
		public override int getType()
		{
			return base.getType();
		}

		[HideFromReflection]
		public override int getConcurrency()
		{
			return base.getConcurrency();
		}

		[HideFromReflection]
		public override java.sql.SQLWarning getWarnings()
		{
			return base.getWarnings();
		}

		[HideFromReflection]
		public override void clearWarnings()
		{
			base.clearWarnings();
		}

		// Row-state answers come from the base class, and no method in this class records inserts,
		// updates or deletes.
		[HideFromReflection]
		public override bool rowUpdated()
		{
			return base.rowUpdated();
		}

		[HideFromReflection]
		public override bool rowInserted()
		{
			return base.rowInserted();
		}

		[HideFromReflection]
		public override bool rowDeleted()
		{
			return base.rowDeleted();
		}

		// The update calls from here down go to the base class unchanged. No method in this class
		// writes into data or array, so getOracleObject keeps returning the source values whatever
		// these calls do.
		[HideFromReflection]
		public override void updateNull(int columnIndex)
		{
			base.updateNull(columnIndex);
		}

		[HideFromReflection]
		public override void updateBoolean(int columnIndex, bool value)
		{
			base.updateBoolean(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateByte(int columnIndex, byte value)
		{
			base.updateByte(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateShort(int columnIndex, short value)
		{
			base.updateShort(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateInt(int columnIndex, int value)
		{
			base.updateInt(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateLong(int columnIndex, long value)
		{
			base.updateLong(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateFloat(int columnIndex, float value)
		{
			base.updateFloat(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateDouble(int columnIndex, double value)
		{
			base.updateDouble(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateBigDecimal(int columnIndex, java.math.BigDecimal value)
		{
			base.updateBigDecimal(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateString(int columnIndex, string value)
		{
			base.updateString(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateBytes(int columnIndex, byte[] value)
		{
			base.updateBytes(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateDate(int columnIndex, java.sql.Date value)
		{
			base.updateDate(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateTime(int columnIndex, java.sql.Time value)
		{
			base.updateTime(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateTimestamp(int columnIndex, java.sql.Timestamp value)
		{
			base.updateTimestamp(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateAsciiStream(int columnIndex, java.io.InputStream value, int length)
		{
			base.updateAsciiStream(columnIndex, value, length);
		}

		[HideFromReflection]
		public override void updateBinaryStream(int columnIndex, java.io.InputStream value, int length)
		{
			base.updateBinaryStream(columnIndex, value, length);
		}

		[HideFromReflection]
		public override void updateCharacterStream(int columnIndex, java.io.Reader value, int length)
		{
			base.updateCharacterStream(columnIndex, value, length);
		}

		[HideFromReflection]
		public override void updateObject(int columnIndex, object value, int scale)
		{
			base.updateObject(columnIndex, value, scale);
		}

		[HideFromReflection]
		public override void updateObject(int columnIndex, object value)
		{
			base.updateObject(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateOracleObject(int columnIndex, oracle.sql.Datum value)
		{
			base.updateOracleObject(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateROWID(int columnIndex, oracle.sql.ROWID value)
		{
			base.updateROWID(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateNUMBER(int columnIndex, oracle.sql.NUMBER value)
		{
			base.updateNUMBER(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateDATE(int columnIndex, oracle.sql.DATE value)
		{
			base.updateDATE(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateARRAY(int columnIndex, oracle.sql.ARRAY value)
		{
			base.updateARRAY(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateSTRUCT(int columnIndex, oracle.sql.STRUCT value)
		{
			base.updateSTRUCT(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateOPAQUE(int columnIndex, oracle.sql.OPAQUE value)
		{
			base.updateOPAQUE(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateREF(int columnIndex, oracle.sql.REF value)
		{
			base.updateREF(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateCHAR(int columnIndex, oracle.sql.CHAR value)
		{
			base.updateCHAR(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateRAW(int columnIndex, oracle.sql.RAW value)
		{
			base.updateRAW(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateBLOB(int columnIndex, oracle.sql.BLOB value)
		{
			base.updateBLOB(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateCLOB(int columnIndex, oracle.sql.CLOB value)
		{
			base.updateCLOB(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateBFILE(int columnIndex, oracle.sql.BFILE value)
		{
			base.updateBFILE(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateINTERVALYM(int columnIndex, oracle.sql.INTERVALYM value)
		{
			base.updateINTERVALYM(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateINTERVALDS(int columnIndex, oracle.sql.INTERVALDS value)
		{
			base.updateINTERVALDS(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateTIMESTAMP(int columnIndex, oracle.sql.TIMESTAMP value)
		{
			base.updateTIMESTAMP(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateTIMESTAMPTZ(int columnIndex, oracle.sql.TIMESTAMPTZ value)
		{
			base.updateTIMESTAMPTZ(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateTIMESTAMPLTZ(int columnIndex, oracle.sql.TIMESTAMPLTZ value)
		{
			base.updateTIMESTAMPLTZ(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateBfile(int columnIndex, oracle.sql.BFILE value)
		{
			base.updateBfile(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateCustomDatum(int columnIndex, oracle.sql.CustomDatum value)
		{
			base.updateCustomDatum(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateORAData(int columnIndex, oracle.sql.ORAData value)
		{
			base.updateORAData(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateRef(int columnIndex, java.sql.Ref value)
		{
			base.updateRef(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateBlob(int columnIndex, java.sql.Blob value)
		{
			base.updateBlob(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateClob(int columnIndex, java.sql.Clob value)
		{
			base.updateClob(columnIndex, value);
		}

		[HideFromReflection]
		public override void updateArray(int columnIndex, java.sql.Array value)
		{
			base.updateArray(columnIndex, value);
		}

		// Row-level write calls go to the base class as well. currentIndex is private here and
		// outside their reach.
		[HideFromReflection]
		public override void insertRow()
		{
			base.insertRow();
		}

		[HideFromReflection]
		public override void updateRow()
		{
			base.updateRow();
		}

		[HideFromReflection]
		public override void deleteRow()
		{
			base.deleteRow();
		}

		[HideFromReflection]
		public override void refreshRow()
		{
			base.refreshRow();
		}

		[HideFromReflection]
		public override void cancelRowUpdates()
		{
			base.cancelRowUpdates();
		}

		[HideFromReflection]
		public override void moveToInsertRow()
		{
			base.moveToInsertRow();
		}

		[HideFromReflection]
		public override void moveToCurrentRow()
		{
			base.moveToCurrentRow();
		}

		[HideFromReflection]
		public override void setAutoRefetch(bool autoRefetch)
		{
			base.setAutoRefetch(autoRefetch);
		}

		[HideFromReflection]
		public override bool getAutoRefetch()
		{
			return base.getAutoRefetch();
		}

		[LineNumberTable(new byte[] {161, 3, 136, 131, 104, 135, 203})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.CHAR getCHAR(int i)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i);
			if (oracleObject != null)
			{
				if (oracleObject is oracle.sql.CHAR)
					return (oracle.sql.CHAR) oracleObject;
				DatabaseError.throwSqlException(4, "getCHAR");
			}
			return null;
		}

		[LineNumberTable(new byte[] {161, 23, 136, 131, 104, 135, 203})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.RAW getRAW(int i)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i);
			if (oracleObject != null)
			{
				if (oracleObject is oracle.sql.RAW)
					return (oracle.sql.RAW) oracleObject;
				DatabaseError.throwSqlException(4, "getRAW");
			}
			return null;
		}

		[LineNumberTable(474)]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override oracle.sql.BFILE getBfile(int i)
		{
			// The JDBC-typed getters getBfile, getRef, getBlob, getClob and getArray delegate to
			// the typed forms above, and share the same NULL and type-mismatch handling.
			return getBFILE(i);
		}

		[LineNumberTable(new byte[] {161, 113, 136, 99, 137})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override bool getBoolean(int i)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i);
			// The && short-circuits, so SQL NULL yields false without calling booleanValue(). Only
			// wasNull() can tell it apart from a stored false.
			return oracleObject != null && oracleObject.booleanValue();
		}

		// Narrowing is left to the datum's byteValue(), and SQL NULL gives 0.
		[LineNumberTable(new byte[] {161, 127, 136, 99, 138})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override byte getByte(int i)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i);
			if (oracleObject != null)
				return (byte) oracleObject.byteValue();
			return 0;
		}

		[LineNumberTable(new byte[] {161, 141, 136, 114, 172})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override short getShort(int i)
		{
			// Reads through getLong, so SQL NULL becomes 0 and passes the range check below as an
			// ordinary zero.
			long @long = getLong(i);
			// Range check against the 16-bit signed limits. A value of 40000 raises error 26 for
			// getShort, while -32768 and 32767 both pass.
			if (@long > 32767L || @long < -32768L)
			{
				DatabaseError.throwSqlException(26, "getShort");
			}
			// Once the range check has passed, the cast from long through int to short keeps the
			// value exactly; 32767 stays 32767.
			return (short) (int) @long;
		}

		[LineNumberTable(new byte[] {161, 156, 136, 131, 169})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override int getInt(int i)
		{
			// Unlike getShort, there is no range check here; the int comes straight from the
			// datum's intValue().
			oracle.sql.Datum oracleObject = getOracleObject(i);
			if (oracleObject != null)
				return (int) oracleObject.intValue();
			return 0;
		}

		[LineNumberTable(new byte[] {161, 188, 136, 131, 169})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override float getFloat(int i)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i);
			// The datum's floatValue() does the conversion, and SQL NULL gives 0.
			if (oracleObject != null)
				return (float) oracleObject.floatValue();
			return 0f;
		}

		[LineNumberTable(new byte[] {161, 204, 136, 131, 169})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override double getDouble(int i)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i);
			if (oracleObject != null)
				return oracleObject.doubleValue();
			return 0f;
		}

		[LineNumberTable(new byte[] {161, 221, 136, 131, 169})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.math.BigDecimal getBigDecimal(int i1, int i2)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i1);
			if (oracleObject != null)
				return (java.math.BigDecimal) oracleObject.bigDecimalValue();
			return null;
		}

		[LineNumberTable(new byte[] {161, 237, 136, 131, 104, 142, 203})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override byte[] getBytes(int i)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i);
			if (oracleObject != null)
			{
				// Only RAW values can be returned as bytes. Other types are rejected instead of
				// being encoded.
				if (oracleObject is oracle.sql.RAW)
					return ((oracle.sql.RAW) oracleObject).shareBytes();
				DatabaseError.throwSqlException(4, "getBytes");
			}
			return null;
		}

		[LineNumberTable(new byte[] {162, 1, 136, 131, 169})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.sql.Date getDate(int i)
		{
			// No calendar is applied here; the datum's own dateValue() decides the conversion.
			// getDate(int, Calendar) below instead goes through a DATE and the given calendar.
			oracle.sql.Datum oracleObject = getOracleObject(i);
			if (oracleObject != null)
				return oracleObject.dateValue();
			return null;
		}

		[LineNumberTable(new byte[] {162, 17, 136, 131, 169})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.sql.Time getTime(int i)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i);
			if (oracleObject != null)
				return oracleObject.timeValue();
			return null;
		}

		[LineNumberTable(new byte[] {162, 34, 136, 131, 169})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.sql.Timestamp getTimestamp(int i)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i);
			if (oracleObject != null)
				return oracleObject.timestampValue();
			return null;
		}

		[LineNumberTable(new byte[] {162, 51, 136, 131, 167})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.io.InputStream getAsciiStream(int i)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i);
			if (oracleObject != null)
				return oracleObject.asciiStreamValue();
			return null;
		}

		[LineNumberTable(new byte[] {162, 68, 136, 134, 108, 135, 136, 183, 136, 215, 203})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.io.InputStream getUnicodeStream(int i)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i);
			if (oracleObject != null)
			{
				// Both branches read the value's raw bytes and convert them through the
				// connection's conversion object. RAW and CHAR use different conversion modes, and
				// any other type is rejected.
				DBConversion conversion = connection.conversion;
				// The bytes are read before the type test, so they are taken from the datum even
				// when its type is then rejected with error 4.
				byte[] array = oracleObject.shareBytes();
				if (oracleObject is oracle.sql.RAW)
				{
					DBConversion dbConversion = conversion;
					java.io.ByteArrayInputStream inStream = new java.io.ByteArrayInputStream(array);
					return dbConversion.ConvertStream(inStream, 3);
				}
				if (oracleObject is oracle.sql.CHAR)
				{
					DBConversion dbConversion3 = conversion;
					java.io.ByteArrayInputStream inStream2 = new java.io.ByteArrayInputStream(array);
					return dbConversion3.ConvertStream(inStream2, 1);
				}
				DatabaseError.throwSqlException(4, "getUnicodeStream");
			}
			return null;
		}

		[LineNumberTable(new byte[] {162, 100, 136, 131, 169})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.io.InputStream getBinaryStream(int i)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i);
			if (oracleObject != null)
				return oracleObject.binaryStreamValue();
			return null;
		}

		[LineNumberTable(743)]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override object getObject(int i)
		{
			// Uses the map given at construction, which may be null.
			return getObject(i, map);
		}

		// Marked Obsolete, so C# code calling it gets a compiler warning. getORAData below follows
		// the same path with an ORADataFactory.
		[LineNumberTable(new byte[] {162, 130, 232, 69})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Obsolete]
		public override oracle.sql.CustomDatum getCustomDatum(int i, oracle.sql.CustomDatumFactory cdf)
		{
			// getOracleObject still runs first, so a bad position or column number raises its
			// error before the factory receives anything.
			oracle.sql.Datum oracleObject = getOracleObject(i);
			// The factory is called even for SQL NULL, so it receives a null datum and decides
			// what to return. getORAData below behaves the same way.
			return cdf.create(oracleObject, 0);
		}

		[LineNumberTable(new byte[] {162, 145, 232, 69})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.ORAData getORAData(int i, oracle.sql.ORADataFactory oradf)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i);
			return oradf.create(oracleObject, 0);
		}

		[LineNumberTable(new byte[] {162, 162, 104, 236, 69, 172})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.sql.ResultSetMetaData getMetaData()
		{
			// The closed test comes first, so a closed set reports error 10 for getMetaData rather
			// than error 23.
			if (closed)
			{
				DatabaseError.throwSqlException(10, "getMetaData");
			}
			// Metadata is never available for this result set. After the closed check, this call
			// always throws.
			DatabaseError.throwSqlException(23, "getMetaData");
			return null;
		}

		[LineNumberTable(new byte[] {162, 180, 109, 98, 109, 130, 203})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override int findColumn(string str)
		{
			// Column names are matched without regard to case. "index" maps to 1 and "value" maps
			// to 2; any other name is an error.
			if (java.lang.String.instancehelper_equalsIgnoreCase(str, "index"))
				return 1;
			if (java.lang.String.instancehelper_equalsIgnoreCase(str, "value"))
				return 2;
			DatabaseError.throwSqlException(6, "get_column_index");
			return 0;
		}

		[LineNumberTable(492)]
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override java.sql.Statement getStatement()
		{
			// This result set is not produced by a statement, so null is returned.
			return null;
		}

		[LineNumberTable(857)]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override java.sql.Ref getRef(int i)
		{
			return getREF(i);
		}

		[LineNumberTable(866)]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override java.sql.Blob getBlob(int i)
		{
			return getBLOB(i);
		}

		[LineNumberTable(875)]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override java.sql.Clob getClob(int i)
		{
			return getCLOB(i);
		}

		[LineNumberTable(885)]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override java.sql.Array getArray(int i)
		{
			return getARRAY(i);
		}

		[LineNumberTable(new byte[] {163, 20, 136, 131, 169})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.io.Reader getCharacterStream(int i)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i);
			if (oracleObject != null)
				return oracleObject.characterStreamValue();
			return null;
		}

		[LineNumberTable(new byte[] {163, 37, 136, 131, 169})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.math.BigDecimal getBigDecimal(int i)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i);
			if (oracleObject != null)
				return (java.math.BigDecimal) oracleObject.bigDecimalValue();
			return null;
		}

		[LineNumberTable(new byte[] {163, 54, 136, 131, 130, 104, 137, 140, 99, 170})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.sql.Date getDate(int i, java.util.Calendar c)
		{
			// SQL NULL returns null without using the calendar. For a non-null value, the calendar
			// is applied only after the value has been turned into a DATE.
			oracle.sql.Datum oracleObject = getOracleObject(i);
			if (oracleObject != null)
			{
				oracle.sql.DATE dATE;
				if (oracleObject is oracle.sql.DATE)
				{
					dATE = (oracle.sql.DATE)oracleObject;
				}
				else
				{
					// Values that are not DATE are parsed from their string form before the
					// calendar is applied. The same holds in getTime and getTimestamp below, so a
					// string that cannot be parsed fails here.
					dATE = new oracle.sql.DATE(oracleObject.stringValue());
				}
				if (dATE != null)
				{
					return dATE.dateValue(c);
				}
			}
			return null;
		}

		[LineNumberTable(new byte[] {163, 79, 136, 131, 130, 104, 137, 140, 99, 170})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.sql.Time getTime(int i, java.util.Calendar c)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i);
			if (oracleObject != null)
			{
				oracle.sql.DATE dATE;
				if (oracleObject is oracle.sql.DATE)
				{
					dATE = (oracle.sql.DATE)oracleObject;
				}
				else
				{
					dATE = new oracle.sql.DATE(oracleObject.stringValue());
				}
				if (dATE != null)
				{
					return dATE.timeValue(c);
				}
			}
			return null;
		}

		[LineNumberTable(new byte[] {163, 104, 136, 131, 130, 104, 137, 140, 99, 170})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.sql.Timestamp getTimestamp(int i, java.util.Calendar c)
		{
			oracle.sql.Datum oracleObject = getOracleObject(i);
			if (oracleObject != null)
			{
				oracle.sql.DATE dATE;
				if (oracleObject is oracle.sql.DATE)
				{
					dATE = (oracle.sql.DATE)oracleObject;
				}
				else
				{
					dATE = new oracle.sql.DATE(oracleObject.stringValue());
				}
				if (dATE != null)
				{
					return dATE.timestampValue(c);
				}
			}
			return null;
		}

		[LineNumberTable(1041)]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override java.net.URL getURL(int i)
		{
			// URL conversion is always refused, whatever the column holds.
			throw new java.sql.SQLException("Conversion to java.net.URL not supported.");
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		public override bool isBeforeFirst()
		{
			// True both before the first next() and for a set with no rows. The row state is
			// derived only from currentIndex and lastIndex, so it holds as long as these are not
			// repositioned elsewhere.
			return currentIndex < 1;
		}

		// True once next() has moved past lastIndex. For a set built from a null darr, lastIndex
		// is 0 and the first next() sets currentIndex to 1, so this turns true after that call.
		[Throws(new string[] {"java.sql.SQLException"})]
		public override bool isAfterLast()
		{
			return currentIndex > lastIndex;
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		public override bool isFirst()
		{
			// With an offset start the first row's position is the start value, so this only
			// matches when the start was 1.
			return currentIndex == 1;
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		public override bool isLast()
		{
			// With lastIndex 6, this is true only while the position is 6. One more next() moves
			// past it and isAfterLast() becomes true.
			return currentIndex == lastIndex;
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		public override int getRow()
		{
			// Returns the 1-based position within the source array, not a count from the start of
			// this set.
			return currentIndex;
		}

		[LineNumberTable(new byte[] {163, 221, 100, 105, 99, 141, 103})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override void setFetchSize(int i)
		{
			// A negative size is rejected, and 0 restores the connection default. The stored value
			// is only reported back; rows are never fetched in batches here.
			if (i < 0)
			{
				// Error 68 is raised with no detail text, and fetchSize keeps its earlier value
				// because neither branch below runs.
				DatabaseError.throwSqlException(68);
			}
			else if (i == 0)
			{
				fetchSize = OracleConnection.DEFAULT_ROW_PREFETCH;
			}
			else
			{
				fetchSize = i;
			}
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		public override int getFetchSize()
		{
			// Returns the last accepted size. Without a setFetchSize call, or after
			// setFetchSize(0), this is the connection default.
			return fetchSize;
		}

		// Runs once, before the class is first used, so both shared Boolean instances exist before
		// any getOracleObject call can assign one.
		[LineNumberTable(new byte[] {159, 180, 107, 235, 164, 59})]
		static ArrayDataResultSet()
		{
			// Shared boxed values that getOracleObject stores as the null flag, so that no new
			// object is created on each read.
			BOOLEAN_TRUE = new java.lang.Boolean(true);
			BOOLEAN_FALSE = new java.lang.Boolean(false);
			_Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		}

		// From here down, each member throws AbstractMethodError naming the interface method and
		// its signature instead of doing any work.
		[Throws(new string[] {"java.sql.SQLException"})]
		[HideFromJava]
		public override object unwrap(java.lang.Class type)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.unwrap(Ljava.lang.Class;)Ljava.lang.Object;");
		}

		[HideFromJava]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override bool isWrapperFor(java.lang.Class type)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.isWrapperFor(Ljava.lang.Class;)Z");
		}

		// Both getRowId overloads throw, so getROWID(int) above is the way to read a ROWID element
		// from this set.
		[HideFromJava]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override java.sql.RowId getRowId(int columnIndex)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getRowId(I)Ljava.sql.RowId;");
		}

		[HideFromJava]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override java.sql.RowId getRowId(string columnLabel)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getRowId(Ljava.lang.String;)Ljava.sql.RowId;");
		}

		[HideFromJava]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override void updateRowId(int columnIndex, java.sql.RowId value)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateRowId(ILjava.sql.RowId;)V");
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		[HideFromJava]
		public override void updateRowId(string columnLabel, java.sql.RowId value)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateRowId(Ljava.lang.String;Ljava.sql.RowId;)V");
		}

		[HideFromJava]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override int getHoldability()
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getHoldability()I");
		}

		// isClosed() throws as well, so the closed field set by close() cannot be read through it.
		[Throws(new string[] {"java.sql.SQLException"})]
		[HideFromJava]
		public override bool isClosed()
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.isClosed()Z");
		}

		[HideFromJava]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override void updateNString(int columnIndex, string value)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNString(ILjava.lang.String;)V");
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		[HideFromJava]
		public override void updateNString(string columnLabel, string value)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNString(Ljava.lang.String;Ljava.lang.String;)V");
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		[HideFromJava]
		public override void updateNClob(int columnIndex, java.sql.NClob value)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNClob(ILjava.sql.NClob;)V");
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		[HideFromJava]
		public override void updateNClob(string columnLabel, java.sql.NClob value)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNClob(Ljava.lang.String;Ljava.sql.NClob;)V");
		}

		[HideFromJava]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override java.sql.NClob getNClob(int columnIndex)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getNClob(I)Ljava.sql.NClob;");
		}

		[HideFromJava]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override java.sql.NClob getNClob(string columnLabel)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getNClob(Ljava.lang.String;)Ljava.sql.NClob;");
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		[HideFromJava]
		public override java.sql.SQLXML getSQLXML(int columnIndex)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getSQLXML(I)Ljava.sql.SQLXML;");
		}

		[HideFromJava]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override java.sql.SQLXML getSQLXML(string columnLabel)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getSQLXML(Ljava.lang.String;)Ljava.sql.SQLXML;");
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		[HideFromJava]
		public override void updateSQLXML(int columnIndex, java.sql.SQLXML value)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateSQLXML(ILjava.sql.SQLXML;)V");
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		[HideFromJava]
		public override void updateSQLXML(string columnLabel, java.sql.SQLXML value)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateSQLXML(Ljava.lang.String;Ljava.sql.SQLXML;)V");
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		[HideFromJava]
		public override string getNString(int columnIndex)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getNString(I)Ljava.lang.String;");
		}

		[HideFromJava]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override string getNString(string columnLabel)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getNString(Ljava.lang.String;)Ljava.lang.String;");
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		[HideFromJava]
		public override java.io.Reader getNCharacterStream(int columnIndex)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getNCharacterStream(I)Ljava.io.Reader;");
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		[HideFromJava]
		public override java.io.Reader getNCharacterStream(string columnLabel)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getNCharacterStream(Ljava.lang.String;)Ljava.io.Reader;");
		}

		// These long-length stream overloads throw. The int-length updateAsciiStream,
		// updateBinaryStream and updateCharacterStream above go to the base class instead.
		[Throws(new string[] {"java.sql.SQLException"})]
		[HideFromJava]
		public override void updateNCharacterStream(int columnIndex, java.io.Reader reader, long length)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNCharacterStream(ILjava.io.Reader;J)V");
		}

		[HideFromJava]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override void updateNCharacterStream(string columnLabel, java.io.Reader reader, long length)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNCharacterStream(Ljava.lang.String;Ljava.io.Reader;J)V");
		}

		[HideFromJava]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override void updateAsciiStream(int columnIndex, java.io.InputStream stream, long length)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateAsciiStream(ILjava.io.InputStream;J)V");
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		[HideFromJava]
		public override void updateBinaryStream(int columnIndex, java.io.InputStream stream, long length)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateBinaryStream(ILjava.io.InputStream;J)V");
		}

		[HideFromJava]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override void updateCharacterStream(int columnIndex, java.io.Reader reader, long length)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateCharacterStream(ILjava.io.Reader;J)V");
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		[HideFromJava]
		public override void updateAsciiStream(string columnLabel, java.io.InputStream stream, long length)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateAsciiStream(Ljava.lang.String;Ljava.io.InputStream;J)V");
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		[HideFromJava]
		public override void updateBinaryStream(string columnLabel, java.io.InputStream stream, long length)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateBinaryStream(Ljava.lang.String;Ljava.io.InputStream;J)V");
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		[HideFromJava]
		public override void updateCharacterStream(string columnLabel, java.io.Reader reader, long length)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateCharacterStream(Ljava.lang.String;Ljava.io.Reader;J)V");
		}

		[HideFromJava]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override void updateBlob(int columnIndex, java.io.InputStream stream, long length)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateBlob(ILjava.io.InputStream;J)V");
		}

		[HideFromJava]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override void updateBlob(string columnLabel, java.io.InputStream stream, long length)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateBlob(Ljava.lang.String;Ljava.io.InputStream;J)V");
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		[HideFromJava]
		public override void updateClob(int columnIndex, java.io.Reader reader, long length)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateClob(ILjava.io.Reader;J)V");
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		[HideFromJava]
		public override void updateClob(string columnLabel, java.io.Reader reader, long length)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateClob(Ljava.lang.String;Ljava.io.Reader;J)V");
		}

		[HideFromJava]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override void updateNClob(int columnIndex, java.io.Reader reader, long length)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNClob(ILjava.io.Reader;J)V");
		}

		[HideFromJava]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override void updateNClob(string columnLabel, java.io.Reader reader, long length)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNClob(Ljava.lang.String;Ljava.io.Reader;J)V");
		}

		// The stream update overloads with no length throw too, for both the column-index and
		// column-label forms.
		[HideFromJava]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override void updateNCharacterStream(int columnIndex, java.io.Reader reader)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNCharacterStream(ILjava.io.Reader;)V");
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		[HideFromJava]
		public override void updateNCharacterStream(string columnLabel, java.io.Reader reader)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNCharacterStream(Ljava.lang.String;Ljava.io.Reader;)V");
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		[HideFromJava]
		public override void updateAsciiStream(int columnIndex, java.io.InputStream stream)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateAsciiStream(ILjava.io.InputStream;)V");
		}

		[HideFromJava]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override void updateBinaryStream(int columnIndex, java.io.InputStream stream)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateBinaryStream(ILjava.io.InputStream;)V");
		}

		[HideFromJava]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override void updateCharacterStream(int columnIndex, java.io.Reader reader)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateCharacterStream(ILjava.io.Reader;)V");
		}

		[HideFromJava]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override void updateAsciiStream(string columnLabel, java.io.InputStream stream)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateAsciiStream(Ljava.lang.String;Ljava.io.InputStream;)V");
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		[HideFromJava]
		public override void updateBinaryStream(string columnLabel, java.io.InputStream stream)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateBinaryStream(Ljava.lang.String;Ljava.io.InputStream;)V");
		}

		[HideFromJava]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override void updateCharacterStream(string columnLabel, java.io.Reader reader)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateCharacterStream(Ljava.lang.String;Ljava.io.Reader;)V");
		}

		[HideFromJava]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override void updateBlob(int columnIndex, java.io.InputStream stream)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateBlob(ILjava.io.InputStream;)V");
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		[HideFromJava]
		public override void updateBlob(string columnLabel, java.io.InputStream stream)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateBlob(Ljava.lang.String;Ljava.io.InputStream;)V");
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		[HideFromJava]
		public override void updateClob(int columnIndex, java.io.Reader reader)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateClob(ILjava.io.Reader;)V");
		}

		[HideFromJava]
		[Throws(new string[] {"java.sql.SQLException"})]
		public override void updateClob(string columnLabel, java.io.Reader reader)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateClob(Ljava.lang.String;Ljava.io.Reader;)V");
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		[HideFromJava]
		public override void updateNClob(int columnIndex, java.io.Reader reader)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNClob(ILjava.io.Reader;)V");
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		[HideFromJava]
		public override void updateNClob(string columnLabel, java.io.Reader reader)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNClob(Ljava.lang.String;Ljava.io.Reader;)V");
		}

		// Both Class-typed getObject overloads throw, so objects can be read only through
		// getObject(int) or getObject(int, Map).
		[Throws(new string[] {"java.sql.SQLException"})]
		[HideFromJava]
		public override object getObject(int columnIndex, java.lang.Class type)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getObject(ILjava.lang.Class;)Ljava.lang.Object;");
		}

		[Throws(new string[] {"java.sql.SQLException"})]
		[HideFromJava]
		public override object getObject(string columnLabel, java.lang.Class type)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getObject(Ljava.lang.String;Ljava.lang.Class;)Ljava.lang.Object;");
		}

	}
}
