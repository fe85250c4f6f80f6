/*
 * An in-memory, scrollable rowset that keeps its rows as OracleRow objects in a vector and moves a
 * 1-based cursor over them. getConnectionInternal opens a connection on demand, either by looking
 * up a data source by name or through DriverManager with URL and credentials. The cursor methods
 * next, previous and absolute change presentRow, skip deleted rows unless showDeleted is set, and
 * call notifyCursorMoved, which cancels any pending insert or update and chains a warning.
 * createShared copies settings but shares the row vector, and createCopy then swaps in a vector of
 * copied rows.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
namespace oracle.jdbc.rowset
{
	[Serializable]
	[ImplementsAttribute(new string[] {"javax.sql.RowSet", "javax.sql.RowSetInternal", "java.io.Serializable", "java.lang.Cloneable", "javax.sql.rowset.CachedRowSet"})]
	public partial class OracleCachedRowSet : OracleRowSet, java.io.Serializable.__Interface, java.sql.ResultSet, java.sql.Wrapper, java.lang.AutoCloseable, java.lang.Cloneable.__Interface, javax.sql.RowSet, javax.sql.rowset.Joinable, javax.sql.RowSetInternal, javax.sql.rowset.CachedRowSet
	{
		private java.sql.SQLWarning sqlWarning;
		
		private javax.sql.rowset.RowSetWarning rowsetWarning;
		
		// 1-based cursor into rows: 0 means before the first row, rowCount + 1 means after the
		// last, and only 1..rowCount is accepted by getCurrentRow.
		protected internal int presentRow;
		
		private int currentPage;
		
		private bool isPopulateDone;
		
		// Set by getObject to whether the value it last returned was null.
		private bool previousColumnWasNull;
		
		private OracleRow insertRow;
		
		private int insertRowPosition;
		
		// insertRowFlag and updateRowFlag mark pending work; notifyCursorMoved clears them and
		// cancels that work on the next cursor move.
		private bool insertRowFlag;
		
		// Row number whose update flag notifyCursorMoved clears when a pending update is
		// cancelled.
		private int updateRowPosition;
		
		private bool updateRowFlag;
		
		protected internal java.sql.ResultSetMetaData rowsetMetaData;
		
		[NonSerialized]
		private java.sql.ResultSet resultSet;
		
		[NonSerialized]
		private java.sql.Connection connection;
		
		[NonSerialized]
		private bool isConnectionStayingOpenForTxnControl;
		
		// Vector of OracleRow where element i - 1 holds row i; createShared hands this same vector
		// object to the new rowset.
		protected internal java.util.Vector rows;
		
		private java.util.Vector param;
		
		// Column names where entry i names column i + 1; getColumnIndex compares an upper-cased
		// name against these entries, so only entries stored in upper case can match.
		private string[] metaData;
		
		protected internal int colCount;
		
		// Number of rows in rows; setOriginalRowInternal decrements it when it removes a deleted
		// row.
		protected internal int rowCount;
		
		private javax.sql.RowSetReader reader;
		
		private javax.sql.RowSetWriter writer;
		
		private int[] keyColumns;
		
		private int pageSize;
		
		private javax.sql.rowset.spi.SyncProvider syncProvider;
		
		// Provider name the constructor passes to SyncFactory.getInstance.
		private const string DEFAULT_SYNCPROVIDER = "com.sun.rowset.providers.RIOptimisticProvider";
		
		private string tableName;
		
		// Keeps the OracleDriver from being registered with DriverManager more than once per
		// rowset.
		private bool driverManagerInitialized;

		public virtual void setReader(javax.sql.RowSetReader rsr)
		{
			reader = rsr;
		}
		
		public virtual void setWriter(javax.sql.RowSetWriter rsw)
		{
			writer = rsw;
		}
		
		[ThrowsAttribute(new string[] {"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual java.sql.Connection getConnectionInternal()
		{
			// An existing open connection is reused; a new one is built only when none exists or
			// it is closed, and a data source name takes precedence over a URL.
			if (connection == null || connection.isClosed())
			{
				string username = getUsername();
				string password = getPassword();
				if (getDataSourceName() != null)
				{
					javax.naming.InitialContext initialContext = null;
					try
					{
						// The context is first built from the system properties; if reading them
						// throws a SecurityException the default context is used instead.
						try
						{
							java.util.Properties p = java.lang.System.getProperties();
							initialContext = new javax.naming.InitialContext(p);
						}
						catch (java.lang.SecurityException)
						{
						}
						
						if (initialContext == null)
						{
							initialContext = new javax.naming.InitialContext();
						}
						javax.sql.DataSource dataSource = (javax.sql.DataSource) initialContext.lookup(getDataSourceName());
						// Credentials are passed only when both base.username and the password are
						// non-null; otherwise the data source's own default connection is
						// requested.
						if (base.username == null || password == null)
						{
							connection = dataSource.getConnection();
						}
						else
						{
							connection = dataSource.getConnection(base.username, password);
						}
					}
					catch (javax.naming.NamingException ex)
					{
						// Lookup failures surface as SQLException carrying the naming error's
						// message.
						throw new java.sql.SQLException("Unable to connect through the DataSource\n" + ex.getMessage());
					}
				}
				else if (getUrl() != null)
				{
					if (!driverManagerInitialized)
					{
						java.sql.DriverManager.registerDriver(new oracle.jdbc.driver.OracleDriver());
						driverManagerInitialized = true;
					}
					
					string url = getUrl();
					
					// Empty strings are rejected, and a null username or password is rejected
					// with the same SQLException.
					if (url.Equals("") || username == null || username.Equals("") || password == null || password.Equals(""))
					{
						throw new java.sql.SQLException("One or more of the authenticating parameter not set");
					}
					
					// The rowset's properties are passed along with the credentials.
					connection = java.sql.DriverManager.getConnection(url, username, password, getProperties());
				}
				else
				{
					// Neither a data source name nor a URL is set, so there is no way to connect.
					throw new java.sql.SQLException("Authentication parameters not set");
				}
			}
			return connection;
		}
		
		public override string getUsername()
		{
			return base.getUsername();
		}
		
		public override string getPassword()
		{
			return base.getPassword();
		}
		
		public override string getDataSourceName()
		{
			return base.getDataSourceName();
		}
		
		public override string getUrl()
		{
			return base.getUrl();
		}
		
		[ThrowsAttribute(new string[] {"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual OracleRow getCurrentRow()
		{
			// Positions 0 and rowCount + 1 are the before-first and after-last states, so they
			// throw. With rowCount 3, presentRow 2 returns element 1 and presentRow 4 throws.
			if (presentRow < 1 || presentRow > rowCount)
			{
				throw new java.sql.SQLException("Operation with out calling next/previous");
			}
			return (OracleRow) rows.elementAt(presentRow - 1);
		}
		
		[ThrowsAttribute(new string[] {"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public virtual object getObject(int i)
		{
			object col;
			// A column updated on the current row returns its modified value rather than the
			// original.
			if (!isUpdated(i))
			{
				col = getCurrentRow().getColumn(i);
			}
			else
			{
				col = getCurrentRow().getModifiedColumn(i);
			}
			// Recorded so a following wasNull-style check can report on this read.
			previousColumnWasNull = col == null;
			return col;
		}
		
		[ThrowsAttribute(new string[] {"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual bool setOriginalRowInternal(int i)
		{
			// The argument is a 1-based row number, checked the same way as presentRow in
			// getCurrentRow.
			if (i < 1 || i > rowCount)
			{
				throw new java.sql.SQLException("Invalid cursor position, try next/previous first");
			}
			
			bool flag = false;
			
			var oracleRow = (OracleRow) rows.elementAt(i - 1);
			if (oracleRow.isRowDeleted())
			{
				// Deleted rows are removed from the vector, so every later row shifts down one
				// place; a true result tells the caller so.
				rows.remove(i - 1);
				rowCount--;
				flag = true;
			}
			else
			{
				if (oracleRow.isRowInserted())
				{
					oracleRow.setInsertedFlag(false);
				}
				
				if (oracleRow.isRowUpdated())
				{
					// Updated values become the row's original values, leaving the row unchanged
					// from now on.
					oracleRow.makeUpdatesOriginal();
				}
			}
			
			return flag;
		}
		
		protected internal override void notifyRowSetChanged()
		{
			base.notifyRowSetChanged();
		}
		
		[ThrowsAttribute(new string[] {"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual bool next()
		{
			// A negative count means there is nothing to move over.
			if (rowCount < 0)
			{
				return false;
			}
			
			// next advances under forward or unknown fetch direction and moves backward under
			// reverse direction; previous does the opposite.
			if (base.fetchDirection == java.sql.ResultSet.__Fields.FETCH_FORWARD ||
			    base.fetchDirection == java.sql.ResultSet.__Fields.FETCH_UNKNOWN)
			{
				if (presentRow + 1 <= rowCount)
				{
					presentRow++;
					if (!base.showDeleted && getCurrentRow().isRowDeleted())
					{
						// Deleted rows are skipped by recursing, each call moving one more row.
						// With rowCount 3, presentRow 1 and row 2 deleted, presentRow becomes 2,
						// then 3, and true is returned.
						return next();
					}
					
					notifyCursorMoved();
					return true;
				}
				
				// Running past the end leaves the cursor at rowCount + 1, the after-last position
				// that isAfterLast tests.
				presentRow = rowCount + 1;
				return false;
			}
			
			if (base.fetchDirection == java.sql.ResultSet.__Fields.FETCH_REVERSE)
			{
				if (presentRow - 1 > 0)
				{
					presentRow--;
					if (!base.showDeleted && getCurrentRow().isRowDeleted())
					{
						return next();
					}

                    notifyCursorMoved();
					return true;
				}

                // Running past the start leaves the cursor at 0, before the first row.
                presentRow = 0;
                return false;
			}
			
			// Any other fetch direction value leaves the cursor where it is.
			return false;
		}
		
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		protected internal override void notifyCursorMoved()
		{
			// Runs after presentRow has already moved, so any cursor move discards a pending
			// insert and adds a warning to the sqlWarning chain.
			if (insertRowFlag)
			{
				insertRowFlag = false;
				insertRow.setRowUpdated(false);
				sqlWarning.setNextWarning(
					new java.sql.SQLWarning("Cancelling insertion, due to cursor movement."));
			}
			else if (updateRowFlag)
			{
				try
				{
					updateRowFlag = false;
					// presentRow is pointed at the row being updated so getCurrentRow returns that
					// row, then restored; an out-of-range position makes getCurrentRow throw, and
					// that exception is ignored.
					int presentRow = this.presentRow;
					this.presentRow = updateRowPosition;
					getCurrentRow().setRowUpdated(false);
					this.presentRow = presentRow;
					sqlWarning.setNextWarning(
						new java.sql.SQLWarning("Cancelling all updates, due to cursor movement."));
				}
				catch (java.sql.SQLException)
				{
				}
			}

            base.notifyCursorMoved();
		}
		
		[ThrowsAttribute(new string[] {"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual bool previous()
		{
			if (rowCount < 0)
			{
				return false;
			}

			// Under reverse fetch direction previous moves toward higher row numbers, stopping at
			// rowCount + 1.
			if (base.fetchDirection == java.sql.ResultSet.__Fields.FETCH_REVERSE)
			{
				if (presentRow + 1 <= rowCount)
				{
					presentRow++;
					if (!base.showDeleted && getCurrentRow().isRowDeleted())
					{
						return previous();
					}

                    notifyCursorMoved();
					return true;
				}

                presentRow = rowCount + 1;
                return false;
			}

			if (base.fetchDirection == java.sql.ResultSet.__Fields.FETCH_UNKNOWN
			      || base.fetchDirection == java.sql.ResultSet.__Fields.FETCH_FORWARD)
			{
				if (presentRow - 1 > 0)
				{
					presentRow--;
					// Deleted rows are skipped by recursing, as in next.
					if (!base.showDeleted && getCurrentRow().isRowDeleted())
					{
						return previous();
					}

                    notifyCursorMoved();
					return true;
				}
				presentRow = 0;
				return false;
			}

			return false;
		}
		
		[ThrowsAttribute(new string[] {"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual bool absolute(int i)
		{
			// Forward-only rowsets cannot jump to an arbitrary row.
			if (base.rowsetType == java.sql.ResultSet.__Fields.TYPE_FORWARD_ONLY)
			{
				throw new java.sql.SQLException("The RowSet type is TYPE_FORWARD_ONLY");
			}

			// Zero and out-of-range positions return false and leave the cursor untouched.
			if (i == 0 || java.lang.Math.abs(i) > rowCount)
			{
				return false;
			}
			// Negative positions count back from the end: with rowCount 5, -1 gives row 5 and -5
			// gives row 1. Unlike next and previous, this does not skip deleted rows.
			presentRow = i >= 0 ? i : (rowCount + i) + 1;
			notifyCursorMoved();
			return true;
		}
		
		[ThrowsAttribute(new string[] {"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void populateInit(java.sql.ResultSet resultSet)
		{
			// Settings are taken from the result set's statement and its connection, and that
			// connection is kept for later use by this rowset.
			this.resultSet = resultSet;
			java.sql.Statement statement = resultSet.getStatement();
			base.maxFieldSize = statement.getMaxFieldSize();
			base.fetchSize = statement.getFetchSize();
			base.queryTimeout = statement.getQueryTimeout();
			connection = statement.getConnection();
			base.transactionIsolation = connection.getTransactionIsolation();
			base.typeMap = connection.getTypeMap();
			java.sql.DatabaseMetaData connMetaData = connection.getMetaData();
			base.url = connMetaData.getURL();
			base.username = connMetaData.getUserName();
		}
		
		[ThrowsAttribute(new string[] {"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void release()
		{
			rows = null;
			// A fresh empty vector replaces the old one, so a rowset made by createShared keeps
			// the rows it already shared.
			rows = new java.util.Vector();
			if (connection != null && !connection.isClosed())
			{
				connection.close();
			}
			rowCount = 0;
			presentRow = 0;
			// Listeners are told the rowset changed once rows and cursor are reset.
			notifyRowSetChanged();
		}
		
		[ThrowsAttribute(new string[] {"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private int getColumnIndex(string columnName)
		{
			// Matching ignores the caller's case. With metaData {"ID", "NAME"}, "name" becomes
			// "NAME" and returns 2.
			columnName = columnName.ToUpper();
			int i = 0;
			for (; i < metaData.Length; i++)
			{
				if (columnName.Equals(metaData[i]))
					break;
			}

			if (i >= metaData.Length)
			{
				throw new java.sql.SQLException("Invalid column name: " + columnName);
			}
			// Converts the 0-based array position to a 1-based column index.
			return i + 1;
		}
		
		public virtual javax.sql.RowSetReader getReader()
		{
			return reader;
		}
		
		public virtual javax.sql.RowSetWriter getWriter()
		{
			return writer;
		}
		
		[ThrowsAttribute(new string[] {"javax.sql.rowset.spi.SyncProviderException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void acceptChanges()
		{
		    try
		    {
		        // The writer receives the whole rowset; any SQLException it throws is rethrown as
		        // SyncProviderException with the same message.
		        getWriter().writeData(this);
		    }
		    catch (java.sql.SQLException ex)
		    {
		        throw new javax.sql.rowset.spi.SyncProviderException(ex.getMessage());
		    }
		}

		[ThrowsAttribute(new string[] {"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual javax.sql.rowset.CachedRowSet createCopy()
		{
			// Starts from a shared rowset, then replaces its row vector with a new one holding
			// each row's createCopy result, so adding or removing rows in the copy leaves this
			// rowset's vector alone.
			var cachedRowSet = (OracleCachedRowSet) createShared();

			int size = rows.size();
			cachedRowSet.rows = new java.util.Vector(size);
			for (int i = 0; i < size; i++)
			{
				cachedRowSet.rows.add(((OracleRow) rows.elementAt(i)).createCopy());
			}
			
			return cachedRowSet;
		}
		
		[ThrowsAttribute(new string[] {"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual javax.sql.RowSet createShared()
		{
			var cachedRowSet = new OracleCachedRowSet();
			// The same vector object is assigned, so row changes made through either rowset are
			// seen by both.
			cachedRowSet.rows = rows;

            cachedRowSet.setDataSource(getDataSource());
            cachedRowSet.setDataSourceName(getDataSourceName());
            cachedRowSet.setUsername(getUsername());
            cachedRowSet.setPassword(getPassword());
			cachedRowSet.setUrl(getUrl());
            cachedRowSet.setTypeMap(getTypeMap());
            cachedRowSet.setMaxFieldSize(getMaxFieldSize());
            cachedRowSet.setMaxRows(getMaxRows());
            cachedRowSet.setQueryTimeout(getQueryTimeout());
            cachedRowSet.setFetchSize(getFetchSize());
			cachedRowSet.setEscapeProcessing(getEscapeProcessing());
			cachedRowSet.setConcurrency(getConcurrency());
            cachedRowSet.setReadOnly(base.readOnly);
			((OracleRowSet) cachedRowSet).rowsetType = getType();
			((OracleRowSet) cachedRowSet).fetchDirection = getFetchDirection();
            cachedRowSet.setCommand(getCommand());
			cachedRowSet.setTransactionIsolation(getTransactionIsolation());
			// The new rowset opens at the same cursor position as this one.
			cachedRowSet.presentRow = presentRow;
			
			cachedRowSet.colCount = colCount;
			cachedRowSet.rowCount = rowCount;
			
			((OracleRowSet) cachedRowSet).showDeleted = base.showDeleted;
			
			cachedRowSet.syncProvider = syncProvider;
			
			cachedRowSet.currentPage = currentPage;
			cachedRowSet.pageSize = pageSize;
			
			cachedRowSet.tableName = tableName != null ? string.Copy(tableName) : null;
			
			// The key column array is cloned so the two rowsets hold separate arrays.
			cachedRowSet.keyColumns = keyColumns != null ?
				(int[]) keyColumns.Clone() : null;
			
			// Listeners are added one by one, giving the new rowset its own list that holds the
			// same listener objects.
			int size = base.listener.size();
			for (int i = 0; i < size; i++)
			{
					((OracleRowSet) cachedRowSet).listener.add(base.listener.elementAt(i));
			}
			
			cachedRowSet.rowsetMetaData = new OracleRowSetMetaData(rowsetMetaData);
			
			// Parameters go into the new rowset's own vector, which its constructor created.
			size = param.size();
			for (int i = 0; i < size; i++)
			{
				cachedRowSet.param.add(param.elementAt(i));
			}
			
			// The column names are copied into a new array of the same length.
			cachedRowSet.metaData = new string[metaData.Length];
			
			Array.Copy(metaData, 0, cachedRowSet.metaData, 0, metaData.Length);
			return cachedRowSet;
		}
		
		[ThrowsAttribute(new string[] {"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public OracleCachedRowSet() : base()
		{
			isConnectionStayingOpenForTxnControl = false;
			driverManagerInitialized = false;
			insertRowFlag = false;
			updateRowFlag = false;
			presentRow = 0;
			previousColumnWasNull = false;
			param = new java.util.Vector();
			rows = new java.util.Vector();
			// Created here because notifyCursorMoved chains its warnings onto it.
			sqlWarning = new java.sql.SQLWarning();
			
			try
			{
				// If the default provider cannot be obtained, construction fails with an
				// SQLException.
				syncProvider =
					javax.sql.rowset.spi.SyncFactory.getInstance(DEFAULT_SYNCPROVIDER);
			}
			catch (javax.sql.rowset.spi.SyncFactoryException)
			{
				throw new java.sql.SQLException("SyncProvider instance not constructed.");
			}
			
			// Default reader and writer, which setReader and setWriter can later replace.
			setReader(new OracleCachedRowSetReader());
			setWriter(new OracleCachedRowSetWriter());
			
			currentPage = 0;
			pageSize = 0;
			isPopulateDone = false;
			keyColumns = null;
			tableName = null;
		}
		
		public override string getDataSource()
		{
			return base.getDataSource();
		}
		
		public override void setDataSource(string str)
		{
			base.setDataSource(str);
		}
		
		public override void setDataSourceName(string str)
		{
			base.setDataSourceName(str);
		}
		
		public override void setUsername(string str)
		{
			base.setUsername(str);
		}
		
		public override void setPassword(string str)
		{
			base.setPassword(str);
		}
		
		public override void setUrl(string str)
		{
			base.setUrl(str);
		}
		
		public override java.util.Map getTypeMap()
		{
			return base.getTypeMap();
		}
		
		public override void setTypeMap(java.util.Map i)
		{
			base.setTypeMap(i);
		}
		
		public override int getMaxFieldSize()
		{
			return base.getMaxFieldSize();
		}
		
		public override void setMaxFieldSize(int i)
		{
			base.setMaxFieldSize(i);
		}
		
		public override int getMaxRows()
		{
			return base.getMaxRows();
		}
		
		public override void setMaxRows(int i)
		{
			base.setMaxRows(i);
		}
		
		public override int getQueryTimeout()
		{
			return base.getQueryTimeout();
		}
		
		public override void setQueryTimeout(int i)
		{
			base.setQueryTimeout(i);
		}
		
		public override int getFetchSize()
		{
			return base.getFetchSize();
		}
		
		public override void setFetchSize(int row)
		{
			base.setFetchSize(row);
		}
		
		public override bool getEscapeProcessing()
		{
			return base.getEscapeProcessing();
		}
		
		public override void setEscapeProcessing(bool flag)
		{
			base.setEscapeProcessing(flag);
		}
		
		public override int getConcurrency()
		{
			return base.getConcurrency();
		}
		
		public override void setConcurrency(int i)
		{
			base.setConcurrency(i);
		}
		
		public override void setReadOnly(bool flag)
		{
			base.setReadOnly(flag);
		}
		
		public override int getType()
		{
			return base.getType();
		}
		
		public override int getFetchDirection()
		{
			return base.getFetchDirection();
		}
		
		public override string getCommand()
		{
			return base.getCommand();
		}
		
		public override void setCommand(string str)
		{
			base.setCommand(str);
		}
		
		public override int getTransactionIsolation()
		{
			return base.getTransactionIsolation();
		}
		
		public override void setTransactionIsolation(int i)
		{
			base.setTransactionIsolation(i);
		}
		
		[ThrowsAttribute(new string[] {"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.util.Collection toCollection(int column)
		{
			// Valid columns run from 1 to colCount.
			if (column < 1 || column > colCount)
			{
				throw new java.sql.SQLException("invalid index : " + column);
			}

			var vector = new java.util.Vector(rowCount);
			// Every stored row contributes one value, whether or not it is marked deleted.
			for (int i = 0; i < rowCount; i++)
			{
				OracleRow oracleRow = (OracleRow) rows.elementAt(i);
				// A changed column contributes its modified value; otherwise the original value is
				// used.
				object o = !oracleRow.isColumnChanged(column) ?
					oracleRow.getColumn(column) :
					oracleRow.getModifiedColumn(column);
				
				vector.add(o);
			}
			
			return vector;
		}
		
		protected internal override void notifyRowChanged()
		{
			base.notifyRowChanged();
		}
		
		[ThrowsAttribute(new string[] {"java.sql.SQLException"})]
		public virtual bool isAfterLast()
		{
			// An empty rowset is never after-last: with rowCount 0, next sets presentRow to 1,
			// which equals rowCount + 1, yet this still returns false.
			return rowCount > 0 && presentRow == rowCount + 1;
		}
		
		public override void setType(int type)
		{
			base.setType(type);
		}
		
		[ThrowsAttribute(new string[] {"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void checkParamIndex(int i)
		{
			// Only the lower bound is checked; there is no upper limit on a parameter index.
			if (i < 1)
			{
				throw new java.sql.SQLException("Invalid parameter index : " + i);
			}
		}
	}
}
