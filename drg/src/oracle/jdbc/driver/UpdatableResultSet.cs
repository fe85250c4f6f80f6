/*
 * Adds JDBC update, insert and delete support on top of a wrapped Oracle result set, which is
 * either a live OracleResultSetImpl or a cached ScrollableResultSet. Callers number columns from
 * 1, and each read is forwarded to underlying column idx + 1, because underlying column 1 is
 * hidden and is bound later to identify the current row in generated update and delete statements.
 * Update calls store pending values per column in rowBuffer, m_nullIndicator and typeInfo. Getters
 * read from that buffer on the insert row or for changed columns, delegate otherwise, and record
 * in ebo where the value came from so wasNull can answer. insertRow, updateRow and deleteRow take
 * SQL from the scrolling statement's sqlObject, bind the copied statement binds first and then
 * column values, add the row-identifying value for update and delete, and execute. Cursor movement
 * discards pending edits before moving.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;
using ikvm.@internal;
using ikvm.runtime;

#pragma warning disable 626, 3021, 649
namespace oracle.jdbc.driver
{
	[Modifiers(Modifiers.Super)]
	internal sealed partial class UpdatableResultSet : oracle.jdbc.driver.BaseResultSet
	{
		/// <summary>
		/// Returned by getConcurrency, and the only concurrency value init accepts; passing any
		/// other value makes construction fail before any field is set.
		/// </summary>
		internal const int concurrencyType = 1008;
		/// <summary>
		/// First index a caller may use. The bind loop and the change scan start here, so buffer
		/// slot 0 is never read, converted or bound.
		/// </summary>
		internal const int beginColumnIndex = 1;
		private static int _MIN_STREAM_SIZE = 4000;
		/// <summary>
		/// Taken from the scrolling statement in init. It prepares the generated statements, is
		/// passed to datum conversion and ORAData conversion, and is the outer lock object in the
		/// methods that lock explicitly; close sets it to null.
		/// </summary>
		internal PhysicalConnection connection;
		/// <summary>
		/// Cursor movement, position queries, fetch settings and every read of an unchanged column
		/// go here, with the caller's column index shifted up by one.
		/// </summary>
		internal OracleResultSet resultSet;
		/// <summary>
		/// Set by the constructors: true only for the ScrollableResultSet wrapper, which makes
		/// executeDeleteRow also remove the deleted row from that result set's cache.
		/// </summary>
		internal bool isCachedRset;
		/// <summary>
		/// Supplies the generated SQL through its sqlObject, the query timeout copied onto each
		/// generated statement, the binds copied ahead of column binds, and the closed flag that
		/// getMetaData checks.
		/// </summary>
		internal ScrollRsetStatement scrollStmt;
		/// <summary>
		/// Cached metadata of the wrapped result set; filled on demand by getInternalMetadata and
		/// set to null by init and close.
		/// </summary>
		internal java.sql.ResultSetMetaData rsetMetaData;
		/// <summary>
		/// Stored as given at construction and only reported back by getType; nothing in this class
		/// interprets it.
		/// </summary>
		private int rsetType;
		/// <summary>
		/// Number of underlying columns, the hidden first one included. Zero means it has not been
		/// computed yet.
		/// </summary>
		private int columnCount;
		/// <summary>
		/// The insert and delete statements are prepared once and reused; the update statement is
		/// replaced on every updateRow that has changes. close closes whichever of the three exist.
		/// </summary>
		private OraclePreparedStatement deleteStmt;
		private OraclePreparedStatement insertStmt;
		private OraclePreparedStatement updateStmt;
		/// <summary>
		/// Scratch list of changed caller indexes, filled by getNumColumnsChanged. Only the first
		/// numColumnsChanged entries belong to the current updateRow; later entries may be left
		/// over from an earlier call.
		/// </summary>
		private int[] indexColsChanged;
		/// <summary>
		/// Pending values indexed by caller index and sized to getColumnCount. A slot holds a
		/// Datum, or a caller's Reader or InputStream for stream-typed columns; getRowBufferDatumAt
		/// converts any other object it finds.
		/// </summary>
		private object[] rowBuffer;
		/// <summary>
		/// Parallel to rowBuffer. True marks a slot deliberately set to null, which is how an
		/// updateNull differs from a column that was never touched.
		/// </summary>
		private bool[] m_nullIndicator;
		/// <summary>
		/// Per-column stream details, created only when a stream is stored. Entry 0 is the declared
		/// length; entry 1, when present, is the stream kind used to choose the bind call.
		/// </summary>
		private int[][] typeInfo;
		/// <summary>
		/// Insert mode, set by moveToInsertRow and cleared by cancelRowInserts. While set, value
		/// getters read every column from rowBuffer.
		/// </summary>
		private bool isInserting;
		/// <summary>
		/// Update mode, set by the first setRowBufferAt call made off the insert row and cleared by
		/// cancelRowUpdates. While set, only changed columns are read from rowBuffer.
		/// </summary>
		private bool isUpdating;
		/// <summary>
		/// Records where the most recent getter took its value from, using the codes documented on
		/// setIsNull(int); wasNull reads it.
		/// </summary>
		private int ebo;
		/// <summary>
		/// Named forms of the codes stored in ebo; the methods below pass the same numbers as
		/// literals.
		/// </summary>
		private const int VALUE_NULL = 1;
		private const int VALUE_NOT_NULL = 2;
		private const int VALUE_UNKNOWN = 3;
		private const int VALUE_IN_RSET = 4;
		/// <summary>
		/// Stream kinds stored in typeInfo[j][1] by the stream update methods and switched on when
		/// binding insert and update statements.
		/// </summary>
		private const int ASCII_STREAM = 1;
		private const int BINARY_STREAM = 2;
		private const int UNICODE_STREAM = 3;
		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		public const string BUILD_DATE = "Sat_Feb__2_11:39:40_PST_2008";
		/// <summary>
		/// Used as the size of rowBuffer, m_nullIndicator, typeInfo and indexColsChanged, so each
		/// array has one slot per underlying column and its slot 0 goes unused.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{168, 146, 136, 141, 119, 189, 179, 182})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal int getColumnCount()
		{
			// Zero means not computed yet; the count is cached after the first lookup. It includes
			// underlying column 1, which callers never address, so valid indexes run from 1 to
			// columnCount - 1.
			if (columnCount == 0)
			{
				if (resultSet is OracleResultSetImpl)
				{
					// When accessors exist, the define count is taken from the statement directly,
					// avoiding a metadata round trip.
					if (((OracleResultSetImpl) resultSet).statement.accessors != null)
					{
						columnCount = ((OracleResultSetImpl) resultSet).statement.numberOfDefinePositions;
					}
					else
					{
						columnCount = getInternalMetadata().getColumnCount();
					}
				}
				else
				{
					// A cached result set reports its own count.
					columnCount = ((ScrollableResultSet) resultSet).getColumnCount();
				}
			}
			return columnCount;
		}

		/// <summary>
		/// Every column type, type name and NCHAR lookup in this class goes through this cache, at
		/// the caller's index plus one.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{168, 168, 104, 145})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal java.sql.ResultSetMetaData getInternalMetadata()
		{
			// Metadata is fetched once and reused; close clears it.
			if (rsetMetaData == null)
			{
				rsetMetaData = resultSet.getMetaData();
			}
			return rsetMetaData;
		}

		/// <summary>
		/// Wraps a live result set. Metadata is loaded here, so later conversions and stream
		/// updates find it ready.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{56, 104, 139, 103, 103})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal UpdatableResultSet(ScrollRsetStatement stmt, OracleResultSetImpl rs, int type, int concurrency)
		{
			init(stmt, rs, type, concurrency);
			getInternalMetadata();
			isCachedRset = false;
		}

		/// <summary>
		/// Wraps a cached result set. isCachedRset is set to true so that row deletes are also
		/// applied to its cache.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{41, 104, 171, 134, 103, 103})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal UpdatableResultSet(ScrollRsetStatement stmt, ScrollableResultSet rs, int type, int concurrency)
		{
			init(stmt, rs, type, concurrency);
			// The column base is reset before metadata is read so index mapping starts from a
			// known state.
			rs.resetBeginColumnIndex();
			getInternalMetadata();
			isCachedRset = true;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{73, 111, 135, 113, 103, 103, 103, 108, 103, 103, 103, 103, 103, 103, 108, 103, 103, 103, 103, 199})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void init(ScrollRsetStatement stmt, OracleResultSet resultset, int type, int concurrency)
		{
			// Validates arguments before any field is set; only concurrency 1008 (the value of
			// concurrencyType) is accepted.
			if (stmt == null || resultset == null || concurrency != 1008)
			{
				DatabaseError.throwSqlException(68);
			}
			// The scrolling statement must also be an OracleStatement, because its connection is
			// read through that cast.
			connection = ((OracleStatement) stmt).connection;
			resultSet = resultset;
			scrollStmt = stmt;
			rsetType = type;
			// autoRefetch is inherited and copied from the statement here so this wrapper follows
			// that statement's setting.
			autoRefetch = stmt.getAutoRefetch();
			// All editing state starts empty. Buffers and generated statements are created only
			// when first needed.
			deleteStmt = null;
			insertStmt = null;
			updateStmt = null;
			indexColsChanged = null;
			rowBuffer = null;
			m_nullIndicator = null;
			typeInfo = null;
			isInserting = false;
			isUpdating = false;
			// ebo starts at -1, so wasNull called before any getter reaches the default branch and
			// throws.
			ebo = -1;
			rsetMetaData = null;
			// columnCount 0 marks "not yet computed", so getColumnCount re-derives it lazily.
			columnCount = 0;
		}

		/// <summary>
		/// Does nothing unless the object is on the insert row. The buffer arrays stay allocated
		/// and are only emptied.
		/// </summary>
		[LineNumberTable(new byte[]{168, 202, 136, 135, 134})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void cancelRowInserts()
		{
			if (isInserting)
			{
				isInserting = false;
				clearRowBuffer();
			}
		}

		/// <summary>
		/// Runs before each cursor move. Both modes are checked, so whichever one is active is
		/// ended and its buffered values are cleared.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{168, 176, 141, 136, 104, 134, 104, 102, 127, 31, 117})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		private void cancelRowChanges()
		{
			// Locks are always taken connection first, then this object; keep this order wherever
			// both are needed, so two threads cannot take them in opposite order.
			lock (connection)
			{
				lock (this)
				{
					if (isInserting)
					{
						cancelRowInserts();
					}
					if (isUpdating)
					{
						cancelRowUpdates();
					}
				}
			}
		}

		/// <summary>
		/// ebo values: 1 = last value read was null, 2 = not null, 3 = nothing read yet, 4 = ask
		/// the underlying result set. wasNull decides from this.
		/// </summary>
		private void setIsNull(int val)
		{
			ebo = val;
		}

		internal bool isOnInsertRow()
		{
			return isInserting;
		}

		internal bool isUpdatingRow()
		{
			return isUpdating;
		}

		[LineNumberTable(new byte[]{169, 95, 104, 130})]
		private bool isRowBufferUpdatedAt(int idx)
		{
			// Before the first update call there is no buffer, so every column counts as unchanged
			// and getters delegate to the wrapped row.
			if (rowBuffer == null)
			{
				return false;
			}
			// A slot counts as changed if it holds a value, or if it is null with its null flag
			// set (an explicit updateNull). A null slot with the flag clear means the column was
			// never touched.
			return rowBuffer[idx] != null || (rowBuffer[idx] == null && m_nullIndicator[idx]) ? true : false;
		}

		/// <summary>
		/// Maps true to code 1 and false to code 2. These are the two states that wasNull answers
		/// without asking the wrapped result set.
		/// </summary>
		private void setIsNull(bool isNull)
		{
			int y = (isNull) ? 1 : 0;
			if (y == 1)
			{
				ebo = 1;
			}
			else
			{
				ebo = 2;
			}
		}

		/// <summary>
		/// Returns the buffered value as a Datum. A raw buffered object is converted using the
		/// column's type and NCHAR flag. The result is stored back into the slot, so later reads
		/// skip the conversion.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{169, 44, 111, 172, 130, 139, 137, 131, 136, 201, 108, 100, 220, 233, 69})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private oracle.sql.Datum getRowBufferDatumAt(int idx)
		{
			// Indexes are 1 to columnCount - 1; with columnCount 5 that is 1..4. Slot 0 is never
			// used.
			if (idx < 1 || idx > getColumnCount() - 1)
			{
				DatabaseError.throwSqlException(68, "getRowBufferDatumAt");
			}
			// With no buffer or an empty slot the result is null, and callers treat that as an SQL
			// NULL value.
			oracle.sql.Datum retVal = null;
			if (rowBuffer != null)
			{
				object b = rowBuffer[idx];
				if (b != null)
				{
					if (b is oracle.sql.Datum)
					{
						retVal = (oracle.sql.Datum) b;
					}
					else
					{
						OracleResultSetMetaData realMetaData = (OracleResultSetMetaData) getInternalMetadata();
						// Metadata is 1-based and shifted by one more, so index idx is described
						// by column idx + 1.
						retVal = SQLUtil.makeOracleDatum((oracle.jdbc.@internal.OracleConnection) connection, b, realMetaData.getColumnType(idx + 1), (string) null
							, realMetaData.isNCHAR(idx + 1));
						rowBuffer[idx] = retVal;
					}
				}
			}
			return retVal;
		}

		/// <summary>
		/// Value getters share this shape: reset ebo, choose the buffer or the wrapped row, record
		/// the null state, then convert. A null buffered value leaves the default 0, and wasNull
		/// then returns true.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{161, 135, 131, 135, 185, 136, 141, 99, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override long getLong(int idx)
		{
			long retVal = 0L;
			// Every getter first sets the state to "unknown", then to null/not-null for a buffered
			// value or to 4 for a value read from the underlying row.
			setIsNull(3);
			// On the insert row every read comes from the buffer. On an updated row only changed
			// columns come from the buffer, and the others still read the fetched row.
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				oracle.sql.Datum datum = getRowBufferDatumAt(idx);
				// The argument is true exactly when datum is null. With null, 1 != 0 gives true
				// and ebo becomes 1; with a value, 0 != 0 gives false and ebo becomes 2.
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null)
				{
					retVal = datum.longValue();
				}
			}
			else
			{
				setIsNull(4);
				// Caller index idx maps to underlying column idx + 1.
				retVal = resultSet.getLong(idx + 1);
			}
			return retVal;
		}

		/// <summary>
		/// Returns the slot as stored, with no conversion, so a caller's Reader or InputStream
		/// comes back as the same object. Its bounds match getRowBufferDatumAt.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{169, 81, 111, 172, 136, 169})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private object getRowBufferAt(int idx)
		{
			if (idx < 1 || idx > getColumnCount() - 1)
			{
				DatabaseError.throwSqlException(68, "getRowBufferDatumAt");
			}
			if (rowBuffer != null)
			{
				return rowBuffer[idx];
			}
			return null;
		}

		/// <summary>
		/// getObject, the calendar getters and getCursor call this method, so its Datum is the one
		/// value they all convert from.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{160, 237, 130, 135, 185, 141, 202, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.Datum getOracleObject(int idx)
		{
			setIsNull(3);
			oracle.sql.Datum retVal;
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				retVal = getRowBufferDatumAt(idx);
				setIsNull((retVal != null ? 0 : 1) != 0);
			}
			else
			{
				setIsNull(4);
				// Returns the wrapped row's Datum directly. Code 4 makes the next wasNull ask the
				// wrapped result set.
				retVal = resultSet.getOracleObject(idx + 1);
			}
			return retVal;
		}

		/// <summary>
		/// Also serves getRef, which returns this same value under the JDBC interface type.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{165, 104, 130, 135, 185, 136, 141, 107, 171, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.REF getREF(int idx)
		{
			setIsNull(3);
			oracle.sql.Datum datum;
			oracle.sql.REF retVal;
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				// A buffered value of another type raises error 4, not a cast failure; null passes
				// through as null.
				if (datum != null && !(datum is oracle.sql.REF))
				{
					DatabaseError.throwSqlException(4, "getREF");
				}
				// After the class check the cast cannot fail, and a null datum casts to null.
				retVal = (oracle.sql.REF) datum;
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getREF(idx + 1);
			}
			return retVal;
		}

		/// <summary>
		/// Also serves getBlob. A buffered BLOB is returned as the same object that updateBLOB
		/// stored.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{165, 194, 130, 135, 185, 136, 141, 107, 171, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.BLOB getBLOB(int idx)
		{
			setIsNull(3);
			oracle.sql.Datum datum;
			oracle.sql.BLOB retVal;
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null && !(datum is oracle.sql.BLOB))
				{
					DatabaseError.throwSqlException(4, "getBLOB");
				}
				retVal = (oracle.sql.BLOB) datum;
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getBLOB(idx + 1);
			}
			return retVal;
		}

		/// <summary>
		/// Also serves getClob. Buffered values pass the same class check as in getBLOB.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{165, 224, 130, 135, 185, 136, 141, 107, 171, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.CLOB getCLOB(int idx)
		{
			setIsNull(3);
			oracle.sql.Datum datum;
			oracle.sql.CLOB retVal;
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null && !(datum is oracle.sql.CLOB))
				{
					DatabaseError.throwSqlException(4, "getCLOB");
				}
				retVal = (oracle.sql.CLOB) datum;
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getCLOB(idx + 1);
			}
			return retVal;
		}

		/// <summary>
		/// Also serves getArray. Only a buffered ARRAY passes the check.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{165, 14, 130, 135, 185, 136, 141, 107, 171, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.ARRAY getARRAY(int idx)
		{
			setIsNull(3);
			oracle.sql.Datum datum;
			oracle.sql.ARRAY retVal;
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null && !(datum is oracle.sql.ARRAY))
				{
					DatabaseError.throwSqlException(4, "getARRAY");
				}
				retVal = (oracle.sql.ARRAY) datum;
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getARRAY(idx + 1);
			}
			return retVal;
		}

		/// <summary>
		/// A buffered value is rendered through the Datum's stringValue. A string given to
		/// updateString therefore comes back as the string form of the Datum it was converted to
		/// for the column's type.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{161, 4, 130, 135, 185, 136, 141, 99, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override string getString(int idx)
		{
			string retVal = null;
			setIsNull(3);
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				oracle.sql.Datum datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null)
				{
					retVal = datum.stringValue();
				}
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getString(idx + 1);
			}
			return retVal;
		}

		/// <summary>
		/// Also serves getBfile. Only a buffered BFILE passes the class check.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{165, 254, 130, 135, 185, 136, 141, 107, 171, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.BFILE getBFILE(int idx)
		{
			setIsNull(3);
			oracle.sql.Datum datum;
			oracle.sql.BFILE retVal;
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null && !(datum is oracle.sql.BFILE))
				{
					DatabaseError.throwSqlException(4, "getBFILE");
				}
				retVal = (oracle.sql.BFILE) datum;
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getBFILE(idx + 1);
			}
			return retVal;
		}

		/// <summary>
		/// The insert statement is prepared once and reused for later inserts; it inherits the
		/// query timeout of the scrolling statement.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{169, 106, 232, 69, 191, 13, 123, 119, 172})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void prepareInsertRowStatement()
		{
			if (insertStmt == null)
			{
				// Only the first insertRow reaches this branch. The insert SQL is built from this
				// result set by the scrolling statement's sqlObject.
				insertStmt = (OraclePreparedStatement) connection.prepareStatement(((OracleStatement) scrollStmt).
					sqlObject.getInsertSqlForUpdatableResultSet(this));
				// The timeout is copied once, so later changes to the scrolling statement's
				// timeout do not reach the cached insert statement.
				insertStmt.setQueryTimeout(((java.sql.Statement) scrollStmt).getQueryTimeout());
				// Escape processing is turned on only when sqlObject reports that the generated
				// SQL needs it.
				if (((OracleStatement) scrollStmt).sqlObject.generatedSqlNeedEscapeProcessing())
				{
					insertStmt.setEscapeProcessing(true);
				}
			}
		}

		/// <summary>
		/// Binds one value for every caller column, in column order, after the copied statement
		/// binds. This order must match the column list in the SQL from
		/// getInsertSqlForUpdatableResultSet.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{169, 126, 162, 142, 140, 142, 136, 134, 136, 191, 6, 139, 109, 191, 6, 112, 255, 6, 70, 137, 107, 113, 247, 73, 144, 223, 14, 255, 3, 69, 242, 16, 233, 116})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void prepareInsertRowBinds()
		{
			// Subquery binds come first, and the column binds follow at increasing positions.
			int paramIndex = 1;
			paramIndex = prepareSubqueryBinds(insertStmt, paramIndex);
			OracleResultSetMetaData m = (OracleResultSetMetaData) getInternalMetadata();
			// Every column is bound, changed or not. Column j goes to position paramIndex + j - 1,
			// so with paramIndex 3 column 1 binds at 3 and column 2 at 4.
			for (int j = (beginColumnIndex); j < getColumnCount(); j++)
			{
				// Reads the raw slot, so streams and readers are recognised before any conversion
				// is tried.
				object o = getRowBufferAt(j);
				if (o != null)
				{
					// Readers and input streams are bound as streams with the length kept in
					// typeInfo[j][0]. For input streams, typeInfo[j][1] chooses binary or ASCII.
					if (o is java.io.Reader)
						insertStmt.setCharacterStream(paramIndex + j - 1, (java.io.Reader) o, typeInfo[j][0]);
					else if (o is java.io.InputStream)
					{
						// The declared length from the update call is passed on as the stream
						// length.
						switch (typeInfo[j][1])
						{
							case BINARY_STREAM:
							{
								insertStmt.setBinaryStream(paramIndex + j - 1, (java.io.InputStream) o, typeInfo[j][0
									]);
								break;
							}

							case ASCII_STREAM:
							{
								insertStmt.setAsciiStream(paramIndex + j - 1, (java.io.InputStream) o, typeInfo[j][0
									]);
								break;
							}
						}
					}
					else
					{
						// Converts a raw buffered object and writes the Datum back into its slot,
						// so the bound value and later reads share one conversion.
						oracle.sql.Datum datum = getRowBufferDatumAt(j);
						if (m.isNCHAR(j + 1))
						{
							// Form of use 2 is set before the value so NCHAR columns are bound
							// with that form.
							insertStmt.setFormOfUse(paramIndex + j - 1, 2);
						}
						insertStmt.setOracleObject(paramIndex + j - 1, datum);
					}
				}
				else
				{
					// Untouched or null columns bind SQL NULL of the column's type. REF, STRUCT,
					// ARRAY and types 2007 and 2008 also pass the type name.
					int sqlType = getInternalMetadata().getColumnType(j + 1);
					if (sqlType == java.sql.Types.REF || sqlType == java.sql.Types.STRUCT || sqlType == 2008 || sqlType
						 == 2007 || sqlType == java.sql.Types.ARRAY)
					{
						insertStmt.setNull(paramIndex + j - 1, sqlType, getInternalMetadata().getColumnTypeName(
							j + 1));
					}
					else
					{
						insertStmt.setNull(paramIndex + j - 1, sqlType);
					}
				}
			}
		}

		/// <summary>
		/// Called only after every bind has been set. The count check rejects both zero rows and
		/// more than one row.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{169, 192, 110, 103})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void executeInsertRow()
		{
			// Success requires exactly one row inserted; any other count raises error 85.
			if (insertStmt.executeUpdate() != 1)
			{
				DatabaseError.throwSqlException(85);
			}
		}

		/// <summary>
		/// Collects the indexes of changed columns into indexColsChanged, in column order, and
		/// returns how many there are. Entries past that count are leftovers and must not be read.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{169, 203, 130, 104, 145, 136, 139, 190, 237, 59, 230, 77})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private int getNumColumnsChanged()
		{
			int numChanges = 0;
			// Allocated on first use and then reused. Its entries are overwritten only up to the
			// new count and are not cleared.
			if (indexColsChanged == null)
			{
				// Sized to the full column count, which is enough for every column to be changed.
				indexColsChanged = new int[getColumnCount()];
			}
			if (rowBuffer != null)
			{
				// Scans caller indexes in ascending order using the same changed test as
				// isRowBufferUpdatedAt. With slots 2 and 4 set, the list starts 2, 4 and the
				// method returns 2.
				for (int j = (beginColumnIndex); j < getColumnCount(); j++)
				{
					if (rowBuffer[j] != null || (rowBuffer[j] == null && m_nullIndicator[j]))
					{
						indexColsChanged[numChanges++] = j;
					}
				}
			}
			return numChanges;
		}

		/// <summary>
		/// The update SQL depends on which columns changed, so it is rebuilt on every updateRow and
		/// the previous statement is closed first.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{169, 235, 104, 235, 69, 223, 26, 123})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void prepareUpdateRowStatement(int numColumnsChanged)
		{
			// The statement built for the previous set of changed columns is closed before a new
			// one replaces it.
			if (updateStmt != null)
			{
				updateStmt.close();
			}
			// The count, buffer and index list let the generated SQL name exactly the changed
			// columns, in the order held in indexColsChanged.
			updateStmt = (OraclePreparedStatement) connection.prepareStatement(((OracleStatement) scrollStmt).sqlObject
				.getUpdateSqlForUpdatableResultSet(this, numColumnsChanged, rowBuffer, indexColsChanged)
				);
			// The scrolling statement's current timeout is copied on every call, because the
			// statement is new each time.
			updateStmt.setQueryTimeout(((java.sql.Statement) scrollStmt).getQueryTimeout());
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{169, 253, 162, 142, 140, 137, 105, 137, 135, 137, 191, 7, 140, 173, 159, 7, 112, 255, 7, 69, 137, 107, 109, 247, 70, 144, 223, 14, 255, 3, 69, 242, 18, 233, 116, 110})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void prepareUpdateRowBinds(int numColumnsChanged)
		{
			// Changed columns bind at consecutive positions after the subquery binds, in the order
			// held in indexColsChanged. This must match the column order in the generated update
			// SQL.
			int paramIndex = 1;
			paramIndex = prepareSubqueryBinds(updateStmt, paramIndex);
			OracleResultSetMetaData m = (OracleResultSetMetaData) getInternalMetadata();
			for (int i = 0; i < numColumnsChanged; i++)
			{
				// j is the caller index: rowBuffer and typeInfo are read at j and metadata at j +
				// 1. If the first free position is 3 and columns 2 and 5 changed, they bind at 3
				// and 4 and the row-identifying value binds at 5.
				int j = indexColsChanged[i];
				object o = getRowBufferAt(j);
				if (o != null)
				{
					if (o is java.io.Reader)
						updateStmt.setCharacterStream(paramIndex++, (java.io.Reader) o, typeInfo[j][0]);
					else if (o is java.io.InputStream)
					{
						switch (typeInfo[j][1])
						{
							case BINARY_STREAM:
							{
								updateStmt.setBinaryStream(paramIndex++, (java.io.InputStream) o, typeInfo[j][0]);
								break;
							}

							case ASCII_STREAM:
							{
								updateStmt.setAsciiStream(paramIndex++, (java.io.InputStream) o, typeInfo[j][0]);
								break;
							}
						}
					}
					else
					{
						oracle.sql.Datum datum = getRowBufferDatumAt(j);
						if (m.isNCHAR(j + 1))
						{
							// The form of use is set on the current position before paramIndex is
							// advanced by setOracleObject.
							updateStmt.setFormOfUse(paramIndex, 2);
						}
						updateStmt.setOracleObject(paramIndex++, datum);
					}
				}
				else
				{
					// Only changed columns are in the list, so a null slot here comes from an
					// explicit null, and that column is bound as SQL NULL.
					int sqlType = getInternalMetadata().getColumnType(j + 1);
					if (sqlType == java.sql.Types.REF || sqlType == java.sql.Types.STRUCT || sqlType == 2008 || sqlType
						 == 2007 || sqlType == java.sql.Types.ARRAY)
					{
						updateStmt.setNull(paramIndex++, sqlType, getInternalMetadata().getColumnTypeName(
							j + 1));
					}
					else
					{
						updateStmt.setNull(paramIndex++, sqlType);
					}
				}
			}
			// The row-identifying bind comes last, after all SET values.
			prepareCompareSelfBinds(updateStmt, paramIndex);
		}

		/// <summary>
		/// Cached like the insert statement; the delete SQL does not depend on row contents.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{170, 119, 136, 230, 69, 191, 13, 123, 119, 140})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void prepareDeleteRowStatement()
		{
			if (deleteStmt == null)
			{
				// The delete SQL is built once from this result set, and the cached statement is
				// reused for every later deleteRow.
				deleteStmt = (OraclePreparedStatement) connection.prepareStatement(((OracleStatement) scrollStmt).sqlObject
					.getDeleteSqlForUpdatableResultSet(this));
				// The timeout is copied only when the statement is first prepared, the same as for
				// the insert statement.
				deleteStmt.setQueryTimeout(((java.sql.Statement) scrollStmt).getQueryTimeout());
				if (((OracleStatement) scrollStmt).sqlObject.generatedSqlNeedEscapeProcessing())
				{
					deleteStmt.setEscapeProcessing(true);
				}
			}
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{170, 140, 162, 174, 110})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void prepareDeleteRowBinds()
		{
			// A delete binds only the subquery values plus the row-identifying value.
			int paramIndex = 1;
			// The order matches the generated delete SQL: the copied statement binds first, then
			// the hidden first column of the current row.
			paramIndex = prepareSubqueryBinds(deleteStmt, paramIndex);
			prepareCompareSelfBinds(deleteStmt, paramIndex);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{170, 156, 109, 199, 104, 119})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void executeDeleteRow()
		{
			// Only zero affected rows is treated as failure here, unlike insert, which requires
			// exactly one.
			if (deleteStmt.executeUpdate() == 0)
			{
				// When this check fails the method exits before the cache is touched, so a cached
				// result set keeps the row.
				DatabaseError.throwSqlException(85);
			}
			// A cached result set also drops the row from its cache at the current position, so it
			// stops showing the deleted row.
			if (isCachedRset)
			{
				((ScrollableResultSet) resultSet).removeRowInCache(getRow());
			}
		}

		/// <summary>
		/// Empties values, null flags and stream info in place. The arrays stay allocated, so the
		/// buffer keeps its size for later edits.
		/// </summary>
		[LineNumberTable(new byte[]{168, 223, 136, 108, 41, 198, 136, 108, 41, 198, 136, 108, 106, 110, 43, 6, 230, 69})]
		private void clearRowBuffer()
		{
			int j;
			if (rowBuffer != null)
			{
				// Every slot is emptied, including slot 0.
				for (j = 0; j < rowBuffer.Length; j++)
				{
					rowBuffer[j] = null;
				}
			}
			if (m_nullIndicator != null)
			{
				for (j = 0; j < m_nullIndicator.Length; j++)
				{
					m_nullIndicator[j] = false;
				}
			}
			if (typeInfo != null)
			{
				for (j = 0; j < typeInfo.Length; j++)
				{
					// typeInfo rows exist only for columns that once held a stream, so missing
					// rows are skipped. Zeroing keeps the row arrays for reuse.
					if (typeInfo[j] != null)
					{
						for (int k = 0; k < typeInfo[j].Length; k++)
						{
							typeInfo[j][k] = 0;
						}
					}
				}
			}
		}

		/// <summary>
		/// A null argument is stored as an explicit null. Non-Datum values are converted at once
		/// using the column's type and NCHAR flag.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{167, 239, 130, 131, 104, 169, 108, 100, 252, 69, 104}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void updateObject(int idx, object x)
		{
			oracle.sql.Datum datum = null;
			if (x != null)
			{
				if (x is oracle.sql.Datum)
				{
					datum = (oracle.sql.Datum) x;
				}
				else
				{
					OracleResultSetMetaData m = (OracleResultSetMetaData) getInternalMetadata();
					// The target type passed in is that of the column being updated, not the Java
					// type of x, and the NCHAR flag of that column is passed as well.
					datum = SQLUtil.makeOracleDatum((oracle.jdbc.@internal.OracleConnection) connection, x, m.getColumnType(idx + 1), (string) null, 
						m.isNCHAR(idx + 1));
				}
			}
			// Conversion happens before setRowBufferAt checks the row position and the index.
			setRowBufferAt(idx, datum);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{168, 249, 110})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void setRowBufferAt(int idx, oracle.sql.Datum x)
		{
			// Used for every non-stream value, including the nulls stored by updateNull and by the
			// stream updates when they have no data.
			setRowBufferAt(idx, x, (int[]) null);
		}

		/// <summary>
		/// Columns of these types keep the caller's stream in the buffer and bind it lazily. Other
		/// columns read the stream into memory at once.
		/// </summary>
		internal bool isStreamType(int type)
		{
			// Tested against the JDBC type of the target column, which the three stream update
			// methods read at idx + 1.
			return type == java.sql.Types.BLOB || type == java.sql.Types.CLOB || type == java.sql.Types.LONGVARBINARY || type
				 == java.sql.Types.LONGVARCHAR ? true : false;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{167, 15, 104}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void updateNull(int idx)
		{
			// Stores null through the Datum overload. The slot's null flag is set, so the column
			// counts as changed and is bound as NULL by the next updateRow or insertRow.
			setRowBufferAt(idx, (oracle.sql.Datum) null);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{167, 10, 104}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void updateString(int idx, string x)
		{
			// updateObject converts the string into a Datum of the column's type before it is
			// buffered.
			updateObject(idx, x);
		}

		/// <summary>
		/// Core of every update. Off the insert row the cursor must be on a real row (error 82
		/// otherwise), and the first update there starts update mode.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{169, 2, 136, 120, 137, 167, 111, 172, 104, 145, 136, 145, 107, 41, 198, 131, 136, 177, 169, 105, 111})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void setRowBufferAt(int idx, object obj, int[] typeArray)
		{
			if (!isInserting)
			{
				// A getRow result of 0 also counts as having no current row, in addition to the
				// before-first and after-last checks.
				if (isBeforeFirst() || isAfterLast() || getRow() == 0)
				{
					DatabaseError.throwSqlException(82);
				}
				else
				{
					// Once this is set, getters read this column and any other changed column from
					// the buffer until the edits are cancelled.
					isUpdating = true;
				}
			}
			if (idx < 1 || idx > getColumnCount() - 1)
			{
				DatabaseError.throwSqlException(68, "setRowBufferAt");
			}
			if (rowBuffer == null)
			{
				// The buffers are allocated on first use with one slot per column, slot 0
				// included.
				rowBuffer = new object[getColumnCount()];
			}
			if (m_nullIndicator == null)
			{
				m_nullIndicator = new bool[getColumnCount()];
				for (int j = 0; j < getColumnCount(); j++)
				{
					m_nullIndicator[j] = false;
				}
			}
			// Stream metadata is recorded only for stream values. Slots for other values keep
			// whatever typeInfo held before, which clearRowBuffer resets to zeros.
			if (typeArray != null)
			{
				if (typeInfo == null)
				{
					typeInfo = new int[getColumnCount()][];
				}
				// The caller's array is stored by reference and is not copied.
				typeInfo[idx] = typeArray;
			}
			// The new object replaces any earlier value for the column, including a stream stored
			// before.
			rowBuffer[idx] = obj;
			// A null value sets the slot's null flag, which is how isRowBufferUpdatedAt tells
			// updateNull apart from "not changed".
			m_nullIndicator[idx] = (obj != null ? 0 : 1) != 0;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{167, 61, 104}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateBytes(int idx, byte[] x)
		{
			// Goes through updateObject, so the bytes are converted at once to the Datum type of
			// the column.
			updateObject(idx, x);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{168, 4, 104}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void updateOracleObject(int idx, oracle.sql.Datum x)
		{
			// No conversion: the Datum is stored as given, whatever the column type. The typed
			// Oracle update methods below all end here.
			setRowBufferAt(idx, x);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{168, 68, 104}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateREF(int idx, oracle.sql.REF x)
		{
			// The cast only widens to Datum, so the REF reaches the buffer unchanged; the BLOB,
			// CLOB and ARRAY overloads below do the same.
			updateOracleObject(idx, (oracle.sql.Datum) x);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{168, 83, 104}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateBLOB(int idx, oracle.sql.BLOB x)
		{
			updateOracleObject(idx, (oracle.sql.Datum) x);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{168, 88, 104}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateCLOB(int idx, oracle.sql.CLOB x)
		{
			updateOracleObject(idx, (oracle.sql.Datum) x);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{168, 53, 104}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateARRAY(int idx, oracle.sql.ARRAY x)
		{
			updateOracleObject(idx, (oracle.sql.Datum) x);
		}

		/// <summary>
		/// Discards buffered edits only while in update mode; insert-row contents are left alone.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{166, 233, 136, 135, 134}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void cancelRowUpdates()
		{
			// Calling this on the insert row, or with no update in progress, does nothing.
			if (isUpdating)
			{
				isUpdating = false;
				clearRowBuffer();
			}
		}

		[LineNumberTable(269), ThrowsAttribute(typeof(java.sql.SQLException)), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override bool isBeforeFirst()
		{
			// setRowBufferAt uses this to reject updates when there is no current row.
			return resultSet.isBeforeFirst();
		}

		[LineNumberTable(274), ThrowsAttribute(typeof(java.sql.SQLException)), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override bool isAfterLast()
		{
			// Also part of the current-row check in setRowBufferAt.
			return resultSet.isAfterLast();
		}

		[LineNumberTable(315), ThrowsAttribute(typeof(java.sql.SQLException)), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override int getRow()
		{
			// Also gives the cache position that executeDeleteRow removes for a cached result set.
			return resultSet.getRow();
		}

		/// <summary>
		/// Copies the scrolling statement's own binds into stmt. The result of copyBinds plus one
		/// is returned as the next free position.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{170, 178, 240, 82})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private int prepareSubqueryBinds(OraclePreparedStatement stmt, int paramIndex)
		{
			// The helper is given the position before the first free one, and one is added to its
			// result to give the next free position. Starting from 1, it is given 0; if it returns
			// 2, the column binds start at 3.
			int i = scrollStmt.copyBinds(stmt, paramIndex - 1);
			return i + 1;
		}

		/// <summary>
		/// Binds underlying column 1, which callers cannot address, as the last parameter. The
		/// generated update and delete statements use it to identify the current row.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{170, 168, 141, 147})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private int prepareCompareSelfBinds(OraclePreparedStatement stmt, int paramIndex)
		{
			// Underlying column 1 is read straight from the wrapped result set, never from the
			// buffer.
			resultSet.getOracleObject(1);
			stmt.setOracleObject(paramIndex, resultSet.getOracleObject(1));
			return paramIndex + 1;
		}

		/// <summary>
		/// Closes the wrapped result set and any generated statements, tells the statement this
		/// result set is closed, and then drops all references. The object cannot be used
		/// afterwards.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{107, 104, 139, 104, 139, 104, 139, 104, 139, 104, 139, 134, 103, 103, 103, 103, 103, 103, 103, 103, 103, 103, 103, 108}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void close()
		{
			if (resultSet != null)
			{
				// The wrapped result set is closed before the generated statements.
				resultSet.close();
			}
			if (insertStmt != null)
			{
				insertStmt.close();
			}
			if (updateStmt != null)
			{
				updateStmt.close();
			}
			if (deleteStmt != null)
			{
				deleteStmt.close();
			}
			if (scrollStmt != null)
			{
				// Tells the scrolling statement that its result set is closed.
				scrollStmt.notifyCloseRset();
			}
			// Runs before the buffers are dropped, so insert mode is turned off.
			cancelRowInserts();
			connection = null;
			resultSet = null;
			scrollStmt = null;
			rsetMetaData = null;
			scrollStmt = null;
			deleteStmt = null;
			insertStmt = null;
			updateStmt = null;
			indexColsChanged = null;
			rowBuffer = null;
			m_nullIndicator = null;
			typeInfo = null;
		}
        
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{160, 76, 223, 0, 162, 162, 238, 69, 167}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override bool wasNull()
		{
			// Case 3 (a getter started but nothing was read) and the initial -1 both fall to the
			// default branch and raise error 24.
			switch (ebo)
			{
				case 1:
				{
					return true;
				}

				case 2:
				{
					return false;
				}

				case 4:
				{
					// Code 4 is set just before the wrapped read, so the answer is the wrapped
					// result set's null state for the value just read.
					return resultSet.wasNull();
				}

				default:
				{
					DatabaseError.throwSqlException(24);
					return false;
				}
			}
		}

		internal override int getFirstUserColumnIndex()
		{
			// Returns 1, the first index a caller may use.
			return beginColumnIndex;
		}

		[LineNumberTable(227), MethodImpl(MethodImplOptions.Synchronized), ThrowsAttribute(typeof(java.sql.SQLException))]
		public override java.sql.Statement getStatement()
		{
			// Returns the statement given at construction, or null after close.
			return (java.sql.Statement) scrollStmt;
		}

		/// <summary>
		/// Own warnings come first. The result set's chain is appended to the end of the last one,
		/// and the merged head is returned.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{160, 118, 140, 104, 162, 135, 104, 137, 167}), MethodImpl(MethodImplOptions.NoInlining)]
		public override java.sql.SQLWarning getWarnings()
		{
			java.sql.SQLWarning rsetWarning = resultSet.getWarnings();
			// With no warnings of its own, the result set's chain is returned as it is and nothing
			// is linked.
			if (sqlWarning == null)
			{
				return rsetWarning;
			}
			java.sql.SQLWarning lastWarning = sqlWarning;
			while (lastWarning.getNextWarning() != null)
			{
				lastWarning = lastWarning.getNextWarning();
			}
			// The two chains are linked in place rather than copied.
			lastWarning.setNextWarning(rsetWarning);
			return sqlWarning;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{160, 137, 135, 107}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void clearWarnings()
		{
			sqlWarning = null;
			// Both chains are cleared. Afterwards getWarnings returns only warnings raised after
			// this call.
			resultSet.clearWarnings();
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{160, 148, 134}), MethodImpl(MethodImplOptions.NoInlining)]
		public override bool next()
		{
			// Every cursor movement first discards pending insert and update edits, so buffered
			// values never carry over to another row.
			lock (connection)
			{
				lock (this)
				{
					cancelRowChanges();
					return resultSet.next();
				}
			}
		}

		[LineNumberTable(279), ThrowsAttribute(typeof(java.sql.SQLException)), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override bool isFirst()
		{
			// Position queries such as this one and isLast leave pending edits alone; only
			// movements discard them.
			return resultSet.isFirst();
		}

		[LineNumberTable(284), ThrowsAttribute(typeof(java.sql.SQLException)), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override bool isLast()
		{
			return resultSet.isLast();
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{160, 175, 102, 107}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void beforeFirst()
		{
			cancelRowChanges();
			// Edits are discarded before the move is tried, so they are lost even if the move
			// fails.
			resultSet.beforeFirst();
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{160, 181, 102, 107}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void afterLast()
		{
			cancelRowChanges();
			// Same order as beforeFirst: clear the edits, then move.
			resultSet.afterLast();
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{160, 187, 134}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override bool first()
		{
			cancelRowChanges();
			// Returns the wrapped result set's own answer about whether a row is now current.
			return resultSet.first();
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{160, 194, 134}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override bool last()
		{
			cancelRowChanges();
			// Edits are cleared even when the result set is empty and no last row exists.
			return resultSet.last();
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{160, 206, 141, 136, 134, 127, 45, 127, 3}), MethodImpl(MethodImplOptions.NoInlining)]
		public override bool absolute(int idx)
		{
			// Same lock order as cancelRowChanges: connection, then this object.
			lock (connection)
			{
				lock (this)
				{
					cancelRowChanges();
					return resultSet.absolute(idx);
				}
			}
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{160, 219, 134}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override bool relative(int idx)
		{
			cancelRowChanges();
			// Pending edits are discarded even when idx is 0 and the cursor does not move.
			return resultSet.relative(idx);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{160, 226, 134}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override bool previous()
		{
			cancelRowChanges();
			// Same as the other movements: edits are discarded, then the wrapped result set moves.
			return resultSet.previous();
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{161, 30, 130, 135, 185, 136, 141, 99, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override bool getBoolean(int idx)
		{
			// A null buffered value returns false, and wasNull then reports true.
			bool retVal = false;
			setIsNull(3);
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				oracle.sql.Datum datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null)
				{
					retVal = datum.booleanValue();
				}
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getBoolean(idx + 1);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{161, 56, 130, 135, 185, 136, 141, 99, 202, 135, 176}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override byte getByte(int idx)
		{
			int retVal = 0;
			setIsNull(3);
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				oracle.sql.Datum datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null)
				{
					// The byte is taken from the Datum and truncated without overflow checks.
					retVal = unchecked((byte) ((int) datum.byteValue()));
				}
			}
			else
			{
				setIsNull(4);
				retVal = unchecked((byte) resultSet.getByte(idx + 1));
			}
			return (byte) retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{161, 82, 130, 135, 185, 136, 114, 172, 198, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override short getShort(int idx)
		{
			setIsNull(3);
			long longVal;
			int retVal;
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				// Goes through getLong, which also sets the null state. The range test is applied
				// before narrowing to short.
				longVal = getLong(idx);
				if (longVal > 32767L || longVal < -32768L)
				{
					// The buffered value is range-checked as a long: 40000 is above 32767 and
					// raises error 26, while -32768 passes.
					DatabaseError.throwSqlException(26, "getShort");
				}
				// After the range check the cast keeps the value exactly.
				retVal = unchecked((short) longVal);
			}
			else
			{
				setIsNull(4);
				retVal = unchecked((short) resultSet.getShort(idx + 1));
			}
			return (short) retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{161, 109, 130, 135, 185, 136, 141, 99, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override int getInt(int idx)
		{
			// A null buffered value returns 0. A non-null one is converted by the Datum's
			// intValue.
			int retVal = 0;
			setIsNull(3);
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				oracle.sql.Datum datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null)
				{
					retVal = datum.intValue();
				}
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getInt(idx + 1);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{161, 161, 134, 135, 185, 136, 141, 99, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override float getFloat(int idx)
		{
			// A null buffered value returns 0.0f, and wasNull reports true.
			float retVal = (float) 0;
			setIsNull(3);
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				oracle.sql.Datum datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null)
				{
					retVal = datum.floatValue();
				}
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getFloat(idx + 1);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{161, 187, 134, 135, 185, 136, 141, 99, 202, 135, 176}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override double getDouble(int idx)
		{
			// A null buffered value returns 0.0, and wasNull reports true.
			double retVal = (double) 0;
			setIsNull(3);
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				oracle.sql.Datum datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null)
				{
					retVal = datum.doubleValue();
				}
			}
			else
			{
				setIsNull(4);
				retVal = (double) resultSet.getDouble(idx + 1);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{161, 214, 130, 135, 185, 136, 141, 99, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.math.BigDecimal getBigDecimal(int idx, int scale)
		{
			java.math.BigDecimal retVal = null;
			setIsNull(3);
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				oracle.sql.Datum datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null)
				{
					retVal = datum.bigDecimalValue();
				}
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getBigDecimal(idx + 1);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{161, 240, 130, 135, 185, 136, 141, 99, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override byte[] getBytes(int idx)
		{
			// A null buffered value returns null, not an empty array.
			byte[] retVal = null;
			setIsNull(3);
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				oracle.sql.Datum datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null)
				{
					retVal = datum.getBytes();
				}
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getBytes(idx + 1);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{162, 10, 130, 135, 185, 136, 141, 99, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.sql.Date getDate(int idx)
		{
			java.sql.Date retVal = null;
			setIsNull(3);
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				oracle.sql.Datum datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null)
				{
					// The buffered value is converted by the Datum's own dateValue; no calendar is
					// involved here.
					retVal = datum.dateValue();
				}
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getDate(idx + 1);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{162, 36, 130, 135, 185, 136, 141, 99, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.sql.Time getTime(int idx)
		{
			java.sql.Time retVal = null;
			setIsNull(3);
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				oracle.sql.Datum datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null)
				{
					// No calendar is applied here either; getTime(idx, cal) is the calendar
					// version.
					retVal = datum.timeValue();
				}
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getTime(idx + 1);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{162, 63, 130, 135, 185, 136, 141, 99, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.sql.Timestamp getTimestamp(int idx)
		{
			java.sql.Timestamp retVal = null;
			setIsNull(3);
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				oracle.sql.Datum datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null)
				{
					// The buffered value is converted by the Datum's own timestampValue, with no
					// calendar.
					retVal = datum.timestampValue();
				}
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getTimestamp(idx + 1);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{162, 90, 130, 135, 185, 136, 141, 131, 136, 201, 136, 233, 70, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.io.InputStream getAsciiStream(int idx)
		{
			java.io.InputStream retVal = null;
			setIsNull(3);
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				// The raw slot is read first, so a stored InputStream is handed back as the same
				// object each time this is called.
				object o = getRowBufferAt(idx);
				setIsNull((o != null ? 0 : 1) != 0);
				if (o != null)
				{
					if (o is java.io.InputStream)
						retVal = (java.io.InputStream) o;
					else
					{
						// A buffered non-stream value is converted to a Datum and streamed from
						// it.
						oracle.sql.Datum datum = getRowBufferDatumAt(idx);
						// The Datum from getRowBufferDatumAt produces the ASCII stream itself.
						retVal = datum.asciiStreamValue();
					}
				}
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getAsciiStream(idx + 1);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{162, 128, 130, 135, 191, 0, 136, 141, 134, 136, 204, 104, 108, 136, 136, 184, 136, 216, 237, 71, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.io.InputStream getUnicodeStream(int idx)
		{
			java.io.InputStream retVal = null;
			setIsNull(3);
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				object o = getRowBufferAt(idx);
				setIsNull((o != null ? 0 : 1) != 0);
				if (o != null)
				{
					if (o is java.io.InputStream)
						retVal = (java.io.InputStream) o;
					else
					{
						oracle.sql.Datum datum = getRowBufferDatumAt(idx);
						// The connection's conversion object builds the returned stream; the
						// second argument it gets depends on whether the value is RAW or CHAR.
						DBConversion dbConversion = connection.conversion;
						// The Datum's bytes are wrapped in a ByteArrayInputStream before
						// conversion.
						byte[] bytes = datum.shareBytes();
						// Only RAW and CHAR values can produce a Unicode stream; any other
						// buffered type raises error 4.
						if (datum is oracle.sql.RAW)
							retVal = dbConversion.ConvertStream(new java.io.ByteArrayInputStream(bytes), 3);
						else if (datum is oracle.sql.CHAR)
							retVal = dbConversion.ConvertStream(new java.io.ByteArrayInputStream(bytes), 1);
						else
						{
							DatabaseError.throwSqlException(4, "getUnicodeStream");
						}
					}
				}
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getUnicodeStream(idx + 1);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{162, 180, 130, 135, 185, 136, 141, 131, 136, 201, 136, 233, 70, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.io.InputStream getBinaryStream(int idx)
		{
			java.io.InputStream retVal = null;
			setIsNull(3);
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				// As in getAsciiStream, a stored InputStream is returned as the same object.
				object o = getRowBufferAt(idx);
				setIsNull((o != null ? 0 : 1) != 0);
				if (o != null)
				{
					if (o is java.io.InputStream)
						retVal = (java.io.InputStream) o;
					else
					{
						oracle.sql.Datum datum = getRowBufferDatumAt(idx);
						// Other buffered values produce their stream from the converted Datum.
						retVal = datum.binaryStreamValue();
					}
				}
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getBinaryStream(idx + 1);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{162, 217, 130, 135, 185, 136, 141, 99, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override object getObject(int idx)
		{
			object retVal = null;
			setIsNull(3);
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				// Reads through getOracleObject, so the JDBC value comes from the same buffered
				// Datum.
				oracle.sql.Datum datum = getOracleObject(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null)
				{
					// toJdbc turns the buffered Datum into the standard Java value for its type.
					retVal = datum.toJdbc();
				}
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getObject(idx + 1);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{162, 245, 130, 135, 185, 136, 141, 131, 136, 201, 136, 233, 70, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.io.Reader getCharacterStream(int idx)
		{
			java.io.Reader retVal = null;
			setIsNull(3);
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				object o = getRowBufferAt(idx);
				setIsNull((o != null ? 0 : 1) != 0);
				if (o != null)
				{
					// Only a stored Reader is returned as it is; any other buffered value is first
					// converted to a Datum.
					if (o is java.io.Reader)
						retVal = (java.io.Reader) o;
					else
					{
						oracle.sql.Datum datum = getRowBufferDatumAt(idx);
						retVal = datum.characterStreamValue();
					}
				}
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getCharacterStream(idx + 1);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{163, 28, 130, 135, 185, 136, 141, 99, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.math.BigDecimal getBigDecimal(int idx)
		{
			java.math.BigDecimal retVal = null;
			setIsNull(3);
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				oracle.sql.Datum datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null)
				{
					// Same path as the two-argument overload: the buffered Datum's
					// bigDecimalValue.
					retVal = datum.bigDecimalValue();
				}
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getBigDecimal(idx + 1);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{163, 56, 130, 135, 185, 136, 141, 131, 104, 143, 233, 69, 135, 176}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override object getObject(int idx, java.util.Map map)
		{
			object retVal = null;
			setIsNull(3);
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				// getOracleObject sets ebo itself; the next line sets it again from the result.
				oracle.sql.Datum datum = getOracleObject(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null)
				{
					// Only STRUCT values use the type map; all other types ignore it.
					if (datum is oracle.sql.STRUCT)
					{
						// Only a STRUCT receives the caller's map; other types are converted as in
						// getObject(idx).
						retVal = ((oracle.sql.STRUCT) datum).toJdbc(map);
					}
					else
					{
						retVal = datum.toJdbc();
					}
				}
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getObject(idx + 1, map);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(970), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.sql.Ref getRef(int idx)
		{
			// Returns getREF's result under the JDBC interface type; getBlob, getClob and getArray
			// below do the same for their types.
			return getREF(idx);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(976), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.sql.Blob getBlob(int idx)
		{
			return getBLOB(idx);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(982), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.sql.Clob getClob(int idx)
		{
			return getCLOB(idx);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(989), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.sql.Array getArray(int idx)
		{
			return getARRAY(idx);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{163, 114, 130, 135, 191, 0, 136, 141, 131, 104, 175, 140, 99, 234, 70, 135, 176}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.sql.Date getDate(int idx, java.util.Calendar cal)
		{
			java.sql.Date retVal = null;
			setIsNull(3);
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				oracle.sql.Datum datum = getOracleObject(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null)
				{
					if (datum is oracle.sql.DATE)
					{
						// With a DATE, the calendar is applied directly to the buffered value.
						retVal = ((oracle.sql.DATE) datum).dateValue(cal);
					}
					else
					{
						// A non-DATE value is parsed from its string form before the calendar is
						// applied.
						oracle.sql.DATE dateObj = new oracle.sql.DATE(datum.stringValue());
						if (dateObj != null)
						{
							retVal = dateObj.dateValue(cal);
						}
					}
				}
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getDate(idx + 1, cal);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{163, 152, 130, 135, 191, 0, 136, 141, 131, 104, 175, 140, 99, 234, 70, 135, 176}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.sql.Time getTime(int idx, java.util.Calendar cal)
		{
			java.sql.Time retVal = null;
			setIsNull(3);
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				oracle.sql.Datum datum = getOracleObject(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null)
				{
					if (datum is oracle.sql.DATE)
					{
						// Same choice as in getDate(idx, cal), using timeValue.
						retVal = ((oracle.sql.DATE) datum).timeValue(cal);
					}
					else
					{
						oracle.sql.DATE dateObj = new oracle.sql.DATE(datum.stringValue());
						if (dateObj != null)
						{
							retVal = dateObj.timeValue(cal);
						}
					}
				}
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getTime(idx + 1, cal);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{163, 190, 130, 135, 191, 0, 136, 141, 131, 104, 175, 140, 99, 234, 70, 135, 176}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.sql.Timestamp getTimestamp(int idx, java.util.Calendar cal)
		{
			java.sql.Timestamp retVal = null;
			setIsNull(3);
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				oracle.sql.Datum datum = getOracleObject(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null)
				{
					if (datum is oracle.sql.DATE)
					{
						// Same choice again, using timestampValue.
						retVal = ((oracle.sql.DATE) datum).timestampValue(cal);
					}
					else
					{
						oracle.sql.DATE dateObj = new oracle.sql.DATE(datum.stringValue());
						if (dateObj != null)
						{
							retVal = dateObj.timestampValue(cal);
						}
					}
				}
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getTimestamp(idx + 1, cal);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{163, 231, 130, 109, 167, 237, 69, 253, 69, 226, 61, 129, 106, 194, 176}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.net.URL getURL(int idx)
		{
			java.net.URL url = null;
			// Only columns whose internal type is 96, 1 or 8 are read as text and parsed. A
			// malformed URL becomes error 136, and other types are rejected.
			int jdbcType = getInternalMetadata().getColumnType(idx + 1);
			int internalType = SQLUtil.getInternalType(jdbcType);
			if (internalType == 96 || internalType == 1 || internalType
				 == 8)
			{
				try
				{
					// getString respects buffered edits, so a pending update is parsed instead of
					// the fetched value.
					url = new java.net.URL(getString(idx));
				}
				catch (java.net.MalformedURLException)
				{
					// A malformed URL leaves url null, and the null check below turns that into
					// the error.
					url = null;
				}
				if (url == null)
				{
					DatabaseError.throwSqlException(136);
				}
			}
			else
			{
				// Other column types fail with a plain SQLException that has no driver error code.
				throw new java.sql.SQLException("Conversion to java.net.URL not supported.");
			}
			return url;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{164, 4, 130, 135, 185, 136, 109, 237, 69, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override java.sql.ResultSet getCursor(int idx)
		{
			java.sql.ResultSet retVal = null;
			setIsNull(3);
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				oracle.sql.Datum datum = getOracleObject(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				// A cursor column read from the buffer always raises error 4; the null state is
				// still set first.
				DatabaseError.throwSqlException(4, "getCursor");
			}
			else
			{
				setIsNull(4);
				// Unchanged cursor columns are read from the wrapped result set at idx + 1.
				retVal = resultSet.getCursor(idx + 1);
			}
			return retVal;
		}

		/// <summary>
		/// The typed getters from here to getRAW repeat the getREF shape, each with its own class
		/// check and its own wrapped getter.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{164, 30, 130, 135, 185, 136, 141, 107, 171, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.ROWID getROWID(int idx)
		{
			setIsNull(3);
			oracle.sql.Datum datum;
			oracle.sql.ROWID retVal;
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null && !(datum is oracle.sql.ROWID))
				{
					DatabaseError.throwSqlException(4, "getROWID");
				}
				// A null datum passes the check and is returned as null with wasNull set to true.
				retVal = (oracle.sql.ROWID) datum;
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getROWID(idx + 1);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{164, 60, 130, 135, 185, 136, 141, 107, 171, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.NUMBER getNUMBER(int idx)
		{
			setIsNull(3);
			oracle.sql.Datum datum;
			oracle.sql.NUMBER retVal;
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null && !(datum is oracle.sql.NUMBER))
				{
					DatabaseError.throwSqlException(4, "getNUMBER");
				}
				// A buffered NUMBER comes back as the same object that was stored.
				retVal = (oracle.sql.NUMBER) datum;
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getNUMBER(idx + 1);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{164, 90, 130, 135, 185, 136, 141, 107, 171, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.DATE getDATE(int idx)
		{
			setIsNull(3);
			oracle.sql.Datum datum;
			oracle.sql.DATE retVal;
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null && !(datum is oracle.sql.DATE))
				{
					DatabaseError.throwSqlException(4, "getDATE");
				}
				// Only a DATE passes; a TIMESTAMP in the buffer is rejected here.
				retVal = (oracle.sql.DATE) datum;
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getDATE(idx + 1);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{164, 120, 130, 135, 185, 136, 141, 107, 171, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.TIMESTAMP getTIMESTAMP(int idx)
		{
			setIsNull(3);
			oracle.sql.Datum datum;
			oracle.sql.TIMESTAMP retVal;
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null && !(datum is oracle.sql.TIMESTAMP))
				{
					DatabaseError.throwSqlException(4, "getTIMESTAMP");
				}
				retVal = (oracle.sql.TIMESTAMP) datum;
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getTIMESTAMP(idx + 1);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{164, 150, 130, 135, 185, 136, 141, 107, 171, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.TIMESTAMPTZ getTIMESTAMPTZ(int idx)
		{
			setIsNull(3);
			oracle.sql.Datum datum;
			oracle.sql.TIMESTAMPTZ retVal;
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null && !(datum is oracle.sql.TIMESTAMPTZ))
				{
					DatabaseError.throwSqlException(4, "getTIMESTAMPTZ");
				}
				retVal = (oracle.sql.TIMESTAMPTZ) datum;
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getTIMESTAMPTZ(idx + 1);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{164, 180, 130, 135, 185, 136, 141, 107, 171, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.TIMESTAMPLTZ getTIMESTAMPLTZ(int idx)
		{
			setIsNull(3);
			oracle.sql.Datum datum;
			oracle.sql.TIMESTAMPLTZ retVal;
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null && !(datum is oracle.sql.TIMESTAMPLTZ))
				{
					DatabaseError.throwSqlException(4, "getTIMESTAMPLTZ");
				}
				retVal = (oracle.sql.TIMESTAMPLTZ) datum;
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getTIMESTAMPLTZ(idx + 1);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{164, 210, 130, 135, 185, 136, 141, 107, 171, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.INTERVALDS getINTERVALDS(int idx)
		{
			setIsNull(3);
			oracle.sql.Datum datum;
			oracle.sql.INTERVALDS retVal;
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null && !(datum is oracle.sql.INTERVALDS))
				{
					DatabaseError.throwSqlException(4, "getINTERVALDS");
				}
				retVal = (oracle.sql.INTERVALDS) datum;
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getINTERVALDS(idx + 1);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{164, 240, 130, 135, 185, 136, 141, 107, 171, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.INTERVALYM getINTERVALYM(int idx)
		{
			setIsNull(3);
			oracle.sql.Datum datum;
			oracle.sql.INTERVALYM retVal;
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null && !(datum is oracle.sql.INTERVALYM))
				{
					DatabaseError.throwSqlException(4, "getINTERVALYM");
				}
				retVal = (oracle.sql.INTERVALYM) datum;
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getINTERVALYM(idx + 1);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{165, 44, 130, 135, 185, 136, 141, 107, 171, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.STRUCT getSTRUCT(int idx)
		{
			setIsNull(3);
			oracle.sql.Datum datum;
			oracle.sql.STRUCT retVal;
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null && !(datum is oracle.sql.STRUCT))
				{
					DatabaseError.throwSqlException(4, "getSTRUCT");
				}
				retVal = (oracle.sql.STRUCT) datum;
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getSTRUCT(idx + 1);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{165, 74, 130, 135, 185, 136, 141, 107, 171, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.OPAQUE getOPAQUE(int idx)
		{
			setIsNull(3);
			oracle.sql.Datum datum;
			oracle.sql.OPAQUE retVal;
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null && !(datum is oracle.sql.OPAQUE))
				{
					DatabaseError.throwSqlException(4, "getOPAQUE");
				}
				retVal = (oracle.sql.OPAQUE) datum;
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getOPAQUE(idx + 1);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{165, 134, 130, 135, 185, 136, 141, 107, 171, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.CHAR getCHAR(int idx)
		{
			setIsNull(3);
			oracle.sql.Datum datum;
			oracle.sql.CHAR retVal;
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null && !(datum is oracle.sql.CHAR))
				{
					DatabaseError.throwSqlException(4, "getCHAR");
				}
				retVal = (oracle.sql.CHAR) datum;
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getCHAR(idx + 1);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{165, 164, 130, 135, 185, 136, 141, 107, 171, 201, 135, 175}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.RAW getRAW(int idx)
		{
			setIsNull(3);
			oracle.sql.Datum datum;
			oracle.sql.RAW retVal;
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				datum = getRowBufferDatumAt(idx);
				setIsNull((datum != null ? 0 : 1) != 0);
				if (datum != null && !(datum is oracle.sql.RAW))
				{
					DatabaseError.throwSqlException(4, "getRAW");
				}
				// As with the other typed getters, a buffered value of any other class is rejected
				// rather than converted.
				retVal = (oracle.sql.RAW) datum;
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getRAW(idx + 1);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(1678), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.BFILE getBfile(int idx)
		{
			// Alias that returns getBFILE's result.
			return getBFILE(idx);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{166, 35, 99, 135, 130, 135, 185, 136, 141, 203, 135, 176}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.CustomDatum getCustomDatum(int idx, oracle.sql.CustomDatumFactory factory)
		{
			// The factory is checked before ebo is touched, so after this error wasNull still
			// reflects the previous getter.
			if (factory == null)
			{
				DatabaseError.throwSqlException(68);
			}
			setIsNull(3);
			oracle.sql.Datum curr;
			oracle.sql.CustomDatum retVal;
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				curr = getRowBufferDatumAt(idx);
				setIsNull((curr != null ? 0 : 1) != 0);
				// The factory is called even when the buffered value is null and receives null.
				retVal = factory.create(curr, 0);
			}
			else
			{
				setIsNull(4);
				// On the wrapped path the factory is passed on with the shifted index.
				retVal = resultSet.getCustomDatum(idx + 1, factory);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{166, 65, 99, 135, 130, 135, 185, 136, 141, 203, 135, 176}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override oracle.sql.ORAData getORAData(int idx, oracle.sql.ORADataFactory factory)
		{
			if (factory == null)
			{
				DatabaseError.throwSqlException(68);
			}
			setIsNull(3);
			oracle.sql.Datum curr;
			oracle.sql.ORAData retVal;
			if (isOnInsertRow() || isUpdatingRow() && isRowBufferUpdatedAt(idx))
			{
				curr = getRowBufferDatumAt(idx);
				setIsNull((curr != null ? 0 : 1) != 0);
				// As in getCustomDatum, the factory gets 0 as its second argument and gets null
				// when the buffered slot is null.
				retVal = factory.create(curr, 0);
			}
			else
			{
				setIsNull(4);
				retVal = resultSet.getORAData(idx + 1, factory);
			}
			return retVal;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{166, 97, 114, 172, 141, 136, 191, 56, 127, 3}), MethodImpl(MethodImplOptions.NoInlining)]
		public override java.sql.ResultSetMetaData getMetaData()
		{
			// Metadata requires an open statement, which is checked before any lock is taken.
			if (((OracleStatement) scrollStmt).closed)
			{
				DatabaseError.throwSqlException(9, "getMetaData");
			}
			lock (connection)
			{
				lock (this)
				{
					// A new metadata object is built on each call; the cached rsetMetaData used
					// inside this class is not returned.
					return new OracleResultSetMetaData(connection, (OracleStatement) scrollStmt, 1);
				}
			}
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(1764), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override int findColumn(string columnName)
		{
			// The underlying position is one higher than this class's index, so 1 is subtracted. A
			// name found at underlying column 3 is reported as index 2.
			return resultSet.findColumn(columnName) - 1;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{166, 123, 108}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void setFetchDirection(int value)
		{
			// Fetch settings go straight to the wrapped result set; nothing is stored here.
			resultSet.setFetchDirection(value);
		}

		[LineNumberTable(1778), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized), ThrowsAttribute(typeof(java.sql.SQLException))]
		public override int getFetchDirection()
		{
			return resultSet.getFetchDirection();
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{166, 133, 108}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void setFetchSize(int value)
		{
			resultSet.setFetchSize(value);
		}

		[LineNumberTable(1788), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized), ThrowsAttribute(typeof(java.sql.SQLException))]
		public override int getFetchSize()
		{
			return resultSet.getFetchSize();
		}

		[ThrowsAttribute(typeof(java.sql.SQLException))]
		public override int getType()
		{
			// Returns the type passed at construction.
			return rsetType;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException))]
		public override int getConcurrency()
		{
			return concurrencyType;
		}

		/// <summary>
		/// These three always report false and do not reflect edits made through this object.
		/// </summary>
		[ThrowsAttribute(typeof(java.sql.SQLException))]
		public override bool rowUpdated()
		{
			return false;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException))]
		public override bool rowInserted()
		{
			return false;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException))]
		public override bool rowDeleted()
		{
			return false;
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{166, 172, 104, 135, 102, 102, 102}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void insertRow()
		{
			// insertRow requires a prior moveToInsertRow (error 83 otherwise). The insert buffer
			// is not cleared afterwards.
			if (!isOnInsertRow())
			{
				DatabaseError.throwSqlException(83);
			}
			// The statement is prepared only once, but the binds are set again on every call from
			// the current buffer.
			prepareInsertRowStatement();
			prepareInsertRowBinds();
			executeInsertRow();
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{166, 183, 141, 168, 104, 135, 135, 132, 103, 103, 134, 127, 33, 117}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateRow()
		{
			lock (connection)
			{
				lock (this)
				{
					int numColumnsChanged;
					if (isOnInsertRow())
					{
						DatabaseError.throwSqlException(84);
					}
					// Counts only columns changed since the last clear; indexColsChanged is filled
					// as a side effect and read by the two calls below.
					numColumnsChanged = getNumColumnsChanged();
					// With no changed columns, nothing is prepared or executed.
					if (numColumnsChanged > 0)
					{
						prepareUpdateRowStatement(numColumnsChanged);
						prepareUpdateRowBinds(numColumnsChanged);
						executeUpdateRow();
					}
				}
			}
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{166, 207, 104, 135, 102, 102, 102}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void deleteRow()
		{
			// deleteRow, updateRow and refreshRow are all rejected on the insert row with error
			// 84.
			if (isOnInsertRow())
			{
				DatabaseError.throwSqlException(84);
			}
			// Uses the current row of the wrapped result set. Pending update edits are neither
			// used nor cleared here.
			prepareDeleteRowStatement();
			prepareDeleteRowBinds();
			executeDeleteRow();
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{166, 217, 141, 200, 104, 135, 107, 127, 31, 117}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void refreshRow()
		{
			lock (connection)
			{
				lock (this)
				{
					if (isOnInsertRow())
					{
						DatabaseError.throwSqlException(84);
					}
					// Buffered edits are kept, so changed columns still read from the buffer after
					// the refresh.
					resultSet.refreshRow();
				}
			}
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{166, 243, 104, 129, 167, 104, 145, 104, 145, 102}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void moveToInsertRow()
		{
			// Calling this again while already on the insert row keeps the current buffered
			// values.
			if (isOnInsertRow())
			{
				return;
			}
			isInserting = true;
			if (rowBuffer == null)
			{
				// Arrays are created here at full column count, so getters on a new insert row
				// find empty slots and return nulls.
				rowBuffer = new object[(getColumnCount())];
			}
			if (m_nullIndicator == null)
			{
				m_nullIndicator = new bool[(getColumnCount())];
			}
			// Clears any pending update edits so they are not inserted.
			clearRowBuffer();
		}

		[LineNumberTable(new byte[]{167, 4, 102}), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized), ThrowsAttribute(typeof(java.sql.SQLException))]
		public override void moveToCurrentRow()
		{
			// Ends insert mode and empties the buffer; outside insert mode it does nothing.
			cancelRowInserts();
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{157, 173, 131, 109}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateBoolean(int idx, bool x)
		{
			int myx = (x) ? 1 : 0;
			// The bool is wrapped in java.lang.Boolean so that updateObject converts it by the
			// column's type.
			updateObject(idx, new java.lang.Boolean(myx != 0));
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{157, 172, 164, 109}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateByte(int idx, byte x)
		{
			// Converts through sbyte, so byte 200 is stored as -56.
			int myx = unchecked((sbyte) x);
			updateObject(idx, new java.lang.Integer(myx));
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{157, 170, 67, 109}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateShort(int idx, short x)
		{
			int myx = (int) x;
			// Widened to int and wrapped as java.lang.Integer, the same wrapper that updateByte
			// and updateInt use.
			updateObject(idx, new java.lang.Integer(myx));
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{167, 35, 109}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateInt(int idx, int x)
		{
			// Wrapped in a Java boxed type so that updateObject can convert it by the column's
			// type.
			updateObject(idx, new java.lang.Integer(x));
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{167, 40, 109}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateLong(int idx, long x)
		{
			// Boxed as java.lang.Long; updateFloat and updateDouble below box their values the
			// same way.
			updateObject(idx, new java.lang.Long(x));
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{167, 45, 110}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateFloat(int idx, float x)
		{
			updateObject(idx, new java.lang.Float((float) x));
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{167, 50, 110}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateDouble(int idx, double x)
		{
			updateObject(idx, new java.lang.Double((double) x));
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{167, 56, 104}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateBigDecimal(int idx, java.math.BigDecimal x)
		{
			// Java value objects such as this one and the dates below are passed unchanged to
			// updateObject for conversion.
			updateObject(idx, x);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{167, 66, 104}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateDate(int idx, java.sql.Date x)
		{
			updateObject(idx, x);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{167, 71, 104}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateTime(int idx, java.sql.Time x)
		{
			updateObject(idx, x);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{167, 77, 104}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateTimestamp(int idx, java.sql.Timestamp x)
		{
			updateObject(idx, x);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{167, 83, 143, 141, 140, 199, 136, 102, 132, 125, 129, 138, 253, 69, 226, 61, 130, 103, 194, 240, 69, 236, 69, 136}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateAsciiStream(int idx, java.io.InputStream x, int length)
		{
			// The column type is read first, because it decides whether the stream is read now or
			// buffered.
			int columnType = getInternalMetadata().getColumnType(1 + (idx));
			// A null stream or a length of 0 or less stores an explicit null.
			if (x != null && length > 0)
			{
				if (!isStreamType(columnType))
				{
					// The array is sized to the declared length, which caps how much is read.
					byte[] bytes = new byte[length];
					try
					{
						// A single read of at most length bytes; fewer bytes may arrive. The
						// stream is closed after reading, and nothing read gives a null.
						int bytesRead = x.read(bytes);
						x.close();
						if (bytesRead <= 0)
						{
							updateNull(idx);
							return;
						}
						string tempStr;
						// Bytes are decoded with the platform default encoding.
						tempStr = System.Text.Encoding.Default.GetString(bytes, 0, bytesRead);
						// The decoded text goes through updateString, so it is converted to the
						// column's type like any other string.
						updateString(idx, tempStr);
					}
					catch (java.io.IOException ioException)
					{
						// An I/O failure during the read or the close is rethrown as an
						// SQLException.
						DatabaseError.throwSqlException(ioException);
					}
				}
				else
				{
					// typeInfo entry is {length, kind}; the stream itself is consumed only when
					// the statement executes.
					int[] typeArray = new int[] {length, ASCII_STREAM};
					setRowBufferAt(idx, x, typeArray);
				}
			}
			else
			{
				setRowBufferAt(idx, ((oracle.sql.Datum) null));
			}
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{167, 137, 143, 141, 140, 199, 136, 102, 132, 103, 106, 100, 132, 127, 0, 161, 252, 69, 226, 61, 130, 103, 194, 240, 69, 236, 69, 136}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateBinaryStream(int idx, java.io.InputStream x, int length)
		{
			int columnType = getInternalMetadata().getColumnType(1 + (idx));
			if (x != null && length > 0)
			{
				if (!isStreamType(columnType))
				{
					byte[] bytes = new byte[length];
					try
					{
						// If length is 10 and 6 bytes arrive, 6 is returned and the trim below
						// copies them into a 6-byte array.
						int bytesRead = x.read(bytes);
						x.close();
						if (bytesRead <= 0)
						{
							updateNull(idx);
							return;
						}
						// A short read is trimmed so no trailing zero bytes are stored.
						if (bytesRead < length)
						{
							byte[] newBytes = new byte[bytesRead];
							System.Array.Copy((System.Array) bytes, 0, (System.Array) newBytes, 0, bytesRead);
							bytes = newBytes;
						}
						// updateBytes converts the trimmed bytes to the column's Datum type at
						// once.
						updateBytes(idx, bytes);
					}
					catch (java.io.IOException ioException)
					{
						DatabaseError.throwSqlException(ioException);
					}
				}
				else
				{
					int[] typeArray = new int[] {length, BINARY_STREAM};
					// The entry is {length, kind}, so the bind code later calls setBinaryStream
					// for this column.
					setRowBufferAt(idx, x, typeArray);
				}
			}
			else
			{
				setRowBufferAt(idx, ((oracle.sql.Datum) null));
			}
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{167, 187, 143, 141, 140, 199, 136, 102, 132, 125, 161, 106, 253, 69, 226, 61, 130, 103, 194, 236, 69, 236, 69, 136}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateCharacterStream(int idx, java.io.Reader x, int length)
		{
			int columnType = getInternalMetadata().getColumnType(1 + (idx));
			if (x != null && length > 0)
			{
				if (!isStreamType(columnType))
				{
					// The array is sized to the declared length, which caps how many characters
					// are read.
					char[] chars = new char[length];
					try
					{
						int charsRead = x.read(chars);
						x.close();
						if (charsRead <= 0)
						{
							updateNull(idx);
							return;
						}
						string tempStr;
						// Only the characters read are used: with length 8 and 5 characters read,
						// the string has 5 characters.
						tempStr = new string(chars, 0, charsRead);
						updateString(idx, tempStr);
					}
					catch (java.io.IOException ioException)
					{
						DatabaseError.throwSqlException(ioException);
					}
				}
				else
				{
					// Only the length is recorded; binding takes the Reader path and never reads a
					// stream kind.
					int[] typeArray = new int[] {length};
					setRowBufferAt(idx, x, typeArray);
				}
			}
			else
			{
				setRowBufferAt(idx, ((oracle.sql.Datum) null));
			}
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{167, 233, 104}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateObject(int idx, object obj, int scale)
		{
			// Stores the value through the two-argument updateObject.
			updateObject(idx, obj);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{168, 9, 104}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateROWID(int idx, oracle.sql.ROWID x)
		{
			// The Oracle-typed update methods from here to updateBfile store the Datum unchanged
			// through updateOracleObject.
			updateOracleObject(idx, x);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{168, 14, 104}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateNUMBER(int idx, oracle.sql.NUMBER x)
		{
			updateOracleObject(idx, x);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{168, 19, 104}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateDATE(int idx, oracle.sql.DATE x)
		{
			updateOracleObject(idx, x);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{168, 25, 104}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateINTERVALYM(int idx, oracle.sql.INTERVALYM x)
		{
			updateOracleObject(idx, x);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{168, 31, 104}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateINTERVALDS(int idx, oracle.sql.INTERVALDS x)
		{
			updateOracleObject(idx, x);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{168, 36, 104}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateTIMESTAMP(int idx, oracle.sql.TIMESTAMP x)
		{
			updateOracleObject(idx, x);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{168, 42, 104}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateTIMESTAMPTZ(int idx, oracle.sql.TIMESTAMPTZ x)
		{
			updateOracleObject(idx, x);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{168, 48, 104}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateTIMESTAMPLTZ(int idx, oracle.sql.TIMESTAMPLTZ x)
		{
			updateOracleObject(idx, x);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{168, 58, 104}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateSTRUCT(int idx, oracle.sql.STRUCT x)
		{
			updateOracleObject(idx, x);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{168, 63, 104}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateOPAQUE(int idx, oracle.sql.OPAQUE x)
		{
			updateOracleObject(idx, x);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{168, 73, 104}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateCHAR(int idx, oracle.sql.CHAR x)
		{
			updateOracleObject(idx, x);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{168, 78, 104}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateRAW(int idx, oracle.sql.RAW x)
		{
			updateOracleObject(idx, x);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{168, 93, 104}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateBFILE(int idx, oracle.sql.BFILE x)
		{
			updateOracleObject(idx, x);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{168, 98, 104}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateBfile(int idx, oracle.sql.BFILE x)
		{
			updateOracleObject(idx, x);
		}

		[LineNumberTable(2266), MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute(typeof(java.sql.SQLException))]
		public override void updateCustomDatum(int idx, oracle.sql.CustomDatum x)
		{
			throw new java.lang.Error("wanna do datum = ((CustomDatum) x).toDatum(m_comm)");
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{168, 112, 141, 104}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateORAData(int idx, oracle.sql.ORAData x)
		{
			// The ORAData object builds its own Datum against this connection, and that Datum is
			// buffered without further conversion.
			oracle.sql.Datum datum = x.toDatum(connection);
			updateOracleObject(idx, datum);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{168, 119, 109}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateRef(int idx, java.sql.Ref x)
		{
			// Casts the JDBC interface value to the driver's own REF class; updateBlob, updateClob
			// and updateArray below cast the same way, so a value of another implementation fails
			// the cast.
			updateREF(idx, (oracle.sql.REF) x);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{168, 124, 109}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateBlob(int idx, java.sql.Blob x)
		{
			updateBLOB(idx, (oracle.sql.BLOB) x);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{168, 129, 109}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateClob(int idx, java.sql.Clob x)
		{
			updateCLOB(idx, (oracle.sql.CLOB) x);
		}

		[ThrowsAttribute(typeof(java.sql.SQLException)), LineNumberTable(new byte[]{168, 134, 109}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void updateArray(int idx, java.sql.Array x)
		{
			updateARRAY(idx, (oracle.sql.ARRAY) x);
		}
	}
}
#pragma warning restore 626, 3021, 649
