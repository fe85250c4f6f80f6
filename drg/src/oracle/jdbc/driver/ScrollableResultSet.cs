namespace oracle.jdbc.driver
{
	using System.Runtime.CompilerServices;
	using java.lang;
	using java.math;
	using java.sql;
	using java.util;
	using oracle.jdbc;
	using oracle.jdbc.driver;
	using oracle.jdbc.@internal;
	using oracle.jdbc.util;
	using oracle.sql;
	
	/// <summary> This class overrides oracle.jdbc.driver.OracleResultSetImpl and 
	/// implements server side scrollable cursor.
	/// When JDBC applications set their result set type properly
	/// and execute a scrollable query, this 
	/// class will be instantiated (by reflection).
	/// 
	/// </summary>
	internal class ScrollableResultSet:BaseResultSet
	{
		internal PhysicalConnection connection;
		internal OracleResultSetImpl resultSet;
		internal ScrollRsetStatement scrollStmt;
		internal ResultSetMetaData metadata;
		private int rsetType;
		private int rsetConcurency;
		private int beginColumnIndex;
		private int columnCount;
		private int wasNullState;
		internal OracleResultSetCache rsetCache;
		internal int currentRow;
		private int numRowsCached;
		private bool allRowsCached;
		private int lastRefetchSz;
		private Vector refetchRowids;
		private OraclePreparedStatement refetchStmt;
		private int usrFetchDirection;
		
		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		public const string BUILD_DATE = "Sat_Feb__2_11:39:37_PST_2008";
		
		/// <summary> Constructor. This class should be instantiated
		/// only when ForwardOnlyResultSet constructor is invoked (by reflect).
		/// And, at that time, the type is set to TYPE_SCROLL_INSENSITIVE
		/// Therefore, we DO NOT do any type checking in the constructor.
		/// (JDBC driver determines if the query is scrollable or not
		/// by calling PreparedStatement.setScrollableResultSet(), where
		/// it can test if it is care-free to instantiate this class.
		/// </summary>
		internal ScrollableResultSet(ScrollRsetStatement scrStmt, OracleResultSetImpl rset, int rset_type, int rset_concur)
		{
			
			this.connection = ((OracleStatement) scrStmt).connection;
			this.resultSet = rset;
			this.metadata = null;
			this.scrollStmt = scrStmt;
			this.rsetType = rset_type;
			this.rsetConcurency = rset_concur;
			this.autoRefetch = scrStmt.getAutoRefetch();
			// When the type and concurrency call for a ROWID, it is selected as column 1 ahead of
			// the user's columns, so user column i is read from cache column i + 1. For read-only
			// forward-only or scroll-insensitive sets, no offset is applied.
			this.beginColumnIndex = needIdentifier(rset_type, rset_concur) ? 1 : 0;
			this.columnCount = 0;
			// -1 means no column has been read yet; wasNull throws until getOracleObject sets this
			// to 0 or 1.
			this.wasNullState = - 1;
			
			// A cache supplied by the statement is reused but cleared first, so rows from an
			// earlier execution never show through. Without a supplied cache, a new one is
			// created.
			this.rsetCache = scrStmt.getResultSetCache();
			if (rsetCache == null)
			{
				rsetCache = new OracleResultSetCacheImpl();
			}
			else
			{
				try
				{
					rsetCache.clear();
				}
				catch (java.io.IOException e)
				{
					// IOException by clear()
					DatabaseError.throwSqlException(e);
				}
			}
			
			// 0 means before first row
			this.currentRow = 0;
			
			this.numRowsCached = 0;
			this.allRowsCached = false;
			this.lastRefetchSz = 0;
			this.refetchRowids = null;
			this.refetchStmt = null;
			
			this.usrFetchDirection = FETCH_FORWARD;
			
			// cache unnamed define metadata for performance
			getInternalMetadata();
		}
		
		/// <summary> Note: 
		/// This method return true for implemented resultset types.
		/// If you implement another type of result set sets using this class,
		/// you also have to modify this method accordingly.
		/// 
		/// </summary>
		/// <returns> true if the specified result set type needs to select ROWID.
		/// 
		/// </returns>
		public static bool needIdentifier(int rset_type, int rset_concur)
		{
			// Only these two combinations skip the ROWID column. Every other type and concurrency
			// pair reads with a leading ROWID, which refreshRow needs.
			if (rset_type == TYPE_FORWARD_ONLY && (rset_concur == CONCUR_READ_ONLY))
				return false;
			else if (rset_type == TYPE_SCROLL_INSENSITIVE && rset_concur == CONCUR_READ_ONLY)
				return false;
			else
				return true;
		}
		
		public static bool needCache(int rset_type, int rset_concur)
		{
			// Forward-only never needs a cache. A read-only insensitive set also returns false
			// here, although this class still fills rsetCache for it.
			if (rset_type == TYPE_FORWARD_ONLY)
				return false;
			else if (rset_type == TYPE_SCROLL_INSENSITIVE && (rset_concur == CONCUR_READ_ONLY))
				return false;
			else
				return true;
		}
		
		/// <summary> This method return true if the driver can refresh fetched
		/// records (in its cache).
		/// </summary>
		public static bool supportRefreshRow(int rset_type, int rset_concur)
		{
			if (rset_type == TYPE_FORWARD_ONLY)
				return false;
			else if (rset_type == TYPE_SCROLL_INSENSITIVE && rset_concur == CONCUR_READ_ONLY)
				return false;
			else
				return true;
		}
		
		internal override int getFirstUserColumnIndex()
		{
			return beginColumnIndex;
		}
		
		/// <summary> Returns the metadata of the underlying result set, fetching it once.
		/// </summary>
		private ResultSetMetaData getInternalMetadata()
		{
			if (metadata == null)
				metadata = resultSet.getMetaData();
			return metadata;
		}
		
		/// <summary> Check if we have reached the end of the result set.
		/// Cache all the rows if it's not done yet.
		/// </summary>
		/// <returns> return true is there is no row in the rset.
		/// 
		/// </returns>
		private bool isEmptyResultSet()
		{
			// Any cached row proves the set is non-empty. Otherwise, if reading has already
			// finished, it is empty. If neither holds, this tries to read row 1, which can fetch
			// from the server.
			if (numRowsCached != 0)
				return false;
			else if (allRowsCached)
				return true;
			else
				return !isValidRow(1);
		}
		
		/// <summary> Implements cache loader for cacheAt(). 
		/// We cache rows from the beginning of result set
		/// until the specified row.
		/// <p>
		/// This method returns true is the specified row is valid.
		/// If the specified row is invalid 
		/// (i.e. we tried to cache rows to (numCached + 1)), 
		/// it returns false.
		/// <p>
		/// <b>Note:</b> At the moment, we do not distinguish empty cached row 
		/// and uncached row, since ScrollableResultSet caches
		/// all rows within the row range that has been scanned. We only remember
		/// the boundary of the range to detect overflow in a later visit.
		/// </summary>
		/// <throws>  SQLException  could happen when reading the rset </throws>
		internal virtual bool isValidRow(int i)
		{
			// if we are trying to 'access' the cache
			if (i > 0 && i <= numRowsCached)
			{
				return true;
			}
			//cache all the rows up to i
			else if (i > 0)
			{
				return cacheRowAt(i);
			}
			else
				return false;
		}
		
		//******************* Cache Operations **************************/
		// Note: we'll need an object wrapper that can hold a ResultSet 
		// (when appropriate) and all the data representation of the current 
		// row.
		
		/// <summary> Reads rows from the underlying result set into the cache
		/// until the i-th row is cached or the result set is exhausted.
		/// </summary>
		/// <returns> true if the i-th row is cached
		/// </returns>
		private bool cacheRowAt(int i)
		{
			// Rows are only appended in order, so the cache always holds the unbroken range
			// 1..numRowsCached. For example, asking for row 5 with 2 cached reads rows 3, 4 and 5,
			// or stops early at the end of the set.
			while (numRowsCached < i && resultSet.next())
			{
				for (int j = 0; j < getColumnCount(); j++)
				{
					// The raw bytes are cached and converted to a Datum only when first read, in
					// getCachedDatumValueAt.
					byte[] bytes = resultSet.privateGetBytes(j + 1);
					// numRowsCached is incremented only after every column of the row is stored,
					// so a failure part way through leaves the row counted as uncached.
					putCachedValueAt(numRowsCached + 1, j + 1, bytes);
				}
				numRowsCached++;
			}
			
			// Falling short of row i means the underlying set is exhausted, so no later call needs
			// to read from it again.
			if (numRowsCached < i)
			{
				allRowsCached = true;
				return false;
			}
			return true;
		}
		
		/// <summary> Reads all remaining rows of the underlying result set into the cache.
		/// </summary>
		/// <returns> the number of cached rows
		/// </returns>
		private int cacheAllRows()
		{
			while (resultSet.next())
			{
				for (int j = 0; j < getColumnCount(); j++)
					putCachedValueAt(numRowsCached + 1, j + 1, resultSet.privateGetBytes(j + 1));
				numRowsCached++;
			}
			// After this, isValidRow never fetches, and numRowsCached is the index of the last
			// row.
			allRowsCached = true;
			return numRowsCached;
		}
		
		/// <summary> Remove the specified row from cache.
		/// For TYPE_SCROLL_SENSITIVE ResultSet deleteRow method.
		/// </summary>
		/// <param name="r">the row to remove
		/// 
		/// </param>
		/// <throws>  SQLException </throws>
		private void  removeCachedRowAt(int r)
		{
			try
			{
				((oracle.jdbc.OracleResultSetCache) rsetCache).remove(r);
			}
			catch (java.io.IOException e)
			{
				DatabaseError.throwSqlException(e);
			}
		}
		
		/// <summary> Collects the ROWIDs of up to sz cached rows starting at row r,
		/// moving in the given direction. The ROWIDs are used as bind variables
		/// of the refetch statement.
		/// </summary>
		/// <returns> the number of collected rows
		/// </returns>
		private int get_refetch_size(int r, int sz, int direction)
		{
			// With FETCH_REVERSE the rows are collected downward. For example, r = 10 and sz = 3
			// gives rows 10, 9 and 8.
			int dir = (direction == FETCH_REVERSE) ? - 1 : 1;
			
			int act_sz = 0;
			// The vector is reused between refetches. It holds only the ROWIDs from the latest
			// call.
			if (refetchRowids == null)
				refetchRowids = new Vector(10);
			else
				refetchRowids.removeAllElements();
			
			// Collection stops at the first invalid row, so the count can be less than sz near
			// either end. It is 0 when r itself is invalid.
			for (; act_sz < sz && isValidRow(r + act_sz * dir); act_sz ++)
				refetchRowids.addElement(getCachedDatumValueAt(r + act_sz * dir, 1));
			
			return act_sz;
		}
		
		/// <summary> Prepare sql statement to do refetch to cache
		/// since we can't get SQL text from the server after recreate the cursor,
		/// we have to rebuild the sql text. 
		/// </summary>
		private OraclePreparedStatement prepare_refetch_statement(int rozs)
		{
			// can't prepare statement if size is zero
			// would get a SQLException from Connection.PrepareStatement
			if (rozs < 1)
				DatabaseError.throwSqlException(68);
			
			// The SQL text is generated for exactly rozs ROWID binds, so the statement must be
			// re-prepared whenever the refetch count changes.
			return (OraclePreparedStatement) connection.prepareStatement(((OracleStatement) scrollStmt).sqlObject.getRefetchSqlForScrollableResultSet(this, rozs));
		}
		
		/// <summary> Pass input bind variable info (cached rowid to dcursor) </summary>
		private void  prepare_refetch_binds(OraclePreparedStatement odcp, int rozs)
		{
			// The statement's own binds come first. The ROWID binds follow at copyIndex + 1
			// onward, in the order get_refetch_size collected them.
			int copyIndex = scrollStmt.copyBinds(odcp, 0);
			
			for (int i = 0; i < rozs; i++)
				((OraclePreparedStatement) odcp).setROWID(copyIndex + i + 1, (ROWID) (object)refetchRowids.elementAt(i));
		}
		
		/// <summary> Get data back from refetch 
		/// 
		/// </summary>
		/// <throws>  SQLException </throws>
		private void  save_refetch_results(OracleResultSet lbrs, int offset, int sz, int direction)
		{
			int dir = (direction == FETCH_REVERSE)?- 1:1;
			
			// Refetched rows may come back in any order and some may be missing, so each one is
			// matched to a cached row by comparing ROWID strings.
			while (lbrs.next())
			{
				ROWID rowid = lbrs.getROWID(1);
				
				// check found or not
				int found = 0;
				int j = offset;
				while (found == 0 && j < offset + sz * dir)
				{
					if (((ROWID) getCachedDatumValueAt(j, 1)).stringValue().Equals(rowid.stringValue()))
						found = 1;
					else
						j += dir;
				}
				// A row whose ROWID matches no row in the range is ignored.
				if (found == 0)
					continue;
				
				// Update the cache entry found
				for (int i = 0; i < getColumnCount(); i++)
					putCachedValueAt(j, i + 1, lbrs.getOracleObject(i + 1));
			}
		}
		
		/// <summary> The method cacheAllRows() caches all rows starting from 
		/// 1 to the "last" row of the result set.  This
		/// is a helper method that returns the index of 
		/// the last row. this is that row that resultset.next () 
		/// returns false.
		/// </summary>
		/// <throws>  SQLException </throws>
		private int getLastRow()
		{
			// Finding the last row forces every remaining row into the cache, which can be costly
			// for large sets.
			if (!this.allRowsCached)
			{
				cacheAllRows();
			}
			return this.numRowsCached;
		}
		
		//******************* isXXX methods, not used for scroll rset. **************/
		//**      Override all the methods below, so we return numbers.            **/
		/// <summary> Check if we are after the end of result set.
		/// Since we defined this ScrollableResultSet to be lazy _cache_ loading, i.e.
		/// we do not cache all result row until we have to, we could possible
		/// resume from where we stopped before, therefore the behavior of
		/// calling isAfterLast when currentRow is in the cache is undefined.
		/// <p>
		/// Currently, if we are before first or currently on valid row, we
		/// just return false; otherwise, we return true.
		/// </summary>
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override bool isAfterLast()
		{
			// This returns false for an empty set, before the first row, or on a valid row. Any
			// other position counts as after the last row.
			return (isEmptyResultSet() || ((currentRow <= 0) || isValidRow(currentRow))) ? false : true;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override bool isBeforeFirst()
		{
			// An empty set is never before its first row, even at position 0.
			return !isEmptyResultSet() && currentRow < 1;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override bool isFirst()
		{
			return currentRow == 1;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override bool isLast()
		{
			// Checking currentRow + 1 may fetch one more row from the server to see whether the
			// set continues.
			return !isEmptyResultSet() && isValidRow(currentRow) && !isValidRow(currentRow + 1);
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override bool next()
		{
			// On an empty set the position is left unchanged.
			if (isEmptyResultSet())
				return false;
			
			// Any position below 1 moves to row 1. Past the end, the row number keeps growing
			// while this returns false.
			if (currentRow < 1)
				currentRow = 1;
			else
				currentRow++;
			
			return isValidRow(currentRow);
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override void  beforeFirst()
		{
			if (!isEmptyResultSet())
				currentRow = 0;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override void  afterLast()
		{
			// The position is one past the last row. For example, with 7 rows currentRow becomes
			// 8.
			if (!isEmptyResultSet())
				currentRow = getLastRow() + 1;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override bool first()
		{
			if (isEmptyResultSet())
				return false;
			
			currentRow = 1;
			return isValidRow(currentRow);
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override bool last()
		{
			if (isEmptyResultSet())
				return false;
			
			// getLastRow reads every row, so isValidRow here succeeds without fetching.
			currentRow = getLastRow();
			return isValidRow(currentRow);
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override int getRow()
		{
			// An invalid position, whether before the first row or after the last, is reported as
			// 0.
			if (isValidRow(currentRow))
				return currentRow;
			return 0;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override bool absolute(int row)
		{
			// absolute(0) is rejected before the empty check, so it throws even on an empty set.
			if (row == 0)
				DatabaseError.throwSqlException(68, "absolute (0)");
			
			if (isEmptyResultSet())
				return false;
			
			if (row > 0)
				currentRow = row;
			else if (row < 0)
				currentRow = getLastRow() + 1 + row;
			
			return isValidRow(currentRow);
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override bool relative(int rows)
		{
			if (isEmptyResultSet())
				return false;
			
			// A relative move is allowed only from a valid row. From before the first or after the
			// last row it throws.
			if (isValidRow(currentRow))
			{
				currentRow += rows;
				return isValidRow(currentRow);
			}
			
			DatabaseError.throwSqlException(82, "relative");
			return false;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override bool previous()
		{
			if (isEmptyResultSet())
				return false;
			
			// From after the last row this goes to the last row, not to currentRow - 1. That
			// matters when the position has run further past the end.
			if (isAfterLast())
				currentRow = getLastRow();
			else
				currentRow--;
			
			return isValidRow(currentRow);
		}
		
		/// <returns> The number of columns in the result set
		/// 
		/// </returns>
		/// <throws>  SQLException SQLException </throws>
		internal virtual int getColumnCount()
		{
			// The count is computed once and kept. 0 means it has not been computed yet.
			if (columnCount == 0)
			{
				// When define accessors exist, their count is used, and it includes the ROWID
				// column when one is selected.
				int num_max = resultSet.statement.numberOfDefinePositions;
				if ((resultSet.statement.accessors != null) && (num_max > 0))
				{
					columnCount = num_max;
				}
				else
				{
					columnCount = getInternalMetadata().getColumnCount();
				}
			}
			return columnCount;
		}
		
		
		/// <summary> Retrieves the value of a column in the current row as a
		/// oracle.sql.Datum.  the internal value (byte[]) is looked up
		/// from the cache and then converted to the corresponding
		/// oracle.sql.Datum depending on the column's type.
		/// <p>
		/// Note -- the cached value may have already been converted
		/// to an oracle.sql.Datum, in which case we don't need to recreate it.
		/// </summary>
		/// <param name="r">the index of the row
		/// </param>
		/// <param name="c">the index of the column (this is one-based)
		/// 
		/// </param>
		/// <returns> a oracle.sql.Datum object
		/// 
		/// </returns>
		/// <throws>  SQLException </throws>
		private oracle.sql.Datum getCachedDatumValueAt(int r, int c)
		{
			object cached = null;
			
			try
			{
				cached = rsetCache.get(r, c);
			}
			catch (java.io.IOException e)
			{
				DatabaseError.throwSqlException(e);
			}
			
			oracle.sql.Datum dat = null;
			
			// A null entry means no value was cached at that position, and it is returned as null.
			if (cached != null)
			{
				if (cached is oracle.sql.Datum)
				{
					dat = (oracle.sql.Datum) cached;
				}
				else if (((byte[]) cached).Length > 0)
				{
					// lazy unpacking of the data happens here
					// based on column type, create corresponding oracle.sql.xxx object
					int maxFieldSize = getInternalMetadata().getColumnDisplaySize(c);
					
					// apply max field setting from statement if it is smaller
					int stmtMaxFieldSize = scrollStmt.getMaxFieldSize();
					// The statement's max field size only narrows the display size. Zero or a
					// larger value leaves the column size in place.
					if (stmtMaxFieldSize > 0 && stmtMaxFieldSize < maxFieldSize)
						maxFieldSize = stmtMaxFieldSize;
					
					string nullString = null;
					int nullInt = getInternalMetadata().getColumnType(c);
					
					// These object types need their SQL type name to build the Datum, so the name
					// is passed. Other types get null.
					if ((nullInt == Types.REF) || (nullInt == Types.STRUCT) || (nullInt == OracleTypes.JAVA_STRUCT) || (nullInt == OracleTypes.OPAQUE) || (nullInt == Types.ARRAY))
					{
						nullString = getInternalMetadata().getColumnTypeName(c);
					}
					
					int intType = SQLUtil.getInternalType(getInternalMetadata().getColumnType(c));
					
					// Accessors are indexed from zero while c is one-based, so accessor c - 1
					// belongs to cache column c.
					int fou = resultSet.statement.accessors[c - 1].formOfUse;
					
					// special case for CHAR, VARCHAR etc in National Charset
					if ((fou == 2) && ((intType == 96) || (intType == 1) || (intType == 8) || (intType == 112)))
					{
						dat = SQLUtil.makeNDatum(connection, (byte[]) cached, intType, nullString, (short) fou, maxFieldSize);
					}
					else
					{
						dat = SQLUtil.makeDatum(((oracle.jdbc.@internal.OracleConnection) connection), (byte[]) cached, intType, nullString, maxFieldSize);
					}
					
					try
					{
						// The converted Datum replaces the raw bytes in the cache, so each cell is
						// converted at most once.
						rsetCache.put(r, c, dat);
					}
					catch (java.io.IOException e)
					{
						DatabaseError.throwSqlException(e);
					}
				}
				else
				{
					try
					{
						rsetCache.put(r, c, null);
					}
					catch (java.io.IOException e)
					{
						DatabaseError.throwSqlException(e);
					}
				}
			}
			return dat;
		}
		
		/// <summary> Returns the raw cached value of the given row and column. </summary>
		private object getCachedValueAt(int r, int c)
		{
			try
			{
				return rsetCache.get(r, c);
			}
			catch (java.io.IOException e)
			{
				DatabaseError.throwSqlException(e);
			}
			return null;
		}
		
		//******************** Strongly typed accesor methods ***********************
		// These methods are documented as java.sql API javadoc.  
		// Refer to the java.sql.ResultSet API spec for the details of
		// each method.
		/// <summary> Get the value of a column in the current row as a Java object</summary>
		/// <param name="i">column index, first column is 1
		/// 
		/// </param>
		/// <returns> a Java object that represents the value of the referenced
		/// SQL type.
		/// </returns>
		/// <throws>  SQLException </throws>
		/// <seealso cref="getObject">
		/// </seealso>
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override oracle.sql.Datum getOracleObject(int i)
		{
			// The state is reset before validation, so a failed read leaves wasNull throwing
			// rather than reporting a stale result.
			wasNullState = - 1;
			
			if (! isValidRow(currentRow))
				DatabaseError.throwSqlException(11);
			// i is checked against getColumnCount, which may include the ROWID column, and is then
			// shifted by beginColumnIndex for the cache lookup.
			if (i < 1 || i > getColumnCount())
				DatabaseError.throwSqlException(3);
			
			oracle.sql.Datum ret_val = getCachedDatumValueAt(currentRow, i + beginColumnIndex);
			wasNullState = (ret_val == null)?1:0;
			
			return ret_val;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override bool wasNull()
		{
			// wasNull is meaningful only after a column has been read on this result set.
			if (wasNullState == - 1)
				DatabaseError.throwSqlException(24);
			return wasNullState == 1;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override java.sql.Statement getStatement()
		{
			return (java.sql.Statement) scrollStmt;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		internal virtual void  resetBeginColumnIndex()
		{
			// After this, user column i maps straight to cache column i with no ROWID offset.
			// getMetaData and findColumn follow the same change.
			beginColumnIndex = 0;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		internal virtual java.sql.ResultSet getResultSet()
		{
			return resultSet;
		}
		
		/// <summary> Removes the given row from the cache and moves the cursor accordingly.
		/// </summary>
		/// <returns> 1 if the row was removed, 0 otherwise
		/// </returns>
		[MethodImpl(MethodImplOptions.Synchronized)]
		internal virtual int removeRowInCache(int i)
		{
			// Removing row i shifts later rows down by one. The cursor moves back when it sits at
			// or after i, so it stays on the same logical row.
			if (!isEmptyResultSet() && isValidRow(i))
			{
				removeCachedRowAt(i);
				numRowsCached--;
				if (i <= currentRow)
					currentRow--;
				return 1;
			}
			return 0;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override bool getBoolean(int i)
		{
			oracle.sql.Datum o = getOracleObject(i);
			// SQL NULL reads as false. The numeric getters below read it as 0, as in the JDBC
			// convention, and wasNull tells the two apart.
			return (o != null) && o.booleanValue();
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override byte getByte(int i)
		{
			oracle.sql.Datum o = getOracleObject(i);
			return (o == null)?(byte) 0:o.byteValue();
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override short getShort(int i)
		{
			long l = getLong(i);
			if (l > short.MaxValue || l < short.MinValue)
				DatabaseError.throwSqlException(26, "getShort");
			return (short) l;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override int getInt(int i)
		{
			oracle.sql.Datum o = getOracleObject(i);
			return (o == null)?0:o.intValue();
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override long getLong(int i)
		{
			oracle.sql.Datum o = getOracleObject(i);
			return (o == null)?0:o.longValue();
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override float getFloat(int i)
		{
			oracle.sql.Datum o = getOracleObject(i);
			return (o == null)?0f:o.floatValue();
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override double getDouble(int i)
		{
			oracle.sql.Datum o = getOracleObject(i);
			return (o == null)?0.0:o.doubleValue();
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override byte[] getBytes(int i)
		{
			oracle.sql.Datum d = getOracleObject(i);
			
			if (d != null)
			{
				if (d is oracle.sql.RAW)
					return ((oracle.sql.RAW) d).shareBytes();
				else
					DatabaseError.throwSqlException(4, "getBytes");
			}
			
			return null;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override java.sql.Date getDate(int i)
		{
			oracle.sql.Datum d = getOracleObject(i);
			java.sql.Date ret = null;
			
			if (d != null)
			{
				ResultSetMetaData md = getInternalMetadata();
				int type = md.getColumnType(i + beginColumnIndex);
				
				// The time-zone types need the connection to convert. Any other Datum uses its own
				// dateValue.
				if (type == OracleTypes.TIMESTAMPLTZ)
					ret = ((oracle.sql.TIMESTAMPLTZ) d).dateValue((java.sql.Connection) connection);
				else if (type == OracleTypes.TIMESTAMPTZ)
					ret = ((oracle.sql.TIMESTAMPTZ) d).dateValue(connection);
				else if (type == Types.TIMESTAMP)
					ret = ((oracle.sql.TIMESTAMP) d).dateValue();
				else
					ret = d.dateValue();
			}
			
			return ret;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override java.sql.Time getTime(int i)
		{
			oracle.sql.Datum d = getOracleObject(i);
			java.sql.Time ret = null;
			
			if (d != null)
			{
				ResultSetMetaData md = getInternalMetadata();
				int type = md.getColumnType(i + beginColumnIndex);
				
				if (type == OracleTypes.TIMESTAMPLTZ)
					ret = ((oracle.sql.TIMESTAMPLTZ) d).timeValue((java.sql.Connection) connection);
				else if (type == OracleTypes.TIMESTAMPTZ)
					ret = ((oracle.sql.TIMESTAMPTZ) d).timeValue(connection);
				else if (type == Types.TIMESTAMP)
					ret = ((oracle.sql.TIMESTAMP) d).timeValue();
				else
					ret = d.timeValue();
			}
			
			return ret;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override java.sql.Timestamp getTimestamp(int i)
		{
			oracle.sql.Datum d = getOracleObject(i);
			java.sql.Timestamp ret = null;
			
			if (d != null)
			{
				ResultSetMetaData md = getInternalMetadata();
				int type = md.getColumnType(i + beginColumnIndex);
				
				// Local-time-zone timestamps use the statement's default calendar.
				if (type == OracleTypes.TIMESTAMPLTZ)
					ret = ((oracle.sql.TIMESTAMPLTZ) d).timestampValue(connection, ((OracleStatement) scrollStmt).getDefaultCalendar());
				else if (type == OracleTypes.TIMESTAMPTZ)
					ret = ((oracle.sql.TIMESTAMPTZ) d).timestampValue(connection);
				else if (type == Types.TIMESTAMP)
					ret = ((oracle.sql.TIMESTAMP) d).timestampValue();
				else
					ret = d.timestampValue();
			}
			
			return ret;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override java.io.InputStream getAsciiStream(int i)
		{
			oracle.sql.Datum d = getOracleObject(i);
			return (d == null)?null:d.asciiStreamValue();
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override java.io.InputStream getUnicodeStream(int i)
		{
			oracle.sql.Datum d = getOracleObject(i);
			
			if (d != null)
			{
				DBConversion conversion = connection.conversion;
				byte[] bytes = d.shareBytes();
				
				if (d is oracle.sql.RAW)
					return conversion.ConvertStream(new java.io.ByteArrayInputStream(bytes), 3);
				else if (d is oracle.sql.CHAR)
					return conversion.ConvertStream(new java.io.ByteArrayInputStream(bytes), 1);
				else
					DatabaseError.throwSqlException(4, "getUnicodeStream");
			}
			
			return null;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override java.io.InputStream getBinaryStream(int i)
		{
			oracle.sql.Datum d = getOracleObject(i);
			return (d == null)?null:d.binaryStreamValue();
		}
		
		public override object getObject(int i)
		{
			return getObject(i, connection.getTypeMap());
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override java.io.Reader getCharacterStream(int i)
		{
			oracle.sql.Datum d = getOracleObject(i);
			return (d == null)?null:d.characterStreamValue();
		}
		
		public override BigDecimal getBigDecimal(int i)
		{
			return getBigDecimal(i, 0);
		}
		
		/// <summary> <B>JDK1.2</B> map is intentionally ignored. Returns an object of the default
		/// type in the default Java mapping for its underlying SQL type.
		/// 
		/// </summary>
		/// <param name="i">column index first column is 1
		/// </param>
		/// <param name="map">used for STRUCT values only
		/// 
		/// </param>
		/// <returns> and object that represents the SQL value in the
		/// default Java type
		/// 
		/// </returns>
		/// <throws>  SQLException if a database error </throws>
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override object getObject(int i, java.util.Map map)
		{
			oracle.sql.Datum d = getOracleObject(i);
			
			if (d != null)
			{
				if (d is oracle.sql.STRUCT)
					return ((oracle.sql.STRUCT) d).toJdbc(map);
				else
					return d.toJdbc();
			}
			else
				return null;
		}
		
		/// <summary> Get the value of a column in the current row as a
		/// java.lang.BigDecimal object.
		/// 
		/// </summary>
		/// <param name="i">column index, first column is 1
		/// </param>
		/// <param name="scale">not used
		/// 
		/// </param>
		/// <returns> Column value
		/// 
		/// </returns>
		/// <throws>  SQLException Data conversion exception </throws>
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override BigDecimal getBigDecimal(int i, int scale)
		{
			oracle.sql.Datum d = getOracleObject(i);
			if (d != null)
				return d.bigDecimalValue();
			return null;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override java.sql.Ref getRef(int i)
		{
			return getREF(i);
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override java.sql.Blob getBlob(int i)
		{
			return getBLOB(i);
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override java.sql.Clob getClob(int i)
		{
			return getCLOB(i);
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override java.sql.Array getArray(int i)
		{
			return getARRAY(i);
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override java.sql.Date getDate(int i, Calendar cal)
		{
			oracle.sql.Datum d = getOracleObject(i);
			java.sql.Date ret = null;
			
			if (d != null)
			{
				ResultSetMetaData md = getInternalMetadata();
				int type = md.getColumnType(i + beginColumnIndex);
				
				if (type == OracleTypes.TIMESTAMPLTZ)
					ret = new java.sql.Date(((oracle.sql.TIMESTAMPLTZ) d).timestampValue(connection, cal).getTime());
				else if (type == OracleTypes.TIMESTAMPTZ)
					ret = new java.sql.Date(((oracle.sql.TIMESTAMPTZ) d).timestampValue(connection).getTime());
				else if (type == Types.DATE)
					ret = ((oracle.sql.DATE) d).dateValue(cal);
				else if (type == Types.TIMESTAMP)
					ret = new java.sql.Date(((oracle.sql.TIMESTAMP) d).timestampValue().getTime());
				else
					DatabaseError.throwSqlException(4, "getDate");
			}
			
			return ret;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override java.sql.Time getTime(int i, Calendar cal)
		{
			oracle.sql.Datum d = getOracleObject(i);
			java.sql.Time ret = null;
			
			if (d != null)
			{
				ResultSetMetaData md = getInternalMetadata();
				int type = md.getColumnType(i + beginColumnIndex);
				
				if (type == OracleTypes.TIMESTAMPLTZ)
					ret = new java.sql.Time(((oracle.sql.TIMESTAMPLTZ) d).timestampValue(connection, cal).getTime());
				else if (type == OracleTypes.TIMESTAMPTZ)
					ret = new java.sql.Time(((oracle.sql.TIMESTAMPTZ) d).timestampValue(connection).getTime());
				else if (type == Types.DATE)
					ret = ((oracle.sql.DATE) d).timeValue(cal);
				else if (type == Types.TIMESTAMP)
					ret = new java.sql.Time(((oracle.sql.TIMESTAMP) d).timestampValue().getTime());
				else
					DatabaseError.throwSqlException(4, "getTime");
			}
			
			return ret;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override java.sql.Timestamp getTimestamp(int i, Calendar cal)
		{
			oracle.sql.Datum d = getOracleObject(i);
			java.sql.Timestamp ret = null;
			
			if (d != null)
			{
				ResultSetMetaData md = getInternalMetadata();
				int type = md.getColumnType(i + beginColumnIndex);
				
				if (type == OracleTypes.TIMESTAMPLTZ)
					ret = ((oracle.sql.TIMESTAMPLTZ) d).timestampValue(connection, cal);
				else if (type == OracleTypes.TIMESTAMPTZ)
					ret = ((oracle.sql.TIMESTAMPTZ) d).timestampValue(connection);
				else if (type == Types.DATE)
					ret = ((oracle.sql.DATE) d).timestampValue(cal);
				else if (type == Types.TIMESTAMP)
					ret = ((oracle.sql.TIMESTAMP) d).timestampValue();
				else
					DatabaseError.throwSqlException(4, "getTimestamp");
			}
			
			return ret;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override java.net.URL getURL(int i)
		{
			java.net.URL url = null;
			int type = getInternalMetadata().getColumnType(i + beginColumnIndex);
			int intType = SQLUtil.getInternalType(type);
			
			// Only character column types are converted. The column text must parse as a URL.
			if (intType == 96 || intType == 1 || intType == 8)
			{
				try
				{
					url = new java.net.URL(getString(i));
				}
				catch (java.net.MalformedURLException)
				{
					DatabaseError.throwSqlException(136);
				}
			}
			else
				throw new SQLException("Conversion to java.net.URL not supported.");
			
			return url;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override java.sql.ResultSet getCursor(int i)
		{
			DatabaseError.throwSqlException(4, "getCursor");
			return null;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override oracle.sql.ROWID getROWID(int i)
		{
			oracle.sql.Datum d = getOracleObject(i);
			
			if (d != null)
			{
				if (d is oracle.sql.ROWID)
					return (oracle.sql.ROWID) d;
				else
					DatabaseError.throwSqlException(4, "getROWID");
			}
			
			return null;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override oracle.sql.NUMBER getNUMBER(int i)
		{
			oracle.sql.Datum d = getOracleObject(i);
			
			if (d != null)
			{
				if (d is oracle.sql.NUMBER)
					return (oracle.sql.NUMBER) d;
				else
					DatabaseError.throwSqlException(4, "getNUMBER");
			}
			
			return null;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override oracle.sql.DATE getDATE(int i)
		{
			oracle.sql.Datum d = getOracleObject(i);
			
			if (d != null)
			{
				if (d is oracle.sql.DATE)
					return (oracle.sql.DATE) d;
				else
					DatabaseError.throwSqlException(4, "getDATE");
			}
			
			return null;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override oracle.sql.TIMESTAMP getTIMESTAMP(int i)
		{
			oracle.sql.Datum d = getOracleObject(i);
			
			if (d != null)
			{
				if (d is oracle.sql.TIMESTAMP)
					return (oracle.sql.TIMESTAMP) d;
				else
					DatabaseError.throwSqlException(4, "getTIMESTAMP");
			}
			
			return null;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override oracle.sql.TIMESTAMPTZ getTIMESTAMPTZ(int i)
		{
			oracle.sql.Datum d = getOracleObject(i);
			
			if (d != null)
			{
				if (d is oracle.sql.TIMESTAMPTZ)
					return (oracle.sql.TIMESTAMPTZ) d;
				else
					DatabaseError.throwSqlException(4, "getTIMESTAMPTZ");
			}
			
			return null;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override oracle.sql.TIMESTAMPLTZ getTIMESTAMPLTZ(int i)
		{
			oracle.sql.Datum d = getOracleObject(i);
			
			if (d != null)
			{
				if (d is oracle.sql.TIMESTAMPLTZ)
					return (oracle.sql.TIMESTAMPLTZ) d;
				else
					DatabaseError.throwSqlException(4, "getTIMESTAMPLTZ");
			}
			
			return null;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override oracle.sql.INTERVALDS getINTERVALDS(int i)
		{
			oracle.sql.Datum d = getOracleObject(i);
			
			if (d != null)
			{
				if (d is oracle.sql.INTERVALDS)
					return (oracle.sql.INTERVALDS) d;
				else
					DatabaseError.throwSqlException(4, "getINTERVALDS");
			}
			
			return null;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override oracle.sql.INTERVALYM getINTERVALYM(int i)
		{
			oracle.sql.Datum d = getOracleObject(i);
			
			if (d != null)
			{
				if (d is oracle.sql.INTERVALYM)
					return (oracle.sql.INTERVALYM) d;
				else
					DatabaseError.throwSqlException(4, "getINTERVALYM");
			}
			
			return null;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override oracle.sql.STRUCT getSTRUCT(int i)
		{
			oracle.sql.Datum d = getOracleObject(i);
			
			if (d != null)
			{
				if (d is oracle.sql.STRUCT)
					return (oracle.sql.STRUCT) d;
				else
					DatabaseError.throwSqlException(4, "getSTRUCT");
			}
			
			return null;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override oracle.sql.OPAQUE getOPAQUE(int i)
		{
			oracle.sql.Datum d = getOracleObject(i);
			
			if (d != null)
			{
				if (d is oracle.sql.OPAQUE)
					return (oracle.sql.OPAQUE) d;
				else
					DatabaseError.throwSqlException(4, "getOPAQUE");
			}
			
			return null;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override oracle.sql.CHAR getCHAR(int i)
		{
			oracle.sql.Datum d = getOracleObject(i);
			
			if (d != null)
			{
				if (d is oracle.sql.CHAR)
					return (oracle.sql.CHAR) d;
				else
					DatabaseError.throwSqlException(4, "getCHAR");
			}
			
			return null;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override oracle.sql.RAW getRAW(int i)
		{
			oracle.sql.Datum d = getOracleObject(i);
			
			if (d != null)
			{
				if (d is oracle.sql.RAW)
					return (oracle.sql.RAW) d;
				else
					DatabaseError.throwSqlException(4, "getRAW");
			}
			
			return null;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override oracle.sql.BFILE getBfile(int i)
		{
			return getBFILE(i);
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override oracle.sql.CustomDatum getCustomDatum(int i, oracle.sql.CustomDatumFactory factory)
		{
			oracle.sql.Datum d = getOracleObject(i);
			// A null Datum is passed to the factory unchanged, and the factory decides what SQL
			// NULL becomes.
			return factory.create(d, 0);
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override oracle.sql.ORAData getORAData(int i, oracle.sql.ORADataFactory factory)
		{
			oracle.sql.Datum d = getOracleObject(i);
			return factory.create(d, 0);
		}
		
		/// <summary> JDBC 2.0
		/// 
		/// Get the value of a column in the current row of the ref object as a
		/// Ref object.  Since the underlying data is always REF object, there
		/// is no conversion needed.  So, this is in fact merely a type cast that
		/// has no runtime penalty at all.
		/// 
		/// </summary>
		/// <param name="i">column index, first column is 1
		/// </param>
		/// <returns> a Ref object
		/// 
		/// </returns>
		/// <throws>  SQLException Data conversion exception </throws>
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override oracle.sql.REF getREF(int i)
		{
			oracle.sql.Datum d = getOracleObject(i);
			
			if (d != null)
			{
				if (d is oracle.sql.REF)
					return (oracle.sql.REF) d;
				else
					DatabaseError.throwSqlException(4, "getREF");
			}
			
			return null;
		}
		
		/// <summary> JDBC 2.0
		/// 
		/// Get the value of a column in the current row of the blob object as a
		/// Blob object.  Since the underlying data is always BLOB object, there
		/// is no conversion needed. So, this is in fact merely a type cast that
		/// has no runtime penalty at all.
		/// 
		/// </summary>
		/// <param name="i">column index, first column is 1
		/// </param>
		/// <returns> a Blob object
		/// 
		/// </returns>
		/// <throws>  SQLException Data conversion exception </throws>
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override oracle.sql.BLOB getBLOB(int i)
		{
			oracle.sql.Datum d = getOracleObject(i);
			
			if (d != null)
			{
				if (d is oracle.sql.BLOB)
					return (oracle.sql.BLOB) d;
				else
					DatabaseError.throwSqlException(4, "getBLOB");
			}
			
			return null;
		}
		
		/// <summary> JDBC 2.0
		/// 
		/// Get the value of a column in the current row of the cblob object as a
		/// Clob object.  Since the underlying data is always CLOB object, there
		/// is no conversion needed.  So, this is in fact merely a type cast that
		/// has no runtime penalty at all.
		/// 
		/// </summary>
		/// <param name="i">column index, first column is 1
		/// </param>
		/// <returns> a Clob object
		/// 
		/// </returns>
		/// <throws>  SQLException Data conversion exception </throws>
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override CLOB getCLOB(int i)
		{
			oracle.sql.Datum d = getOracleObject(i);
			
			if (d != null)
			{
				if (d is oracle.sql.CLOB)
					return (oracle.sql.CLOB) d;
				else
					DatabaseError.throwSqlException(4, "getCLOB");
			}
			
			return null;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override oracle.sql.ARRAY getARRAY(int i)
		{
			oracle.sql.Datum d = getOracleObject(i);
			
			if (d != null)
			{
				if (d is oracle.sql.ARRAY)
					return (oracle.sql.ARRAY) d;
				else
					DatabaseError.throwSqlException(4, "getARRAY");
			}
			
			return null;
		}
		
		/// <summary> Get the value of a column in the current row as a Java String</summary>
		/// <param name="i">column index first column is 1
		/// 
		/// </param>
		/// <returns> the column value, null for SQL NULL
		/// 
		/// </returns>
		/// <throws>  SQLException if a database error </throws>
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override System.String getString(int i)
		{
			oracle.sql.Datum d = getOracleObject(i);
			
			if (d != null)
			{
				// A CLOB is read in full through getSubString, since stringValue is limited to
				// 32k. Lengths beyond int range are cut by the cast.
				if (getInternalMetadata().getColumnType(i + beginColumnIndex) == OracleTypes.CLOB)
				{
					// if this is CLOB then return the full string since stringValue() is
					// limited to 32k
					CLOB dd = (oracle.sql.CLOB) d;
					return dd.getSubString(1, (int) dd.length()); // return the whole thing!
				}
				else
					return d.stringValue();
			}
			else
				return null;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override BFILE getBFILE(int i)
		{
			oracle.sql.Datum d = getOracleObject(i);
			
			if (d != null)
			{
				if (d is oracle.sql.BFILE)
					return (oracle.sql.BFILE) d;
				else
					DatabaseError.throwSqlException(4, "getBFILE");
			}
			
			return null;
		}
		
		public override ResultSetMetaData getMetaData()
		{
			// The connection lock is taken before this object's lock, in the same order as
			// refreshRowsInCache and close, so these paths cannot deadlock one another.
			lock (connection)
			{
				lock (this)
				{
					return new OracleResultSetMetaData(connection, (OracleStatement) scrollStmt, beginColumnIndex);
				}
			}
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override int findColumn(System.String columnName)
		{
			// The underlying set counts the ROWID column, so its index is shifted back to the
			// user's numbering.
			return resultSet.findColumn(columnName) - beginColumnIndex;
		}
		
		//fetch direction/size
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override void  setFetchDirection(int direction)
		{
			if (direction == FETCH_FORWARD)
			{
				usrFetchDirection = direction;
			}
			else if (direction == FETCH_REVERSE || direction == FETCH_UNKNOWN)
			{
				// Reverse and unknown are stored with a warning. getFetchDirection still reports
				// forward.
				usrFetchDirection = direction;
				sqlWarning = DatabaseError.addSqlWarning(sqlWarning, 87);
			}
			else
				DatabaseError.throwSqlException(68, "setFetchDirection");
		}
		
		/// <summary> The default fetch direction for result sets generated
		/// from this connection is fetch forward.
		/// </summary>
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override int getFetchDirection()
		{
			return FETCH_FORWARD;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override void  setFetchSize(int rows)
		{
			resultSet.setFetchSize(rows);
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override int getFetchSize()
		{
			return resultSet.getFetchSize();
		}
		
		public override int getType()
		{
			return rsetType;
		}
		
		public override int getConcurrency()
		{
			return rsetConcurency;
		}
		
		/// <summary> Refetches the current row (and following rows up to the fetch size)
		/// from the database into the cache.
		/// </summary>
		public override void  refreshRow()
		{
			// A refresh looks rows up by ROWID, so it is only possible when a ROWID column is
			// selected.
			if (!needIdentifier(rsetType, rsetConcurency))
				DatabaseError.throwSqlException(23, "refreshRow");
			
			if (isValidRow(currentRow))
			{
				int direction = getFetchDirection();
				
				try
				{
					// Up to the fetch size rows starting at the current row are refreshed, not
					// just the current row.
					refreshRowsInCache(currentRow, getFetchSize(), direction);
				}
				catch (SQLException e)
				{
					DatabaseError.throwSqlException(e, 90, "Unsupported syntax for refreshRow()");
				}
			}
			else
				DatabaseError.throwSqlException(82, "refreshRow");
		}
		
		/// <summary> Writes a value into the cached current row. Only allowed for
		/// updatable result sets.
		/// </summary>
		public virtual void  setCurrentRowValueAt(object caller, int c, object val)
		{
			// Only an UpdatableResultSet may write into the cache. Any other caller throws.
			if (caller is UpdatableResultSet)
				putCachedValueAt(currentRow, c, val);
			else
				DatabaseError.throwSqlException(1);
		}
		
		/// <summary> Refetches up to sz cached rows, starting at offset and moving in
		/// the given direction, and stores the fresh values in the cache.
		/// </summary>
		/// <returns> return the number of actual refetched rows
		/// 
		/// </returns>
		/// <throws>  SQLException SQLException </throws>
		internal virtual int refreshRowsInCache(int offset, int sz, int direction)
		{
			lock (connection)
			{
				lock (this)
				{
					OracleResultSet lbrs = null;
					
					// The ROWIDs are collected before any statement work, and no server round trip
					// happens when none are found.
					int actual_sz = get_refetch_size(offset, sz, direction);
					
					try
					{
						if (actual_sz > 0)
						{
							// The prepared refetch statement is kept and reused while the row
							// count stays the same. A change closes it and prepares a new one
							// sized to the new count.
							if (actual_sz != lastRefetchSz)
							{
								if (refetchStmt != null)
									refetchStmt.close();
								
								refetchStmt = prepare_refetch_statement(actual_sz);
								refetchStmt.setQueryTimeout(((OracleStatement) scrollStmt).getQueryTimeout());
								
								lastRefetchSz = actual_sz;
							}
							
							prepare_refetch_binds(refetchStmt, actual_sz);
							lbrs = (OracleResultSet) refetchStmt.executeQuery();
							
							save_refetch_results(lbrs, offset, actual_sz, direction);
						}
					}
					finally
					{
						// The refetch result set is closed even when binding or saving throws. The
						// statement itself stays open for reuse.
						if (lbrs != null)
							lbrs.close();
					}
					return actual_sz;
				}
			}
		}
		
		/// <summary> Write the value of a column in the current row as a Datum </summary>
		/// <throws>  SQLException </throws>
		private void  putCachedValueAt(int r, int c, object val)
		{
			// cache object representation of the value
			try
			{
				rsetCache.put(r, c, val);
			}
			catch (java.io.IOException e)
			{
				DatabaseError.throwSqlException(e);
			}
		}
		
		public override void  close()
		{
			lock (connection)
			{
				lock (this)
				{
					// The underlying set, the refetch statement and the statement notification are
					// handled before the fields are cleared. Each is skipped when already null, so
					// a second close skips them all.
					if (resultSet != null)
						resultSet.close();
					
					if (refetchStmt != null)
						refetchStmt.close();
					
					if (scrollStmt != null)
						scrollStmt.notifyCloseRset();
					
					if (refetchRowids != null)
						refetchRowids.removeAllElements();
					
					resultSet = null;
					scrollStmt = null;
					refetchStmt = null;
					refetchRowids = null;
					metadata = null;
					
					try
					{
						if (rsetCache != null)
						{
							// The cache is cleared before it is closed. An IOException from either
							// is rethrown as an SQLException, and in that case rsetCache stays
							// set.
							rsetCache.clear();
							rsetCache.close();
						}
					}
					catch (java.io.IOException e)
					{
						DatabaseError.throwSqlException(e);
					}
					
					rsetCache = null;
				}
			}
		}
		
		private static readonly System.String _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		
		public override System.Object unwrap(java.lang.Class param1)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.unwrap(Ljava.lang.Class;)Ljava.lang.Object;");
		}
		
		public override bool isWrapperFor(java.lang.Class param1)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.isWrapperFor(Ljava.lang.Class;)Z");
		}
		
		public override java.sql.RowId getRowId(int param1)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getRowId(I)Ljava.sql.RowId;");
		}
		
		public override java.sql.RowId getRowId(System.String param1)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getRowId(Ljava.lang.String;)Ljava.sql.RowId;");
		}
		
		public override void  updateRowId(int param1, java.sql.RowId param2)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateRowId(ILjava.sql.RowId;)V");
		}
		
		public override void  updateRowId(System.String param1, java.sql.RowId param2)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateRowId(Ljava.lang.String;Ljava.sql.RowId;)V");
		}
		
		public override int getHoldability()
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getHoldability()I");
		}
		
		public override bool isClosed()
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.isClosed()Z");
		}
		
		public override void  updateNString(int param1, System.String param2)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNString(ILjava.lang.String;)V");
		}
		
		public override void  updateNString(System.String param1, System.String param2)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNString(Ljava.lang.String;Ljava.lang.String;)V");
		}
		
		public override void  updateNClob(int param1, java.sql.NClob param2)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNClob(ILjava.sql.NClob;)V");
		}
		
		public override void  updateNClob(System.String param1, java.sql.NClob param2)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNClob(Ljava.lang.String;Ljava.sql.NClob;)V");
		}
		
		public override java.sql.NClob getNClob(int param1)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getNClob(I)Ljava.sql.NClob;");
		}
		
		public override java.sql.NClob getNClob(System.String param1)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getNClob(Ljava.lang.String;)Ljava.sql.NClob;");
		}
		
		public override java.sql.SQLXML getSQLXML(int param1)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getSQLXML(I)Ljava.sql.SQLXML;");
		}
		
		public override java.sql.SQLXML getSQLXML(System.String param1)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getSQLXML(Ljava.lang.String;)Ljava.sql.SQLXML;");
		}
		
		public override void  updateSQLXML(int param1, java.sql.SQLXML param2)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateSQLXML(ILjava.sql.SQLXML;)V");
		}
		
		public override void  updateSQLXML(System.String param1, java.sql.SQLXML param2)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateSQLXML(Ljava.lang.String;Ljava.sql.SQLXML;)V");
		}
		
		public override System.String getNString(int param1)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getNString(I)Ljava.lang.String;");
		}
		
		public override System.String getNString(System.String param1)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getNString(Ljava.lang.String;)Ljava.lang.String;");
		}
		
		public override java.io.Reader getNCharacterStream(int param1)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getNCharacterStream(I)Ljava.io.Reader;");
		}
		
		public override java.io.Reader getNCharacterStream(System.String param1)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getNCharacterStream(Ljava.lang.String;)Ljava.io.Reader;");
		}
		
		public override void  updateNCharacterStream(int param1, java.io.Reader param2, long param3)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNCharacterStream(ILjava.io.Reader;J)V");
		}
		
		public override void  updateNCharacterStream(System.String param1, java.io.Reader param2, long param3)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNCharacterStream(Ljava.lang.String;Ljava.io.Reader;J)V");
		}
		
		public override void  updateAsciiStream(int param1, java.io.InputStream param2, long param3)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateAsciiStream(ILjava.io.InputStream;J)V");
		}
		
		public override void  updateBinaryStream(int param1, java.io.InputStream param2, long param3)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateBinaryStream(ILjava.io.InputStream;J)V");
		}
		
		public override void  updateCharacterStream(int param1, java.io.Reader param2, long param3)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateCharacterStream(ILjava.io.Reader;J)V");
		}
		
		public override void  updateAsciiStream(System.String param1, java.io.InputStream param2, long param3)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateAsciiStream(Ljava.lang.String;Ljava.io.InputStream;J)V");
		}
		
		public override void  updateBinaryStream(System.String param1, java.io.InputStream param2, long param3)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateBinaryStream(Ljava.lang.String;Ljava.io.InputStream;J)V");
		}
		
		public override void  updateCharacterStream(System.String param1, java.io.Reader param2, long param3)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateCharacterStream(Ljava.lang.String;Ljava.io.Reader;J)V");
		}
		
		public override void  updateBlob(int param1, java.io.InputStream param2, long param3)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateBlob(ILjava.io.InputStream;J)V");
		}
		
		public override void  updateBlob(System.String param1, java.io.InputStream param2, long param3)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateBlob(Ljava.lang.String;Ljava.io.InputStream;J)V");
		}
		
		public override void  updateClob(int param1, java.io.Reader param2, long param3)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateClob(ILjava.io.Reader;J)V");
		}
		
		public override void  updateClob(System.String param1, java.io.Reader param2, long param3)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateClob(Ljava.lang.String;Ljava.io.Reader;J)V");
		}
		
		public override void  updateNClob(int param1, java.io.Reader param2, long param3)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNClob(ILjava.io.Reader;J)V");
		}
		
		public override void  updateNClob(System.String param1, java.io.Reader param2, long param3)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNClob(Ljava.lang.String;Ljava.io.Reader;J)V");
		}
		
		public override void  updateNCharacterStream(int param1, java.io.Reader param2)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNCharacterStream(ILjava.io.Reader;)V");
		}
		
		public override void  updateNCharacterStream(System.String param1, java.io.Reader param2)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNCharacterStream(Ljava.lang.String;Ljava.io.Reader;)V");
		}
		
		public override void  updateAsciiStream(int param1, java.io.InputStream param2)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateAsciiStream(ILjava.io.InputStream;)V");
		}
		
		public override void  updateBinaryStream(int param1, java.io.InputStream param2)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateBinaryStream(ILjava.io.InputStream;)V");
		}
		
		public override void  updateCharacterStream(int param1, java.io.Reader param2)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateCharacterStream(ILjava.io.Reader;)V");
		}
		
		public override void  updateAsciiStream(System.String param1, java.io.InputStream param2)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateAsciiStream(Ljava.lang.String;Ljava.io.InputStream;)V");
		}
		
		public override void  updateBinaryStream(System.String param1, java.io.InputStream param2)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateBinaryStream(Ljava.lang.String;Ljava.io.InputStream;)V");
		}
		
		public override void  updateCharacterStream(System.String param1, java.io.Reader param2)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateCharacterStream(Ljava.lang.String;Ljava.io.Reader;)V");
		}
		
		public override void  updateBlob(int param1, java.io.InputStream param2)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateBlob(ILjava.io.InputStream;)V");
		}
		
		public override void  updateBlob(System.String param1, java.io.InputStream param2)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateBlob(Ljava.lang.String;Ljava.io.InputStream;)V");
		}
		
		public override void  updateClob(int param1, java.io.Reader param2)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateClob(ILjava.io.Reader;)V");
		}
		
		public override void  updateClob(System.String param1, java.io.Reader param2)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateClob(Ljava.lang.String;Ljava.io.Reader;)V");
		}
		
		public override void  updateNClob(int param1, java.io.Reader param2)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNClob(ILjava.io.Reader;)V");
		}
		
		public override void  updateNClob(System.String param1, java.io.Reader param2)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.updateNClob(Ljava.lang.String;Ljava.io.Reader;)V");
		}
		
		public override System.Object getObject(int param1, java.lang.Class param2)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getObject(ILjava.lang.Class;)Ljava.lang.Object;");
		}
		
		public override System.Object getObject(System.String param1, java.lang.Class param2)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleResultSet.getObject(Ljava.lang.String;Ljava.lang.Class;)Ljava.lang.Object;");
		}
	}
}
