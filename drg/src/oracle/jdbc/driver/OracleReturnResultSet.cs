/*
 * Exposes the values a statement gets back for its return parameters as a forward-only, read-only
 * result set. The constructor collects the statement's non-null return-parameter accessors into a
 * compact array, so column N reads accessor N-1. The row cursor, the last column read and the row
 * counters live on the owning statement, not here: next() advances them and each getter reads
 * them. next() also fetches the returned values the first time it is called while the statement's
 * fetched flag is false, so getters work only after at least one next(). close() marks this object
 * closed and resets those statement fields.
 */
namespace oracle.jdbc.driver
{
	using System;
	using System.Runtime.CompilerServices;
	using IKVM.Attributes;

	/// <summary>
	/// Sealed result set over a statement's return-parameter accessors; every typed getter follows
	/// one pattern: check closed, check the 1-based column, require a current row, record the
	/// column, then read that row from the matching accessor.
	/// </summary>
	[Modifiers(Modifiers.Super)]
	internal sealed class OracleReturnResultSet : BaseResultSet
	{
		/// <summary>
		/// Set by close(); getters then report an error and next() returns false. The constructor
		/// starts it at false.
		/// </summary>
		internal bool closed;
		/// <summary>
		/// Owning statement; it holds the shared cursor state (currentRow, totalRowsVisited,
		/// lastIndex, rowsDmlReturned, numReturnParams) that every method here reads or writes.
		/// </summary>
		internal OracleStatement statement;
		/// <summary>
		/// Non-null return accessors in bind-position order, packed with no gaps, so 1-based column
		/// c maps to index c-1.
		/// </summary>
		internal Accessor[] returnAccessors;

		/// <summary>
		/// Marks this object closed and resets the statement's return-parameter state so it no
		/// longer points at this result set; runs under the instance lock, so it does not
		/// interleave with the synchronized getters or next().
		/// </summary>
		[LineNumberTable(new byte[]
		{
			30, 135, 108, 108, 108, 108, 108, 108, 108, 108, 
			108
		})]
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override void close()
		{
			// Set first so later calls on this object see it as closed even though the statement
			// fields below change too.
			closed = true;
			// Detaches this object from the statement.
			statement.returnResultSet = null;
			// With zero return parameters, any column index fails the getters' range check.
			statement.numReturnParams = 0;
			statement.totalRowsVisited = 0;
			// currentRow -1 is the "no current row" state the getters and wasNull reject, and the
			// value isBeforeFirst tests for.
			statement.currentRow = -1;
			// Clearing the flag means the statement's next return result set fetches its values
			// again on its first next().
			statement.returnParamsFetched = false;
			statement.rowsDmlReturned = 0;
			// Drops the byte, char and indicator buffers of the returned values held by the
			// statement.
			statement.returnParamBytes = null;
			this.statement.returnParamChars = null;
			this.statement.returnParamIndicators = null;
		}

		/// <summary>
		/// Builds the column-to-accessor map from the statement's bind positions. The statement's
		/// numReturnParams must be at least the number of non-null entries in returnParamAccessors
		/// over its first numberOfBindPositions slots, or the packing step runs past the array and
		/// throws IndexOutOfRangeException; fewer leaves trailing null slots that a getter would
		/// dereference.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			159, 177, 104, 103, 135, 145, 98, 139, 137, 99, 
			237, 59, 230, 71
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal OracleReturnResultSet(OracleStatement paramOracleStatement)
		{
			this.statement = paramOracleStatement;
			this.closed = false;
			// Sized by the statement's return-parameter count, not by the number of bind
			// positions.
			this.returnAccessors = new Accessor[paramOracleStatement.numReturnParams];
			int i = 0;
			// i counts the accessors stored so far, so it is also the next free slot.
			for (int j = 0; j < paramOracleStatement.numberOfBindPositions; j++)
			{
				Accessor localAccessor = paramOracleStatement.returnParamAccessors[j];
				// Bind positions that are not return parameters have no accessor and are skipped.
				if (localAccessor == null)
					continue;
				// Packs the accessor into the next slot. For bind positions [a, null, b] the array
				// becomes [a, b], so column 1 reads a and column 2 reads b.
				this.returnAccessors[(i++)] = localAccessor;
			}
		}

		/// <summary>
		/// Reads the current row's value in the given 1-based column as a BFILE. The checks run in
		/// order: closed, column range, current row; each failure goes through
		/// DatabaseError.throwSqlException with its own code.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[]
		{
			162, 228, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		public override oracle.sql.BFILE getBFILE(int paramInt)
		{
			// Checked first, so a closed set reports this error even when the column is also out
			// of range.
			if (this.closed)
				DatabaseError.throwSqlException(11);

			// Valid columns are 1 through numReturnParams. With 3 return parameters, 0 and 4 are
			// rejected and 1 to 3 pass.
			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			// currentRow is -1 until next() has been called, so reading before the first next() is
			// rejected here.
			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			// Recorded before the read so that wasNull() knows which column to test afterwards.
			this.statement.lastIndex = paramInt;
			// Converts the 1-based column to the 0-based accessor slot and asks that accessor for
			// the value at currentRow.
			return this.returnAccessors[paramInt - 1].getBFILE(i);
		}

		/// <summary>
		/// Same checks and lookup as getBFILE, returning the accessor's REF value; getRef delegates
		/// here.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[]
		{
			162, 99, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		public override oracle.sql.REF getREF(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			return this.returnAccessors[paramInt - 1].getREF(i);
		}

		/// <summary>
		/// Same checks and lookup, returning the accessor's BLOB value; getBlob delegates here.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[]
		{
			162, 177, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		public override oracle.sql.BLOB getBLOB(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			return this.returnAccessors[paramInt - 1].getBLOB(i);
		}

		/// <summary>
		/// Same checks and lookup, returning the accessor's CLOB value; getClob delegates here.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[]
		{
			162, 203, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		public override oracle.sql.CLOB getCLOB(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			return this.returnAccessors[paramInt - 1].getCLOB(i);
		}

		/// <summary>
		/// True when the statement reports zero returned rows; isBeforeFirst and isAfterLast use
		/// it.
		/// </summary>
		[LineNumberTable(1316)]
		internal bool isEmptyResultSet()
		{
			return this.statement.rowsDmlReturned == 0;
		}

		/// <summary>
		/// Returns totalRowsVisited, which next() increments on every call, including the call that
		/// runs past the end. With 2 rows, after the first next() this is 1, after the second 2,
		/// and after the third (false) call 3.
		/// </summary>
		[LineNumberTable(1275)]
		public override int getRow()
		{
			return this.statement.totalRowsVisited;
		}

		/// <summary>
		/// Advances the cursor one row. The first call while the statement's fetched flag is false
		/// makes the statement fetch the returned values and set up its accessors. The cursor moves
		/// even when it goes past the end, so the return value, not the row count, tells whether a
		/// row is current.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[]
		{
			7, 138, 141, 107, 171, 115, 147, 120, 130
		})]
		public override bool next()
		{
			// A closed set returns false instead of reporting an error, unlike the getters.
			if (this.closed)
				return false;

			// Lazy fetch: the returned values are retrieved only when the caller first asks for a
			// row. The two calls must stay in this order, fetch then accessor setup.
			if (!this.statement.returnParamsFetched)
			{
				this.statement.fetchDmlReturnParams();
				this.statement.setupReturnParamAccessors();
			}

			// currentRow starts at -1, so the first call moves it to row 0. Both counters move
			// together.
			this.statement.currentRow += 1;
			this.statement.totalRowsVisited += 1;
			// With rowsDmlReturned = 2, successive calls give currentRow 0 (true), 1 (true), then
			// 2 (false). With zero rows the first call already returns false.
			if (this.statement.currentRow >= this.statement.rowsDmlReturned)
				return false;

			return true;
		}

		/// <summary>
		/// Reports whether the column last read by a getter held null in the current row, using the
		/// lastIndex each getter stores on the statement.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			49, 104, 135, 123, 135
		})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override bool wasNull()
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			// Requires both a current row and an earlier getter call, since lastIndex stays 0
			// until a getter has run.
			if ((this.statement.currentRow == -1) || (this.statement.lastIndex == 0))
				DatabaseError.throwSqlException(24);

			// Same 1-based to 0-based mapping as the getters, applied to the recorded column.
			return this.returnAccessors[(this.statement.lastIndex - 1)].isNull(this.statement.currentRow);
		}

		[LineNumberTable(new byte[]
		{
			65, 109, 135, 104, 135, 109, 135, 108, 108, 113, 
			103
		})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.sql.ResultSetMetaData getMetaData()
		{
			if (!this.statement.isAutoGeneratedKey)
				DatabaseError.throwSqlException(23);

			// This result set's own closed flag, checked before the statement's.
			if (this.closed)
				DatabaseError.throwSqlException(10);

			if (this.statement.closed)
				DatabaseError.throwSqlException(9);

			// The same AutoKeyInfo instance is reused, so each call overwrites its statement and
			// connection fields and runs initMetaData again.
			AutoKeyInfo localAutoKeyInfo = this.statement.autoKeyInfo;

			localAutoKeyInfo.statement = this.statement;
			localAutoKeyInfo.connection = this.statement.connection;
			// Passing this lets the metadata object read from this result set while it
			// initialises.
			localAutoKeyInfo.initMetaData(this);
			return localAutoKeyInfo;
		}

		/// <summary>
		/// Returns the owning statement even after close(); it does no closed check.
		/// </summary>
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override java.sql.Statement getStatement()
		{
			return this.statement;
		}

		/// <summary>
		/// Same checks and lookup as getBFILE, returning the accessor's string form of the current
		/// row's value.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			100, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override string getString(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			return this.returnAccessors[(paramInt - 1)].getString(i);
		}

		/// <summary>
		/// Same checks and lookup, returning the accessor's boolean conversion of the value.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			125, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override bool getBoolean(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			return this.returnAccessors[(paramInt - 1)].getBoolean(i);
		}

		/// <summary>
		/// Same checks and lookup, returning the value as a byte.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 86, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override byte getByte(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			// If the accessor returns a wider integral value, the cast in the default unchecked
			// context keeps only the low 8 bits, so an out-of-range value wraps instead of
			// throwing.
			return (byte)this.returnAccessors[(paramInt - 1)].getByte(i);
		}

		/// <summary>
		/// Same checks and lookup, returning the value as a short.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 111, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override short getShort(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			return this.returnAccessors[paramInt - 1].getShort(i);
		}

		/// <summary>
		/// Same checks and lookup, returning the value as an int.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[]
		{
			160, 137, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		public override int getInt(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			return this.returnAccessors[paramInt - 1].getInt(i);
		}

		/// <summary>
		/// Same checks and lookup, returning the value as a long.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[]
		{
			160, 162, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		public override long getLong(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			return this.returnAccessors[paramInt - 1].getLong(i);
		}

		/// <summary>
		/// Same checks and lookup, returning the value as a float.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 187, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override float getFloat(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			return this.returnAccessors[paramInt - 1].getFloat(i);
		}

		/// <summary>
		/// Same checks and lookup, returning the value as a double.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[]
		{
			160, 212, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		public override double getDouble(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			return this.returnAccessors[paramInt - 1].getDouble(i);
		}

		/// <summary>
		/// Same checks on the first argument as the single-column getters; the second argument goes
		/// to the accessor unchanged together with the current row.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 237, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public override java.math.BigDecimal getBigDecimal(int paramInt1, int paramInt2)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt1 <= 0) || (paramInt1 > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt1;
			return this.returnAccessors[paramInt1 - 1].getBigDecimal(i, paramInt2);
		}

		/// <summary>
		/// Same checks and lookup, returning the accessor's byte array for the value.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161, 6, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override byte[] getBytes(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			return this.returnAccessors[paramInt - 1].getBytes(i);
		}

		/// <summary>
		/// Same checks and lookup, returning the value as a date.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161, 31, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public override java.sql.Date getDate(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			return this.returnAccessors[paramInt - 1].getDate(i);
		}

		/// <summary>
		/// Same checks and lookup, returning the value as a time.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161, 56, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.sql.Time getTime(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			return this.returnAccessors[paramInt - 1].getTime(i);
		}

		/// <summary>
		/// Same checks and lookup, returning the value as a timestamp.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161, 81, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.sql.Timestamp getTimestamp(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			return this.returnAccessors[paramInt - 1].getTimestamp(i);
		}

		/// <summary>
		/// Stream access is not offered here: the call goes straight to DatabaseError with code 23
		/// and does no closed or column check. The return is reached only if that helper returns
		/// normally.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161, 105, 103
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public override java.io.InputStream getAsciiStream(int paramInt)
		{
			DatabaseError.throwSqlException(23);
			return null;
		}

		/// <summary>
		/// Raises the same code-23 error as getAsciiStream, before any state check.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161, 118, 103
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public override java.io.InputStream getUnicodeStream(int paramInt)
		{
			DatabaseError.throwSqlException(23);
			return null;
		}

		/// <summary>
		/// Raises the same code-23 error; no closed or column check runs first.
		/// </summary>
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161, 131, 103
		})]
		public override java.io.InputStream getBinaryStream(int paramInt)
		{
			DatabaseError.throwSqlException(23);
			return null;
		}

		/// <summary>
		/// Same checks and lookup, returning the accessor's object form of the value.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161, 145, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override object getObject(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			return this.returnAccessors[paramInt - 1].getObject(i);
		}

		/// <summary>
		/// Cursor columns are not offered; the call raises the code-23 error without checking
		/// state.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161, 170, 103
		})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.sql.ResultSet getCursor(int paramInt)
		{
			DatabaseError.throwSqlException(23);
			return null;
		}

		/// <summary>
		/// Same checks and lookup, returning the accessor's Datum for the value.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[]
		{
			161, 185, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		public override oracle.sql.Datum getOracleObject(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			return this.returnAccessors[paramInt - 1].getOracleObject(i);
		}

		/// <summary>
		/// Same checks and lookup, returning the value as a ROWID.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161, 211, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.ROWID getROWID(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			return this.returnAccessors[paramInt - 1].getROWID(i);
		}

		/// <summary>
		/// Same checks and lookup, returning the value as a NUMBER.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161, 237, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public override oracle.sql.NUMBER getNUMBER(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			return this.returnAccessors[paramInt - 1].getNUMBER(i);
		}

		/// <summary>
		/// Same checks and lookup, returning the value as a DATE.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			162, 7, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public override oracle.sql.DATE getDATE(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			return this.returnAccessors[paramInt - 1].getDATE(i);
		}

		/// <summary>
		/// Same checks and lookup, returning the value as an ARRAY; getArray does not delegate here
		/// and raises an error instead.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			162, 33, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public override oracle.sql.ARRAY getARRAY(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			return this.returnAccessors[paramInt - 1].getARRAY(i);
		}

		/// <summary>
		/// Same checks and lookup, returning the value as a STRUCT.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			162, 59, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.STRUCT getSTRUCT(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			return this.returnAccessors[paramInt - 1].getSTRUCT(i);
		}

		/// <summary>
		/// OPAQUE values are not offered; the call raises the code-23 error straight away.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			162, 84, 103
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public override oracle.sql.OPAQUE getOPAQUE(int paramInt)
		{
			DatabaseError.throwSqlException(23);
			return null;
		}

		/// <summary>
		/// Same checks and lookup, returning the value as a CHAR.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[]
		{
			162, 125, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		public override oracle.sql.CHAR getCHAR(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			return this.returnAccessors[paramInt - 1].getCHAR(i);
		}

		/// <summary>
		/// Same checks and lookup, returning the value as a RAW.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			162, 151, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.RAW getRAW(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			return this.returnAccessors[paramInt - 1].getRAW(i);
		}

		/// <summary>
		/// Delegates to getBFILE, so it has identical checks. The instance lock is re-entered,
		/// which .NET monitors allow on the same thread.
		/// </summary>
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		[LineNumberTable(878)]
		public override oracle.sql.BFILE getBfile(int paramInt)
		{
			return getBFILE(paramInt);
		}

		/// <summary>
		/// CustomDatum conversion is not offered; the factory argument is ignored and the code-23
		/// error is raised.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			163, 6, 103
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public override oracle.sql.CustomDatum getCustomDatum(int paramInt, oracle.sql.CustomDatumFactory paramCustomDatumFactory)
		{
			DatabaseError.throwSqlException(23);
			return null;
		}

		/// <summary>
		/// Same checks and lookup; the factory is passed to the accessor together with the current
		/// row to build the returned object.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			163, 21, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.ORAData getORAData(int paramInt, oracle.sql.ORADataFactory paramORADataFactory)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			return this.returnAccessors[paramInt - 1].getORAData(i, paramORADataFactory);
		}

		/// <summary>
		/// Same checks and lookup; the map is passed to the accessor unchanged together with the
		/// current row.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			163, 47, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override object getObject(int paramInt, java.util.Map paramMap)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			return this.returnAccessors[paramInt - 1].getObject(i, paramMap);
		}

		/// <summary>
		/// Delegates to getREF and returns its result through the java.sql.Ref return type.
		/// </summary>
		[LineNumberTable(954)]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.sql.Ref getRef(int paramInt)
		{
			return getREF(paramInt);
		}

		/// <summary>
		/// Delegates to getBLOB, which runs all checks under the re-entered instance lock.
		/// </summary>
		[LineNumberTable(964)]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.sql.Blob getBlob(int paramInt)
		{
			return getBLOB(paramInt);
		}

		/// <summary>
		/// Delegates to getCLOB, which runs all checks under the re-entered instance lock.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(974)]
		public override java.sql.Clob getClob(int paramInt)
		{
			return getCLOB(paramInt);
		}

		/// <summary>
		/// Raises the code-23 error rather than delegating to getARRAY, so the standard array
		/// getter is not offered here.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			163, 102, 103
		})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.sql.Array getArray(int paramInt)
		{
			DatabaseError.throwSqlException(23);
			return null;
		}

		/// <summary>
		/// Character streams are not offered; raises the code-23 error before any check.
		/// </summary>
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			163, 116, 103
		})]
		public override java.io.Reader getCharacterStream(int paramInt)
		{
			DatabaseError.throwSqlException(23);
			return null;
		}

		/// <summary>
		/// Same checks and lookup as the two-argument overload, without a second argument. Unlike
		/// most getters here it is not marked Synchronized, so it does not take the instance lock.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			163, 130, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		public override java.math.BigDecimal getBigDecimal(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			return this.returnAccessors[paramInt - 1].getBigDecimal(i);
		}

		/// <summary>
		/// Same checks and lookup; the calendar is passed to the accessor with the current row. Not
		/// marked Synchronized.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			163, 156, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		public override java.sql.Date getDate(int paramInt, java.util.Calendar paramCalendar)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			return this.returnAccessors[paramInt - 1].getDate(i, paramCalendar);
		}

		/// <summary>
		/// Same checks and lookup; the calendar goes to the accessor unchanged. Not marked
		/// Synchronized.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			163, 182, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override java.sql.Time getTime(int paramInt, java.util.Calendar paramCalendar)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);

			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);

			this.statement.lastIndex = paramInt;
			return this.returnAccessors[paramInt - 1].getTime(i, paramCalendar);
		}

		/// <summary>
		/// Same checks and lookup; the calendar goes to the accessor unchanged. Not marked
		/// Synchronized.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			163, 208, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override java.sql.Timestamp getTimestamp(int paramInt, java.util.Calendar paramCalendar)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);
			
			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);
			
			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);
			
			this.statement.lastIndex = paramInt;

			return this.returnAccessors[(paramInt - 1)].getTimestamp(i, paramCalendar);
		}

		/// <summary>
		/// Same checks and lookup, returning the value as an INTERVALYM. Not marked Synchronized.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			163, 234, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override oracle.sql.INTERVALYM getINTERVALYM(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);
			
			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);
			
			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);
			
			this.statement.lastIndex = paramInt;

			return this.returnAccessors[(paramInt - 1)].getINTERVALYM(i);
		}

		/// <summary>
		/// Same checks and lookup, returning the value as an INTERVALDS. Not marked Synchronized.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			164, 3, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override oracle.sql.INTERVALDS getINTERVALDS(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);
			
			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);
			
			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);
			
			this.statement.lastIndex = paramInt;

			return this.returnAccessors[(paramInt - 1)].getINTERVALDS(i);
		}

		/// <summary>
		/// Same checks and lookup, returning the value as a TIMESTAMP.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			164, 29, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override oracle.sql.TIMESTAMP getTIMESTAMP(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);
			
			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);
			
			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);
			
			this.statement.lastIndex = paramInt;

			return this.returnAccessors[(paramInt - 1)].getTIMESTAMP(i);
		}

		/// <summary>
		/// Same checks and lookup, returning the value as a TIMESTAMPLTZ.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			164, 54, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		public override oracle.sql.TIMESTAMPLTZ getTIMESTAMPLTZ(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);
			
			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);
			
			this.statement.lastIndex = paramInt;

			return this.returnAccessors[(paramInt - 1)].getTIMESTAMPLTZ(i);
		}

		/// <summary>
		/// Same checks and lookup, returning the value as a URL.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			164, 80, 104, 135, 114, 134, 108, 100, 167, 172
		})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.net.URL getURL(int paramInt)
		{
			if (this.closed)
				DatabaseError.throwSqlException(11);

			if ((paramInt <= 0) || (paramInt > this.statement.numReturnParams))
				DatabaseError.throwSqlException(3);
			
			int i = this.statement.currentRow;
			if (i < 0)
				DatabaseError.throwSqlException(14);
			
			this.statement.lastIndex = paramInt;

			return this.returnAccessors[(paramInt - 1)].getURL(i);
		}

		/// <summary>
		/// True only when there are rows, next() has not yet moved currentRow off -1, and the set
		/// is open; an empty set is never before first.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(1242)]
		public override bool isBeforeFirst()
		{
			return !isEmptyResultSet() && this.statement.currentRow == -1 && !this.closed;
		}

		/// <summary>
		/// True only when rows exist and this set is flagged closed; moving past the last row with
		/// next() does not by itself make this true.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(1251)]
		public override bool isAfterLast()
		{
			return !isEmptyResultSet() && this.closed;
		}

		/// <summary>
		/// Compares the visit count with 1, so it is true right after the first successful next().
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(1259)]
		public override bool isFirst()
		{
			return getRow() == 1;
		}

		/// <summary>
		/// Compares the visit count with the returned row count. With 3 rows it is true after the
		/// third next(), and false again after a fourth call pushes the count to 4.
		/// </summary>
		[LineNumberTable(1267)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override bool isLast()
		{
			return getRow() == this.statement.rowsDmlReturned;
		}

		/// <summary>
		/// Lookup by name is not offered; raises the code-23 error. The -1 is reached only if the
		/// helper returns.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			164, 146, 103
		})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override int findColumn(string paramString)
		{
			DatabaseError.throwSqlException(23);
			return -1;
		}

		/// <summary>
		/// Fetch size cannot be set; the argument is ignored and the code-23 error is raised.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			164, 158, 199
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override void setFetchSize(int paramInt)
		{
			DatabaseError.throwSqlException(23);
		}

		/// <summary>
		/// Fetch size cannot be read; raises the code-23 error, returning -1 only if the helper
		/// returns.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			164, 169, 103
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override int getFetchSize()
		{
			DatabaseError.throwSqlException(23);
			return -1;
		}

		/// <summary>
		/// Throws java.lang.AbstractMethodError at once. It is a Java Error, not a SQL exception,
		/// so handlers for the DatabaseError path do not catch it.
		/// </summary>
		[HideFromJava]
		public override object unwrap(java.lang.Class paramClass)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.unwrap(Ljava.lang.Class;)Ljava.lang.Object;");
		}

		/// <summary>
		/// Throws AbstractMethodError straight away, like unwrap.
		/// </summary>
		[HideFromJava]
		public override bool isWrapperFor(java.lang.Class paramClass)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.isWrapperFor(Ljava.lang.Class;)Z");
		}

		/// <summary>
		/// Throws AbstractMethodError with no closed or column check; getROWID is the ROWID getter
		/// that reads values.
		/// </summary>
		[HideFromJava]
		public override java.sql.RowId getRowId(int paramInt)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getRowId(I)Ljava.sql.RowId;");
		}

		[HideFromJava]
		public override java.sql.RowId getRowId(string paramString)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getRowId(Ljava.lang.String;)Ljava.sql.RowId;");
		}

		[HideFromJava]
		public override void updateRowId(int paramInt, java.sql.RowId paramRowId)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateRowId(ILjava.sql.RowId;)V");
		}

		[HideFromJava]
		public override void updateRowId(string paramString, java.sql.RowId paramRowId)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateRowId(Ljava.lang.String;Ljava.sql.RowId;)V");
		}

		/// <summary>
		/// Holdability cannot be queried; throws AbstractMethodError.
		/// </summary>
		[HideFromJava]
		public override int getHoldability()
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getHoldability()I");
		}

		/// <summary>
		/// Throws AbstractMethodError; it does not consult the closed field set by close().
		/// </summary>
		[HideFromJava]
		public override bool isClosed()
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.isClosed()Z");
		}

		/// <summary>
		/// Every update method in this group throws AbstractMethodError, so the set cannot be
		/// changed through them.
		/// </summary>
		[HideFromJava]
		public override void updateNString(int paramInt, string paramString)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNString(ILjava.lang.String;)V");
		}

		[HideFromJava]
		public override void updateNString(string paramString1, string paramString2)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNString(Ljava.lang.String;Ljava.lang.String;)V");
		}

		[HideFromJava]
		public override void updateNClob(int paramInt, java.sql.NClob paramNClob)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNClob(ILjava.sql.NClob;)V");
		}

		[HideFromJava]
		public override void updateNClob(string paramString, java.sql.NClob paramNClob)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNClob(Ljava.lang.String;Ljava.sql.NClob;)V");
		}

		/// <summary>
		/// Throws AbstractMethodError; NClob values are not read through this set.
		/// </summary>
		[HideFromJava]
		public override java.sql.NClob getNClob(int paramInt)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getNClob(I)Ljava.sql.NClob;");
		}

		[HideFromJava]
		public override java.sql.NClob getNClob(string paramString)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getNClob(Ljava.lang.String;)Ljava.sql.NClob;");
		}

		/// <summary>
		/// Throws AbstractMethodError for both the index and the name overloads.
		/// </summary>
		[HideFromJava]
		public override java.sql.SQLXML getSQLXML(int paramInt)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getSQLXML(I)Ljava.sql.SQLXML;");
		}

		[HideFromJava]
		public override java.sql.SQLXML getSQLXML(string paramString)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getSQLXML(Ljava.lang.String;)Ljava.sql.SQLXML;");
		}

		[HideFromJava]
		public override void updateSQLXML(int paramInt, java.sql.SQLXML paramSQLXML)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateSQLXML(ILjava.sql.SQLXML;)V");
		}

		[HideFromJava]
		public override void updateSQLXML(string paramString, java.sql.SQLXML paramSQLXML)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateSQLXML(Ljava.lang.String;Ljava.sql.SQLXML;)V");
		}

		/// <summary>
		/// Throws AbstractMethodError; getString is the string getter that reads values.
		/// </summary>
		[HideFromJava]
		public override string getNString(int paramInt)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getNString(I)Ljava.lang.String;");
		}

		[HideFromJava]
		public override string getNString(string paramString)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getNString(Ljava.lang.String;)Ljava.lang.String;");
		}

		/// <summary>
		/// Throws AbstractMethodError; getCharacterStream raises the code-23 error instead.
		/// </summary>
		[HideFromJava]
		public override java.io.Reader getNCharacterStream(int paramInt)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getNCharacterStream(I)Ljava.io.Reader;");
		}

		[HideFromJava]
		public override java.io.Reader getNCharacterStream(string paramString)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getNCharacterStream(Ljava.lang.String;)Ljava.io.Reader;");
		}

		/// <summary>
		/// This and each update overload below throw AbstractMethodError with no argument checks.
		/// </summary>
		[HideFromJava]
		public override void updateNCharacterStream(int paramInt, java.io.Reader paramReader, long paramLong)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNCharacterStream(ILjava.io.Reader;J)V");
		}

		[HideFromJava]
		public override void updateNCharacterStream(string paramString, java.io.Reader paramReader, long paramLong)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNCharacterStream(Ljava.lang.String;Ljava.io.Reader;J)V");
		}

		[HideFromJava]
		public override void updateAsciiStream(int paramInt, java.io.InputStream paramInputStream, long paramLong)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateAsciiStream(ILjava.io.InputStream;J)V");
		}

		[HideFromJava]
		public override void updateBinaryStream(int paramInt, java.io.InputStream paramInputStream, long paramLong)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateBinaryStream(ILjava.io.InputStream;J)V");
		}

		[HideFromJava]
		public override void updateCharacterStream(int paramInt, java.io.Reader paramReader, long paramLong)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateCharacterStream(ILjava.io.Reader;J)V");
		}

		[HideFromJava]
		public override void updateAsciiStream(string paramString, java.io.InputStream paramInputStream, long paramLong)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateAsciiStream(Ljava.lang.String;Ljava.io.InputStream;J)V");
		}

		[HideFromJava]
		public override void updateBinaryStream(string paramString, java.io.InputStream paramInputStream, long paramLong)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateBinaryStream(Ljava.lang.String;Ljava.io.InputStream;J)V");
		}

		[HideFromJava]
		public override void updateCharacterStream(string paramString, java.io.Reader paramReader, long paramLong)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateCharacterStream(Ljava.lang.String;Ljava.io.Reader;J)V");
		}

		/// <summary>
		/// Blob and Clob updates from streams throw AbstractMethodError like the other update
		/// methods.
		/// </summary>
		[HideFromJava]
		public override void updateBlob(int paramInt, java.io.InputStream paramInputStream, long paramLong)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateBlob(ILjava.io.InputStream;J)V");
		}

		[HideFromJava]
		public override void updateBlob(string paramString, java.io.InputStream paramInputStream, long paramLong)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateBlob(Ljava.lang.String;Ljava.io.InputStream;J)V");
		}

		[HideFromJava]
		public override void updateClob(int paramInt, java.io.Reader paramReader, long paramLong)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateClob(ILjava.io.Reader;J)V");
		}

		[HideFromJava]
		public override void updateClob(string paramString, java.io.Reader paramReader, long paramLong)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateClob(Ljava.lang.String;Ljava.io.Reader;J)V");
		}

		[HideFromJava]
		public override void updateNClob(int paramInt, java.io.Reader paramReader, long paramLong)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNClob(ILjava.io.Reader;J)V");
		}

		[HideFromJava]
		public override void updateNClob(string paramString, java.io.Reader paramReader, long paramLong)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNClob(Ljava.lang.String;Ljava.io.Reader;J)V");
		}

		/// <summary>
		/// The overloads without a length argument also throw AbstractMethodError.
		/// </summary>
		[HideFromJava]
		public override void updateNCharacterStream(int paramInt, java.io.Reader paramReader)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNCharacterStream(ILjava.io.Reader;)V");
		}

		[HideFromJava]
		public override void updateNCharacterStream(string paramString, java.io.Reader paramReader)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNCharacterStream(Ljava.lang.String;Ljava.io.Reader;)V");
		}

		[HideFromJava]
		public override void updateAsciiStream(int paramInt, java.io.InputStream paramInputStream)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateAsciiStream(ILjava.io.InputStream;)V");
		}

		[HideFromJava]
		public override void updateBinaryStream(int paramInt, java.io.InputStream paramInputStream)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateBinaryStream(ILjava.io.InputStream;)V");
		}

		[HideFromJava]
		public override void updateCharacterStream(int paramInt, java.io.Reader paramReader)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateCharacterStream(ILjava.io.Reader;)V");
		}

		[HideFromJava]
		public override void updateAsciiStream(string paramString, java.io.InputStream paramInputStream)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateAsciiStream(Ljava.lang.String;Ljava.io.InputStream;)V");
		}

		[HideFromJava]
		public override void updateBinaryStream(string paramString, java.io.InputStream paramInputStream)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateBinaryStream(Ljava.lang.String;Ljava.io.InputStream;)V");
		}

		[HideFromJava]
		public override void updateCharacterStream(string paramString, java.io.Reader paramReader)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateCharacterStream(Ljava.lang.String;Ljava.io.Reader;)V");
		}

		[HideFromJava]
		public override void updateBlob(int paramInt, java.io.InputStream paramInputStream)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateBlob(ILjava.io.InputStream;)V");
		}

		[HideFromJava]
		public override void updateBlob(string paramString, java.io.InputStream paramInputStream)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateBlob(Ljava.lang.String;Ljava.io.InputStream;)V");
		}

		[HideFromJava]
		public override void updateClob(int paramInt, java.io.Reader paramReader)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateClob(ILjava.io.Reader;)V");
		}

		[HideFromJava]
		public override void updateClob(string paramString, java.io.Reader paramReader)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateClob(Ljava.lang.String;Ljava.io.Reader;)V");
		}

		[HideFromJava]
		public override void updateNClob(int paramInt, java.io.Reader paramReader)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNClob(ILjava.io.Reader;)V");
		}

		[HideFromJava]
		public override void updateNClob(string paramString, java.io.Reader paramReader)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNClob(Ljava.lang.String;Ljava.io.Reader;)V");
		}

		/// <summary>
		/// Typed object reads throw AbstractMethodError; getObject(int) and getObject(int, Map) are
		/// the overloads that read values.
		/// </summary>
		[HideFromJava]
		public override object getObject(int paramInt, java.lang.Class paramClass)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getObject(ILjava.lang.Class;)Ljava.lang.Object;");
		}

		/// <summary>
		/// The name-based typed read throws AbstractMethodError; no method in this set resolves
		/// columns by name.
		/// </summary>
		[HideFromJava]
		public override object getObject(string paramString, java.lang.Class paramClass)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getObject(Ljava.lang.String;Ljava.lang.Class;)Ljava.lang.Object;");
		}
	}
}
