/*
 * Base statement that runs SQL text, lays out the column buffers rows are fetched into, tracks the
 * current result, and closes or caches itself. The public execute entry points lock the connection
 * and then the statement. They check the statement is open and has no queued batch, classify the
 * new SQL into sqlKind and reset the previous results through prepareForNewResults. They then run
 * either the plain forward-only path or the scrollable path in doScrollExecuteCommon. Column
 * definitions flow from defineColumnType through getInternalType and allocateAccessor into the
 * accessors array, and prepareAccessors points every accessor at one shared set of byte, char and
 * short buffers. Closing goes through closeOrCache, which either hands the statement to the
 * connection's cache or calls hardClose.
 */
namespace oracle.jdbc.driver {
  public abstract partial class OracleStatement : global::java.lang.Object, global::java.sql.Statement, global::java.sql.Wrapper, global::java.lang.AutoCloseable, global::oracle.jdbc.OracleStatement, global::oracle.jdbc.@internal.OracleStatement, global::oracle.jdbc.driver.ScrollRsetStatement {
    /// <summary>
    /// Values for statementType. The constructor starts at PLAIN_STMT (0), and closeOrCache only
    /// considers caching when statementType is not 0.
    /// </summary>
    internal const int PLAIN_STMT = 0;
    internal const int PREP_STMT = 1;
    internal const int CALL_STMT = 2;
    /// <summary>
    /// Codes stored in sqlKind after the SQL object classifies the text. IS_SELECT (0) is the only
    /// kind that produces a result set. wasNullValue, checkValidRowsStatus, getResultSet,
    /// getUpdateCount and the execute methods all branch on these codes.
    /// </summary>
    internal const byte IS_UNINITIALIZED = 255;
    internal const byte IS_SELECT = 0;
    internal const byte IS_PLSQL_BLOCK = 1;
    internal const byte IS_DML = 2;
    internal const byte IS_OTHER = 3;
    internal const byte IS_CALL_BLOCK = 4;
    internal int cursorId;
    /// <summary>
    /// Number of column positions in use. The accessors array may be longer than this count, and
    /// executeMaybeDescribe drops the indicator arrays of the slots past it before each run.
    /// </summary>
    internal int numberOfDefinePositions;
    /// <summary>
    /// Row count the define buffers were last laid out for by prepareAccessors.
    /// executeMaybeDescribe compares it with rowPrefetch to decide whether a prefetch change needs
    /// new buffers.
    /// </summary>
    internal int definesBatchSize;
    internal global::oracle.jdbc.driver.Accessor[] accessors;
    /// <summary>
    /// Start offsets inside the shared define buffers. initializeDefineSubRanges resets them to
    /// zero, and prepareAccessors then advances them by the accessor offsets; the indicator
    /// sub-range also moves past each column's rows.
    /// </summary>
    internal int defineByteSubRange;
    internal int defineCharSubRange;
    internal int defineIndicatorSubRange;
    internal int defineLengthSubRange;
    /// <summary>
    /// Shared row storage for every column. Each accessor is given these same arrays and finds its
    /// own slice through the indexes that prepareAccessors assigns.
    /// </summary>
    internal byte[] defineBytes;
    internal char[] defineChars;
    internal short[] defineIndicators;
    /// <summary>
    /// described is set once column metadata has been fetched, and describedWithNames only once the
    /// column names are fetched too, which getColumnIndex needs. Defining a new column, clearing
    /// defines or closing resets both flags.
    /// </summary>
    internal bool described;
    internal bool describedWithNames;
    /// <summary>
    /// Row count reported by getUpdateCount for DML and other kinds. checkValidRowsStatus copies
    /// validRows into it for every kind except select, PL/SQL block and call block.
    /// </summary>
    internal int rowsProcessed;
    /// <summary>
    /// Buffer lengths recorded by releaseBuffers just before it drops the arrays.
    /// </summary>
    internal int cachedDefineByteSize;
    internal int cachedDefineCharSize;
    internal int cachedDefineIndicatorSize;
    /// <summary>
    /// Singly linked list of child statements. addChild pushes each child at the head through
    /// nextChild, and alwaysOnClose closes every child when this statement closes.
    /// </summary>
    internal global::oracle.jdbc.driver.OracleStatement children;
    internal global::oracle.jdbc.driver.OracleStatement nextChild;
    internal global::oracle.jdbc.driver.OracleStatement next;
    internal global::oracle.jdbc.driver.OracleStatement prev;
    internal long c_state;
    /// <summary>
    /// Bind position count. The auto-key paths set it to the number of key columns, and it sizes
    /// the return accessor and metadata arrays.
    /// </summary>
    internal int numberOfBindPositions;
    internal byte[] bindBytes;
    internal char[] bindChars;
    /// <summary>
    /// For auto-key execution, autoKeyRegisterReturnParams rebuilds this array as a header plus a
    /// descriptor for each return position. setNonAutoKey nulls it so that plain executions do not
    /// reuse it.
    /// </summary>
    internal short[] bindIndicators;
    internal int bindByteOffset;
    internal int bindCharOffset;
    internal int bindIndicatorOffset;
    internal int bindByteSubRange;
    internal int bindCharSubRange;
    internal int bindIndicatorSubRange;
    internal global::oracle.jdbc.driver.Accessor[] outBindAccessors;
    internal global::java.io.InputStream[][] parameterStream;
    internal int firstRowInBatch;
    internal bool hasIbtBind;
    internal byte[] ibtBindBytes;
    internal char[] ibtBindChars;
    internal short[] ibtBindIndicators;
    internal int ibtBindByteOffset;
    internal int ibtBindCharOffset;
    internal int ibtBindIndicatorOffset;
    internal int ibtBindIndicatorSize;
    internal byte[] tmpByteArray;
    internal int sizeTmpByteArray;
    internal byte[] tmpBindsByteArray;
    internal bool needToSendOalToFetch;
    internal int[] definedColumnType;
    internal int[] definedColumnSize;
    internal int[] definedColumnFormOfUse;
    internal global::oracle.jdbc.driver.T4CTTIoac[] oacdefSent;
    internal int[] nbPostPonedColumns;
    internal int[][] indexOfPostPonedColumn;
    internal int accessorByteOffset;
    internal int accessorCharOffset;
    internal int accessorShortOffset;
    internal const int VALID_ROWS_UNINIT = -999;
    /// <summary>
    /// Owning connection. Every locking entry point takes this object's lock first and the
    /// statement's lock second, and new locking code must keep that order so that two threads never
    /// wait on each other.
    /// </summary>
    internal global::oracle.jdbc.driver.PhysicalConnection connection;
    /// <summary>
    /// Stream columns of the current row, chained through nextStream in column order. The field
    /// nextStream is the cursor at the first stream not yet closed. While streamList is non-null,
    /// prefetch changes are refused, and prepareAccessors forces one row per fetch unless the
    /// connection allows a larger fetch size with long columns.
    /// </summary>
    internal global::oracle.jdbc.driver.OracleInputStream streamList;
    internal global::oracle.jdbc.driver.OracleInputStream nextStream;
    internal global::oracle.jdbc.driver.OracleResultSetImpl currentResultSet;
    internal bool processEscapes;
    internal bool convertNcharLiterals;
    /// <summary>
    /// Query timeout in seconds. setQueryTimeout rejects negative values.
    /// </summary>
    internal int queryTimeout;
    internal int batch;
    /// <summary>
    /// wasNullValue reads the row at currentRow for a select and the position at currentRank for
    /// out binds. validRows counts the rows available from the latest fetch, and
    /// checkValidRowsStatus treats the value -2 as a single row.
    /// </summary>
    internal int currentRank;
    internal int currentRow;
    internal int validRows;
    /// <summary>
    /// Zero means no limit. defineColumnTypeInternal uses the requested size when maxFieldSize is 0
    /// or when the size is smaller than maxFieldSize.
    /// </summary>
    internal int maxFieldSize;
    internal int maxRows;
    internal int totalRowsVisited;
    /// <summary>
    /// rowPrefetch is the active rows-per-fetch and defaultRowPrefetch is the value the public
    /// setters change. prepareForNewResults copies the default into the active value when it resets
    /// prefetch. rowPrefetchChanged marks that the define buffers may need a new layout.
    /// rowPrefetchInLastFetch is -1 when no earlier layout needs saving.
    /// </summary>
    internal int rowPrefetch;
    internal int rowPrefetchInLastFetch;
    internal int defaultRowPrefetch;
    internal bool rowPrefetchChanged;
    internal bool gotLastBatch;
    internal bool clearParameters;
    internal bool closed;
    internal bool sqlStringChanged;
    internal global::oracle.jdbc.driver.OracleSql sqlObject;
    internal bool needToParse;
    internal bool needToPrepareDefineBuffer;
    internal bool columnsDefinedByUser;
    internal byte sqlKind;
    internal int autoRollback;
    /// <summary>
    /// Only 1000 (ResultSet.FETCH_FORWARD) is ever stored here; setFetchDirection downgrades the
    /// other directions to it.
    /// </summary>
    internal int defaultFetchDirection;
    internal bool autoRefetch;
    internal bool serverCursor;
    internal bool fixedString;
    internal bool noMoreUpdateCounts;
    internal bool isExecuting;
    /// <summary>
    /// executionType records which public entry point started the current run. Each entry point
    /// resets it to EXECUTE_NONE in a finally block, so it stays set only while the execution is in
    /// progress.
    /// </summary>
    internal const byte EXECUTE_NONE = 255;
    internal const byte EXECUTE_QUERY = 1;
    internal const byte EXECUTE_UPDATE = 2;
    internal const byte EXECUTE_NORMAL = 3;
    internal byte executionType;
    /// <summary>
    /// Scrollable wrapper that doScrollExecuteCommon builds when userRsetType is not 1. For such
    /// statements getResultSet returns this field instead of currentResultSet.
    /// </summary>
    internal global::oracle.jdbc.driver.OracleResultSet scrollRset;
    internal global::oracle.jdbc.OracleResultSetCache rsetCache;
    /// <summary>
    /// userRsetType is the code derived from the requested result-set type and concurrency, or 1
    /// when none was given. realRsetType is the type actually provided. doScrollExecuteCommon
    /// lowers it when the row-identifier query fails.
    /// </summary>
    internal int userRsetType;
    internal int realRsetType;
    /// <summary>
    /// Set when the requested result-set type needs a row identifier added to queries.
    /// doScrollExecuteCommon then tries the query with the row id included.
    /// </summary>
    internal bool needToAddIdentifier;
    internal global::java.sql.SQLWarning sqlWarning;
    /// <summary>
    /// Starts at 1. closeOrCache tries to cache the statement only when this is neither 0 nor 3. It
    /// sets the value to 0 before a hard close whenever the relevant caching mode is off.
    /// </summary>
    internal int cacheState;
    internal int duz;
    /// <summary>
    /// True while a server cursor is open. open() sets it once, and hardClose clears it after
    /// doClose runs.
    /// </summary>
    internal bool isOpen;
    internal int statementType;
    internal bool columnSetNull;
    /// <summary>
    /// returnParamMeta starts with three header ints: the return parameter count, the bytes per row
    /// and the chars per row. Three ints follow for each position: the define type, 1 if the value
    /// is char-based or 0 if not, and the size in chars or bytes. With 2 positions the array holds
    /// 3 + 2*3 = 9 ints, and position 1's size sits at 3 + 1*3 + 2 = 8.
    /// </summary>
    internal int[] returnParamMeta;
    internal const int DMLR_METADATA_PREFIX_SIZE = 3;
    internal const int DMLR_METADATA_NUM_OF_RETURN_PARAMS = 0;
    internal const int DMLR_METADATA_ROW_BIND_BYTES = 1;
    internal const int DMLR_METADATA_ROW_BIND_CHARS = 2;
    internal const int DMLR_METADATA_TYPE_OFFSET = 0;
    internal const int DMLR_METADATA_IS_CHAR_TYPE_OFFSET = 1;
    internal const int DMLR_METADATA_BIND_SIZE_OFFSET = 2;
    internal const int DMLR_METADATA_PER_POSITION_SIZE = 3;
    internal global::oracle.jdbc.driver.Accessor[] returnParamAccessors;
    internal bool returnParamsFetched;
    /// <summary>
    /// Number of rows whose returned values are held. When it is zero, allocateDmlReturnStorage and
    /// setupReturnParamAccessors do nothing.
    /// </summary>
    internal int rowsDmlReturned;
    internal int numReturnParams;
    internal byte[] returnParamBytes;
    internal char[] returnParamChars;
    internal short[] returnParamIndicators;
    /// <summary>
    /// Per-row widths summed by processDmlReturningBind over the registered return accessors.
    /// Char-based accessors count toward the char width and all others toward the byte width.
    /// </summary>
    internal int returnParamRowBytes;
    internal int returnParamRowChars;
    internal global::oracle.jdbc.driver.OracleReturnResultSet returnResultSet;
    internal bool isAutoGeneratedKey;
    internal global::oracle.jdbc.driver.AutoKeyInfo autoKeyInfo;
    /// <summary>
    /// Created lazily on first use and cached for the statement's lifetime, so later changes to the
    /// JVM default time zone are not seen here.
    /// </summary>
    internal global::java.util.TimeZone defaultTZ;
    internal global::java.util.Calendar defaultCalendar;
    /// <summary>
    /// One-based index of the column read last. Zero means no column has been read yet, and
    /// wasNullValue then raises an error.
    /// </summary>
    internal int lastIndex;
    /// <summary>
    /// SQL strings queued by addBatch. The execute paths call checkIfJdbcBatchExists, which refuses
    /// to run new SQL while this list is non-empty.
    /// </summary>
    internal global::java.util.Vector m_batchItems;
    /// <summary>
    /// Two generations of temporary LOBs. The current lists collect LOBs added during this
    /// execution. cleanOldTempLobs frees the old lists and promotes the current ones, so each LOB
    /// lives through one more round; cleanAllTempLobs frees both generations.
    /// </summary>
    internal global::java.util.ArrayList tempClobsToFree;
    internal global::java.util.ArrayList tempBlobsToFree;
    internal global::java.util.ArrayList oldTempClobsToFree;
    internal global::java.util.ArrayList oldTempBlobsToFree;
    public const bool TRACE = false;
    public const bool PRIVATE_TRACE = false;
    public const string BUILD_DATE = "Sat_Feb__2_11:39:37_PST_2008";
    private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

    public abstract object unwrap(global::java.lang.Class iface);
    public abstract bool isWrapperFor(global::java.lang.Class iface);
    public abstract bool isClosed();
    public abstract void setPoolable(bool poolable);
    public abstract bool isPoolable();
    public abstract void closeOnCompletion();
    public abstract bool isCloseOnCompletion();

    /// <summary>
    /// Takes the connection lock before the statement lock, the same order the execute methods use.
    /// The null key makes closeOrCache treat this as a close eligible for the implicit cache.
    /// </summary>
    public virtual void close() {
      lock (this.connection) {
        lock (this) {
          this.closeOrCache((string)null);
        }
      }
    }
    /// <summary>
    /// Reports whether the last value read was SQL NULL. For a select it asks the define accessor
    /// of column lastIndex at currentRow, and otherwise it asks the out-bind accessor at
    /// currentRank. Because lastIndex is one-based, column 3 reads slot 2.
    /// </summary>
    internal virtual bool wasNullValue() {
      if (this.lastIndex == 0) {
        global::oracle.jdbc.driver.DatabaseError.throwSqlException(24);
      }
      if (this.sqlKind == (byte)0) {
        return this.accessors[this.lastIndex - 1].isNull(this.currentRow);
      }
      return this.outBindAccessors[this.lastIndex - 1].isNull(this.currentRank);
    }
    /// <summary>
    /// Re-arms every stream for the next row. A stream already opened is replaced by whatever its
    /// accessor's initForNewRow returns, and the walk continues from that stream's nextStream. Each
    /// visited stream is marked not closed and opened, and the cursor then returns to the head of
    /// the list.
    /// </summary>
    internal virtual void reopenStreams() {
      global::oracle.jdbc.driver.OracleInputStream stream = this.streamList;
      while (stream != null) {
        if (stream.hasBeenOpen) {
          stream = stream.accessor.initForNewRow();
        }
        stream.closed = false;
        stream.hasBeenOpen = true;
        stream = stream.nextStream;
      }
      this.nextStream = this.streamList;
    }
    /// <summary>
    /// Applies a pending prefetch change. The buffers are relaid at once only when no stream
    /// columns exist, because stream columns pin the prefetch; the flag is cleared in both cases.
    /// </summary>
    internal virtual void check_row_prefetch_changed() {
      if (this.rowPrefetchChanged) {
        if (this.streamList == null) {
          this.prepareAccessors();
          this.needToPrepareDefineBuffer = true;
        }
        this.rowPrefetchChanged = false;
      }
    }
    internal abstract void fetch();
    /// <summary>
    /// The value -2 in validRows becomes one row: the connection's line is held for this statement
    /// and the streams are re-armed as in reopenStreams. Otherwise, a select that fetched fewer
    /// rows than rowPrefetch has reached its last batch, for example 7 rows with prefetch 10. DML
    /// and other kinds copy the count into rowsProcessed, while PL/SQL and call blocks leave it
    /// unchanged.
    /// </summary>
    internal virtual void checkValidRowsStatus() {
      if (this.validRows == -2) {
        this.validRows = 1;
        this.connection.holdLine(this);
        global::oracle.jdbc.driver.OracleInputStream stream = this.streamList;
        while (stream != null) {
          if (stream.hasBeenOpen) {
            stream = stream.accessor.initForNewRow();
          }
          stream.closed = false;
          stream.hasBeenOpen = true;
          stream = stream.nextStream;
        }
        this.nextStream = this.streamList;
      } else if (this.sqlKind == (byte)0) {
        if (this.validRows < this.rowPrefetch) {
          this.gotLastBatch = true;
        }
      } else if (this.sqlKind != (byte)1 && this.sqlKind != (byte)4) {
        this.rowsProcessed = this.validRows;
      }
    }
    /// <summary>
    /// Closes each stream whose column comes before columnIndex and advances nextStream. Reading a
    /// later column therefore discards the unread streams of earlier columns. The loop stops at the
    /// first stream at or past columnIndex, and an IOException is rethrown as a SQL exception.
    /// </summary>
    internal virtual void closeUsedStreams(int columnIndex) {
      while (this.nextStream != null && this.nextStream.columnIndex < columnIndex) {
        try {
          this.nextStream.close();
        } catch (global::java.io.IOException ex) {
          global::oracle.jdbc.driver.DatabaseError.throwSqlException(ex);
        }
        this.nextStream = this.nextStream.nextStream;
      }
    }
    /// <summary>
    /// Shared by setRowPrefetch (isRowPrefetch true) and setFetchSize (false). A row prefetch must
    /// be positive. A fetch size of 0 means the connection default, so setFetchSize(0) with a
    /// default of 10 stores 10. With setDefault the default changes, and a new layout is flagged
    /// only when no open result set is using the buffers. Without setDefault the active rowPrefetch
    /// changes, but only while no stream columns exist.
    /// </summary>
    internal virtual void setPrefetchInternal(int rows, bool isRowPrefetch, bool setDefault) {
      if (isRowPrefetch) {
        if (rows <= 0) {
          global::oracle.jdbc.driver.DatabaseError.throwSqlException(20);
        }
      } else if (rows < 0) {
        global::oracle.jdbc.driver.DatabaseError.throwSqlException(68, (object)"setFetchSize");
      } else if (rows == 0) {
        rows = this.connection.getDefaultRowPrefetch();
      }
      if (setDefault) {
        if (rows != this.defaultRowPrefetch) {
          this.defaultRowPrefetch = rows;
          if (this.currentResultSet == null || this.currentResultSet.closed) {
            this.rowPrefetchChanged = true;
          }
        }
      } else if (rows != this.rowPrefetch && this.streamList == null) {
        this.rowPrefetch = rows;
        this.rowPrefetchChanged = true;
      }
    }
    internal virtual int getPrefetchInternal(bool useDefault) {
      return useDefault ? this.defaultRowPrefetch : this.rowPrefetch;
    }
    internal abstract void closeQuery();
    /// <summary>
    /// Runs when a result set is exhausted or closed. Unless told to skip, it clears the results
    /// without resetting prefetch or the stream list. It then drops every define and sets
    /// rowPrefetchInLastFetch to -1, so the next prepareAccessors does not try to save the old
    /// buffers.
    /// </summary>
    internal virtual void endOfResultSet(bool skipPrepareForNewResults) {
      if (!skipPrepareForNewResults) {
        this.prepareForNewResults(false, false);
      }
      this.clearDefines();
      this.rowPrefetchInLastFetch = -1;
    }
    /// <summary>
    /// Describes the statement with column names on first use, under both locks, then searches the
    /// columns linearly and without regard to case. It returns the one-based position of the first
    /// match, and a name that matches nothing raises an error.
    /// </summary>
    internal virtual int getColumnIndex(string columnName) {
      if (!this.describedWithNames) {
        lock (this.connection) {
          lock (this) {
            this.doDescribe(true);
            this.described = true;
            this.describedWithNames = true;
          }
        }
      }
      for (int i = 0; i < this.numberOfDefinePositions; i++) {
        if (global::java.lang.String.instancehelper_equalsIgnoreCase(this.accessors[i].columnName, columnName)) {
          return i + 1;
        }
      }
      global::oracle.jdbc.driver.DatabaseError.throwSqlException(6);
      return 0;
    }
    /// <summary>
    /// Unlike getDescription, this checks the described flag inside the locks and leaves setting
    /// the flag to doDescribe.
    /// </summary>
    internal virtual void describe() {
      lock (this.connection) {
        lock (this) {
          if (!this.described) {
            this.doDescribe(false);
          }
        }
      }
    }
    public virtual global::java.sql.Connection getConnection() {
      return this.connection.getWrapper();
    }
    /// <summary>
    /// Describes without names on first use, then returns the column count.
    /// </summary>
    internal virtual int getNumberOfColumns() {
      if (!this.described) {
        lock (this.connection) {
          lock (this) {
            this.doDescribe(false);
            this.described = true;
          }
        }
      }
      return this.numberOfDefinePositions;
    }
    /// <summary>
    /// Same lazy describe as getColumnIndex; the caller receives the live accessors array, not a
    /// copy.
    /// </summary>
    internal virtual global::oracle.jdbc.driver.Accessor[] getDescriptionWithNames() {
      if (!this.describedWithNames) {
        lock (this.connection) {
          lock (this) {
            this.doDescribe(true);
            this.described = true;
            this.describedWithNames = true;
          }
        }
      }
      return this.accessors;
    }
    internal virtual global::oracle.jdbc.driver.Accessor[] getDescription() {
      if (!this.described) {
        lock (this.connection) {
          lock (this) {
            this.doDescribe(false);
            this.described = true;
          }
        }
      }
      return this.accessors;
    }
    /// <summary>
    /// Creates the list on first use. The LOB is freed by a later cleanOldTempLobs, once it has
    /// moved to the old generation, or by cleanAllTempLobs.
    /// </summary>
    internal virtual void addToTempLobsToFree(global::oracle.sql.BLOB blob) {
      if (this.tempBlobsToFree == null) {
        this.tempBlobsToFree = new global::java.util.ArrayList();
      }
      this.tempBlobsToFree.add((object)blob);
    }
    internal virtual void addToTempLobsToFree(global::oracle.sql.CLOB clob) {
      if (this.tempClobsToFree == null) {
        this.tempClobsToFree = new global::java.util.ArrayList();
      }
      this.tempClobsToFree.add((object)clob);
    }
    /// <summary>
    /// Does nothing once the statement is closed. If some statement holds the connection's line,
    /// this statement's remaining streams are closed through freeLine. Otherwise, a statement that
    /// is still executing is cancelled on the connection. In every case that gets past the closed
    /// check, the line is then released for cancel.
    /// </summary>
    public virtual void cancel() {
      if (this.closed) {
        return;
      }
      if (this.connection.statementHoldingLine != null) {
        this.freeLine();
      } else if (this.isExecuting) {
        this.connection.doCancel();
      }
      this.connection.releaseLineForCancel();
    }
    /// <summary>
    /// The base statement keeps no pending batch of its own, so it sends nothing and reports 0. The
    /// execute paths still call it before running new SQL.
    /// </summary>
    public virtual int sendBatch() {
      return 0;
    }
    internal virtual bool isOracleBatchStyle() {
      return false;
    }
    /// <summary>
    /// Synchronized on the instance. It empties the strings queued by addBatch, which clears the
    /// condition checkIfJdbcBatchExists refuses on.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    public virtual void clearBatch() {
      this.clearBatchItems();
    }
    public virtual bool execute(string sql) {
      lock (this.connection) {
        lock (this) {
          this.setNonAutoKey();
          return this.executeInternal(sql);
        }
      }
    }
    /// <summary>
    /// Closes every stream from nextStream onward and leaves nextStream null. The stream list
    /// itself is kept.
    /// </summary>
    internal virtual void freeLine() {
      if (this.streamList != null) {
        while (this.nextStream != null) {
          try {
            this.nextStream.close();
          } catch (global::java.io.IOException ex) {
            global::oracle.jdbc.driver.DatabaseError.throwSqlException(ex);
          }
          this.nextStream = this.nextStream.nextStream;
        }
      }
    }
    /// <summary>
    /// A size is given, so formOfUse defaults to 1 through the five-argument overload.
    /// </summary>
    public virtual void defineColumnType(int columnIndex, int type, int maxSize) {
      this.defineColumnTypeInternal(columnIndex, type, maxSize, false, (string)null);
    }
    internal virtual global::java.util.TimeZone getDefaultTimeZone() {
      if (this.defaultTZ == null) {
        this.defaultTZ = global::java.util.TimeZone.getDefault();
      }
      return this.defaultTZ;
    }
    internal virtual global::java.util.Calendar getDefaultCalendar() {
      if (this.defaultCalendar == null) {
        this.defaultCalendar = global::java.util.Calendar.getInstance(this.getDefaultTimeZone());
      }
      return this.defaultCalendar;
    }
    /// <summary>
    /// Reserves the connection's line, registers the heartbeat and adds itself to the connection
    /// before any SQL is set. It takes the escape, N-literal, fixed-string and auto-refetch
    /// defaults from the connection. When type and concurrency are both -1, as with the short
    /// constructor, both result-set codes are 1 and the forward-only path is used. Otherwise
    /// userRsetType comes from ResultSetUtil, and realRsetType stays 0 until an execution settles
    /// it.
    /// </summary>
    internal OracleStatement(global::oracle.jdbc.driver.PhysicalConnection connection, int batch, int rowPrefetch, int resultSetType, int resultSetConcurrency) : base() {
      this.described = false;
      this.describedWithNames = false;
      this.cachedDefineByteSize = 0;
      this.cachedDefineCharSize = 0;
      this.cachedDefineIndicatorSize = 0;
      this.hasIbtBind = false;
      this.sizeTmpByteArray = 0;
      this.needToSendOalToFetch = false;
      this.definedColumnType = (int[])null;
      this.definedColumnSize = (int[])null;
      this.definedColumnFormOfUse = (int[])null;
      this.oacdefSent = (global::oracle.jdbc.driver.T4CTTIoac[])null;
      this.nbPostPonedColumns = (int[])null;
      this.indexOfPostPonedColumn = null;
      this.accessorByteOffset = 0;
      this.accessorCharOffset = 0;
      this.accessorShortOffset = 0;
      this.rowPrefetchInLastFetch = -1;
      this.fixedString = false;
      this.noMoreUpdateCounts = false;
      this.isExecuting = false;
      this.executionType = (byte)255;
      this.cacheState = 1;
      this.duz = 0;
      this.isOpen = false;
      this.statementType = 0;
      this.columnSetNull = false;
      this.defaultTZ = (global::java.util.TimeZone)null;
      this.defaultCalendar = (global::java.util.Calendar)null;
      this.m_batchItems = new global::java.util.Vector();
      this.tempClobsToFree = (global::java.util.ArrayList)null;
      this.tempBlobsToFree = (global::java.util.ArrayList)null;
      this.oldTempClobsToFree = (global::java.util.ArrayList)null;
      this.oldTempBlobsToFree = (global::java.util.ArrayList)null;
      this.connection = connection;
      this.connection.needLine();
      this.connection.registerHeartbeat();
      this.connection.addStatement(this);
      global::oracle.jdbc.driver.OracleSql.dwb();
      this.sqlObject = new global::oracle.jdbc.driver.OracleSql(this.connection.conversion);
      this.sqlObject.isV8Compatible = this.connection.v8Compatible;
      this.processEscapes = this.connection.processEscapes;
      this.convertNcharLiterals = this.connection.convertNcharLiterals;
      this.autoRollback = 2;
      this.gotLastBatch = false;
      this.closed = false;
      this.clearParameters = true;
      this.serverCursor = false;
      this.needToAddIdentifier = false;
      // 1000 is ResultSet.FETCH_FORWARD, the only direction this statement keeps.
      this.defaultFetchDirection = 1000;
      this.fixedString = this.connection.getDefaultFixedString();
      this.rowPrefetchChanged = false;
      this.rowPrefetch = rowPrefetch;
      this.defaultRowPrefetch = rowPrefetch;
      this.batch = batch;
      this.autoRefetch = this.connection.getDefaultAutoRefetch();
      this.sqlStringChanged = true;
      this.needToParse = true;
      this.needToPrepareDefineBuffer = true;
      this.columnsDefinedByUser = false;
      if (resultSetType != -1 || resultSetConcurrency != -1) {
        this.realRsetType = 0;
        this.userRsetType = global::oracle.jdbc.driver.ResultSetUtil.getRsetTypeCode(resultSetType, resultSetConcurrency);
        this.needToAddIdentifier = global::oracle.jdbc.driver.ResultSetUtil.needIdentifier(this.userRsetType);
      } else {
        this.userRsetType = 1;
        this.realRsetType = 1;
      }
    }
    /// <summary>
    /// The base layout starts every define sub-range at 0. prepareAccessors calls this before
    /// sizing, so a nonzero start would reserve a prefix in each buffer.
    /// </summary>
    internal virtual void initializeDefineSubRanges() {
      this.defineByteSubRange = 0;
      this.defineCharSubRange = 0;
      this.defineIndicatorSubRange = 0;
    }
    /// <summary>
    /// Hooks that do nothing at this level. prepareAccessors calls them after the layout is done,
    /// and passes the replaced arrays when any buffer was reallocated.
    /// </summary>
    internal virtual void prepareDefinePreambles() {
    }
    internal virtual void saveDefineBuffersIfRequired(char[] oldChars, byte[] oldBytes, short[] oldIndicators, bool indicatorsReused) {
    }
    /// <summary>
    /// Decides whether the user's column definitions can be used as they stand. It returns false
    /// when the array is shorter than the column count. It returns true when every position holds
    /// an accessor with a nonzero externalType, and raises an error when only some positions do.
    /// When none do, it drops the user definitions and returns false, so the caller forces a
    /// describe.
    /// </summary>
    internal virtual bool checkAccessorsUsable() {
      int length = this.accessors.Length;
      if (length < this.numberOfDefinePositions) {
        return false;
      }
      bool allDefined = true;
      bool anyDefined = false;
      bool usable = false;
      for (int i = 0; i < this.numberOfDefinePositions; i++) {
        global::oracle.jdbc.driver.Accessor accessor = this.accessors[i];
        if (accessor == null || accessor.externalType == 0) {
          allDefined = false;
        } else {
          anyDefined = true;
        }
      }
      if (allDefined) {
        usable = true;
      } else if (anyDefined) {
        global::oracle.jdbc.driver.DatabaseError.throwSqlException(21);
      } else {
        this.columnsDefinedByUser = false;
      }
      return usable;
    }
    internal abstract void executeForDescribe();
    /// <summary>
    /// Lays out one set of shared buffers for all columns and rows. The byte and char needs are
    /// each column's length summed, times rowPrefetch. Indicators need two shorts per cell: the
    /// first half holds null indicators and the second half holds lengths. For example, 3 columns
    /// with byte lengths 22, 10 and 7 at prefetch 10 need 390 bytes and 3*10*2 = 60 shorts. Arrays
    /// only grow; an old array that is large enough is reused.
    /// </summary>
    internal virtual void prepareAccessors() {
      byte[] defineBytesOld = null;
      char[] defineCharsOld = null;
      short[] defineIndicatorsOld = null;
      bool hasEnoughIndicators = false;
      if (this.accessors == null) {
        global::oracle.jdbc.driver.DatabaseError.throwSqlException(21);
      }
      int byteLength = 0;
      int charLength = 0;
      for (int i = 0; i < this.numberOfDefinePositions; i++) {
        global::oracle.jdbc.driver.Accessor accessor = this.accessors[i];
        if (accessor == null) {
          global::oracle.jdbc.driver.DatabaseError.throwSqlException(21);
        }
        byteLength += accessor.byteLength;
        charLength += accessor.charLength;
      }
      // Stream columns are read one row at a time, so prefetch drops to 1 unless the connection
      // keeps the fetch size for long columns.
      if (this.streamList != null && !this.connection.useFetchSizeWithLongColumn) {
        this.rowPrefetch = 1;
      }
      int rows = this.rowPrefetch;
      this.definesBatchSize = rows;
      this.initializeDefineSubRanges();
      int byteSize = this.defineByteSubRange + byteLength * rows;
      if (this.defineBytes == null || this.defineBytes.Length < byteSize) {
        if (this.defineBytes != null) {
          defineBytesOld = this.defineBytes;
        }
        this.defineBytes = new byte[byteSize];
      }
      this.defineByteSubRange += this.accessorByteOffset;
      int charSize = this.defineCharSubRange + charLength * rows;
      if (this.defineChars == null || this.defineChars.Length < charSize) {
        // A char array is created only when some column needs chars. With charSize 0, an existing
        // array is kept and a missing one stays null.
        if (charSize > 0) {
          if (this.defineChars != null) {
            defineCharsOld = this.defineChars;
          }
          this.defineChars = new char[charSize];
        }
      }
      this.defineCharSubRange += this.accessorCharOffset;
      int cellCount = this.numberOfDefinePositions * rows;
      int indicatorSize = this.defineIndicatorSubRange + cellCount + cellCount;
      // hasEnoughIndicators records that the existing indicator array was reused, so the same
      // array is passed on as the old indicators.
      if (this.defineIndicators == null || this.defineIndicators.Length < indicatorSize) {
        if (this.defineIndicators != null) {
          defineIndicatorsOld = this.defineIndicators;
        }
        this.defineIndicators = new short[indicatorSize];
      } else if (this.defineIndicators.Length >= indicatorSize) {
        hasEnoughIndicators = true;
        defineIndicatorsOld = this.defineIndicators;
      }
      this.defineIndicatorSubRange += this.accessorShortOffset;
      // Lengths start after all the indicator slots. With 3 columns and 10 rows, column i has its
      // indicators at sub-range + 10*i and its lengths at sub-range + 30 + 10*i.
      int lengthIndex = this.defineIndicatorSubRange + cellCount;
      for (int i = 0; i < this.numberOfDefinePositions; i++) {
        global::oracle.jdbc.driver.Accessor accessor = this.accessors[i];
        // Each accessor's previous indexes are copied into its LastRow fields before being
        // overwritten. Then every accessor is pointed at the same three shared arrays with its own
        // start positions.
        accessor.lengthIndexLastRow = accessor.lengthIndex;
        accessor.indicatorIndexLastRow = accessor.indicatorIndex;
        accessor.columnIndexLastRow = accessor.columnIndex;
        accessor.setOffsets(rows);
        accessor.lengthIndex = lengthIndex;
        accessor.indicatorIndex = this.defineIndicatorSubRange;
        accessor.rowSpaceByte = this.defineBytes;
        accessor.rowSpaceChar = this.defineChars;
        accessor.rowSpaceIndicator = this.defineIndicators;
        this.defineIndicatorSubRange += rows;
        lengthIndex += rows;
      }
      this.prepareDefinePreambles();
      // Only when an earlier fetch layout exists (rowPrefetchInLastFetch is not -1): if any buffer
      // was replaced, the old arrays are handed to the hook. If nothing was replaced but the
      // prefetch changed, the current arrays are passed instead.
      if (this.rowPrefetchInLastFetch != -1) {
        if (defineCharsOld != null || defineBytesOld != null) {
          this.saveDefineBuffersIfRequired(defineCharsOld, defineBytesOld, defineIndicatorsOld == null ? this.defineIndicators : defineIndicatorsOld, hasEnoughIndicators);
        } else if (hasEnoughIndicators && this.rowPrefetch != this.rowPrefetchInLastFetch) {
          this.saveDefineBuffersIfRequired(this.defineChars, this.defineBytes, this.defineIndicators, hasEnoughIndicators);
        }
      }
    }
    internal abstract void executeForRows(bool describedBeforeExecute);
    /// <summary>
    /// Frees the previous generation, then promotes the current lists and leaves them null, so LOBs
    /// added later start a fresh generation.
    /// </summary>
    internal virtual void cleanOldTempLobs() {
      this.cleanTempClobs(this.oldTempClobsToFree);
      this.cleanTempBlobs(this.oldTempBlobsToFree);
      this.oldTempClobsToFree = this.tempClobsToFree;
      this.tempClobsToFree = (global::java.util.ArrayList)null;
      this.oldTempBlobsToFree = this.tempBlobsToFree;
      this.tempBlobsToFree = (global::java.util.ArrayList)null;
    }
    /// <summary>
    /// Decides whether the define buffers need a new layout, then runs the statement. A new layout
    /// is needed after a prefetch change that alters definesBatchSize with no streams present, when
    /// no accessors exist, or when the user definitions are unusable. Without user definitions, the
    /// statement first runs for describe, and executeForRows is told so. Any SQLException forces a
    /// reparse on the next run, and isExecuting is cleared on every exit.
    /// </summary>
    internal virtual void executeMaybeDescribe() {
      if (this.rowPrefetchChanged) {
        if (this.streamList == null && this.rowPrefetch != this.definesBatchSize) {
          this.needToPrepareDefineBuffer = true;
        }
        this.rowPrefetchChanged = false;
      }
      if (!this.needToPrepareDefineBuffer) {
        if (this.accessors == null) {
          this.needToPrepareDefineBuffer = true;
        } else {
          if (this.columnsDefinedByUser && !this.checkAccessorsUsable()) {
            this.needToPrepareDefineBuffer = true;
          }
        }
      }
      bool executedForDescribe = false;
      try {
        this.isExecuting = true;
        if (this.needToPrepareDefineBuffer) {
          if (!this.columnsDefinedByUser) {
            this.executeForDescribe();
            executedForDescribe = true;
          }
          this.prepareAccessors();
        }
        // Slots past the column count keep their accessors but lose their indicator arrays, so
        // they no longer point into the shared buffers.
        int length = this.accessors.Length;
        for (int i = this.numberOfDefinePositions; i < length; i++) {
          global::oracle.jdbc.driver.Accessor accessor = this.accessors[i];
          if (accessor != null) {
            accessor.rowSpaceIndicator = (short[])null;
          }
        }
        this.executeForRows(executedForDescribe);
      } catch (global::java.sql.SQLException) {
        this.needToParse = true;
        throw;
      } finally {
        this.isExecuting = false;
      }
    }
    internal virtual void adjustGotLastBatch() {
    }
    internal virtual void resetCurrentRowBinders() {
    }
    internal virtual void resetOnExceptionDuringExecute() {
      this.needToParse = true;
    }
    /// <summary>
    /// Raises an error when the connection's lifecycle is anything other than 1, and a different
    /// error when this statement is closed.
    /// </summary>
    internal void ensureOpen() {
      if (this.connection.lifecycle != 1) {
        global::oracle.jdbc.driver.DatabaseError.throwSqlException(8);
      }
      if (this.closed) {
        global::oracle.jdbc.driver.DatabaseError.throwSqlException(9);
      }
    }
    /// <summary>
    /// JDBC batch items must be executed or cleared before new SQL can run on the statement.
    /// </summary>
    internal virtual void checkIfJdbcBatchExists() {
      if (this.getBatchSize() > 0) {
        global::oracle.jdbc.driver.DatabaseError.throwSqlException(81, (object)"batch must be either executed or cleared");
      }
    }
    /// <summary>
    /// Resets the per-execution state before new SQL runs. Unread streams are closed. With
    /// clearStreamList, only streams never opened are kept and relinked in order; with A opened and
    /// B and C unopened, the list becomes B then C. Any current result set is closed internally and
    /// the row counters reset. With a reparse pending and no user definitions, a new buffer layout
    /// is required. resetPrefetch restores the default prefetch unless streams remain.
    /// </summary>
    internal virtual void prepareForNewResults(bool resetPrefetch, bool clearStreamList) {
      this.clearWarnings();
      if (this.streamList != null) {
        while (this.nextStream != null) {
          try {
            this.nextStream.close();
          } catch (global::java.io.IOException ex) {
            global::oracle.jdbc.driver.DatabaseError.throwSqlException(ex);
          }
          this.nextStream = this.nextStream.nextStream;
        }
        if (clearStreamList) {
          global::oracle.jdbc.driver.OracleInputStream stream = this.streamList;
          global::oracle.jdbc.driver.OracleInputStream last = null;
          this.streamList = null;
          while (stream != null) {
            if (!stream.hasBeenOpen) {
              if (last == null) {
                this.streamList = stream;
              } else {
                last.nextStream = stream;
              }
              last = stream;
            }
            stream = stream.nextStream;
          }
        }
      }
      if (this.currentResultSet != null) {
        this.currentResultSet.internal_close(true);
        this.currentResultSet = null;
      }
      this.currentRow = -1;
      this.validRows = 0;
      this.totalRowsVisited = 0;
      this.gotLastBatch = false;
      if (this.needToParse && !this.columnsDefinedByUser) {
        if (clearStreamList && this.numberOfDefinePositions != 0) {
          this.numberOfDefinePositions = 0;
        }
        this.needToPrepareDefineBuffer = true;
      }
      if (resetPrefetch && this.rowPrefetch != this.defaultRowPrefetch && this.streamList == null) {
        this.rowPrefetch = this.defaultRowPrefetch;
        this.rowPrefetchChanged = true;
      }
    }
    internal virtual global::oracle.jdbc.driver.OracleResultSet doScrollStmtExecuteQuery() {
      this.doScrollExecuteCommon();
      return this.scrollRset;
    }
    /// <summary>
    /// Chooses between caching and a real close. Caching is attempted only for non-plain statements
    /// whose cacheState is neither 0 nor 3, and only once the connection's statement cache is set
    /// up. A null key sends the statement to the implicit cache, keyed by original SQL, statement
    /// type and result-set type; a key sends it to the explicit cache. When the matching caching
    /// mode is off, cacheState becomes 0 and the statement is hard-closed.
    /// </summary>
    protected internal virtual void closeOrCache(string key) {
      if (this.closed) {
        return;
      }
      if (this.statementType != 0 && this.cacheState != 0 && this.cacheState != 3 && this.connection.isStatementCacheInitialized()) {
        if (key == null) {
          if (this.connection.getImplicitCachingEnabled()) {
            this.connection.cacheImplicitStatement((global::oracle.jdbc.driver.OraclePreparedStatement)this, this.sqlObject.getOriginalSql(), this.statementType, this.userRsetType);
          } else {
            this.cacheState = 0;
            this.hardClose();
          }
        } else if (this.connection.getExplicitCachingEnabled()) {
          this.connection.cacheExplicitStatement((global::oracle.jdbc.driver.OraclePreparedStatement)this, key);
        } else {
          this.cacheState = 0;
          this.hardClose();
        }
      } else {
        this.hardClose();
      }
    }
    protected internal virtual void hardClose() {
      this.hardClose(true);
    }
    /// <summary>
    /// Closes children and result sets first through alwaysOnClose, then detaches from the
    /// connection and drops the defines. The server cursor is closed only when it is open,
    /// closeCursor is true and the connection lifecycle is 1, 16 or 2; lifecycle 2 takes the line
    /// through the unchecked call. sqlObject is released last.
    /// </summary>
    private void hardClose(bool closeCursor) {
      this.alwaysOnClose();
      this.describedWithNames = false;
      this.described = false;
      this.connection.removeStatement(this);
      this.cleanupDefines();
      if (this.isOpen && closeCursor) {
        if (this.connection.lifecycle == 1 || this.connection.lifecycle == 16 || this.connection.lifecycle == 2) {
          if (this.connection.lifecycle == 2) {
            this.connection.needLineUnchecked();
          } else {
            this.connection.needLine();
          }
          this.doClose();
          this.isOpen = false;
        }
      }
      this.sqlObject = null;
    }
    /// <summary>
    /// Each child's successor is read before that child's close() runs, and the walk continues from
    /// the saved successor. closed is set before the result sets are handled. Result sets are
    /// closed only while the connection is still open, and only after taking the line. Warnings and
    /// batch items are dropped in every case.
    /// </summary>
    protected internal virtual void alwaysOnClose() {
      global::oracle.jdbc.driver.OracleStatement child = this.children;
      while (child != null) {
        global::oracle.jdbc.driver.OracleStatement nextSibling = child.nextChild;
        child.close();
        child = nextSibling;
      }
      this.closed = true;
      if (!this.connection.isClosed()) {
        this.connection.needLine();
        if (this.currentResultSet != null) {
          this.currentResultSet.internal_close(false);
          this.currentResultSet = null;
        }
        if (this.scrollRset != null) {
          this.scrollRset.close();
          this.scrollRset = null;
        }
        if (this.returnResultSet != null) {
          this.returnResultSet.close();
          this.returnResultSet = null;
        }
      }
      this.clearWarnings();
      this.m_batchItems = null;
    }
    /// <summary>
    /// Nulls every accessor slot, then the array and the three define buffers. Unlike
    /// releaseBuffers, it does not record the buffer sizes.
    /// </summary>
    internal virtual void cleanupDefines() {
      if (this.accessors != null) {
        for (int i = 0; i < this.accessors.Length; i++) {
          this.accessors[i] = (global::oracle.jdbc.driver.Accessor)null;
        }
      }
      this.accessors = (global::oracle.jdbc.driver.Accessor[])null;
      if (this.defineBytes != null) {
        this.defineBytes = (byte[])null;
      }
      if (this.defineChars != null) {
        this.defineChars = (char[])null;
      }
      if (this.defineIndicators != null) {
        this.defineIndicators = (short[])null;
      }
    }
    internal abstract void doClose();
    public virtual void clearWarnings() {
      this.sqlWarning = null;
    }
    /// <summary>
    /// Resets the auto-key state so that an ordinary execution registers no return binds.
    /// </summary>
    private void setNonAutoKey() {
      this.isAutoGeneratedKey = false;
      this.numberOfBindPositions = 0;
      this.bindIndicators = (short[])null;
    }
    /// <summary>
    /// Follows the same pipeline as executeInternal, but keeps an executionType already set by a
    /// caller and sets EXECUTE_UPDATE only when none is set. It returns validRows as the update
    /// count. The finally block resets executionType to EXECUTE_NONE even when the execution fails.
    /// </summary>
    internal virtual int executeUpdateInternal(string sql) {
      try {
        if (this.executionType == (byte)255) {
          this.executionType = (byte)2;
        }
        this.noMoreUpdateCounts = false;
        this.ensureOpen();
        this.checkIfJdbcBatchExists();
        this.sendBatch();
        this.sqlObject.initialize(sql);
        this.sqlKind = this.sqlObject.getSqlKind();
        this.needToParse = true;
        this.prepareForNewResults(true, true);
        if (this.userRsetType == 1) {
          this.doExecuteWithTimeout();
        } else {
          this.doScrollStmtExecuteQuery();
        }
        return this.validRows;
      } finally {
        this.executionType = (byte)255;
      }
    }
    /// <summary>
    /// The steps must stay in this order. The statement must be open with no queued batch items,
    /// pending work is sent, and the SQL is classified before prepareForNewResults and the execute
    /// path read the new sqlKind. The method returns true only for a select.
    /// </summary>
    internal virtual bool executeInternal(string sql) {
      try {
        this.executionType = (byte)3;
        this.noMoreUpdateCounts = false;
        this.ensureOpen();
        this.checkIfJdbcBatchExists();
        this.sendBatch();
        this.sqlObject.initialize(sql);
        this.sqlKind = this.sqlObject.getSqlKind();
        this.needToParse = true;
        this.prepareForNewResults(true, true);
        if (this.userRsetType == 1) {
          this.doExecuteWithTimeout();
        } else {
          this.doScrollStmtExecuteQuery();
        }
        return this.sqlKind == (byte)0;
      } finally {
        this.executionType = (byte)255;
      }
    }
    internal abstract void doDescribe(bool includeNames);
    /// <summary>
    /// Validates the request, then installs the accessor for one column; it does nothing if the
    /// connection disables column defines. The effective maximum length is the smaller of size and
    /// maxFieldSize, with 0 meaning unset. For example, size 100 gives 50 under maxFieldSize 50 and
    /// 100 under maxFieldSize 0. CHAR (1) or VARCHAR (12) without a size adds a warning. Redefining
    /// while a result set is open is an error.
    /// </summary>
    internal virtual void defineColumnTypeInternal(int columnIndex, int type, int size, short formOfUse, bool sizeNotGiven, string typeName) {
      int form = formOfUse;
      if (this.connection.disableDefineColumnType) {
        return;
      }
      if (columnIndex < 1) {
        global::oracle.jdbc.driver.DatabaseError.throwSqlException(3);
      }
      if (type == 0) {
        global::oracle.jdbc.driver.DatabaseError.throwSqlException(4);
      }
      int index = columnIndex - 1;
      int maxLength = this.maxFieldSize;
      if (sizeNotGiven) {
        if (type == 1 || type == 12) {
          this.sqlWarning = global::oracle.jdbc.driver.DatabaseError.addSqlWarning(this.sqlWarning, 108);
        }
      } else {
        if (size < 0) {
          global::oracle.jdbc.driver.DatabaseError.throwSqlException(53);
        }
        if (maxLength == 0 || size < maxLength) {
          maxLength = size;
        }
      }
      if (this.currentResultSet != null && !this.currentResultSet.closed) {
        global::oracle.jdbc.driver.DatabaseError.throwSqlException(28);
      }
      // The first user definition clears every earlier define, including the described ones,
      // before this column is added.
      if (!this.columnsDefinedByUser) {
        this.clearDefines();
        this.columnsDefinedByUser = true;
      }
      // Grows the array to twice the requested index and copies the existing positions. Defining
      // column 5 on a 2-slot array gives 10 slots and 5 positions, and positions in between stay
      // null.
      if (this.numberOfDefinePositions < columnIndex) {
        if (this.accessors == null || this.accessors.Length < columnIndex) {
          global::oracle.jdbc.driver.Accessor[] grown = new global::oracle.jdbc.driver.Accessor[columnIndex << 1];
          if (this.accessors != null) {
            global::System.Array.Copy((global::System.Array)this.accessors, 0, (global::System.Array)grown, 0, this.numberOfDefinePositions);
          }
          this.accessors = grown;
        }
        this.numberOfDefinePositions = columnIndex;
      }
      // Internal types 109 and 111 become named-type and reference accessors in allocateAccessor,
      // and both need a non-empty type name.
      int internalType = this.getInternalType(type);
      if (internalType == 109 || internalType == 111) {
        if (typeName == null || global::java.lang.String.instancehelper_equals(typeName, "")) {
          global::oracle.jdbc.driver.DatabaseError.throwSqlException(60, (object)"Invalid arguments");
        }
      }
      global::oracle.jdbc.driver.Accessor accessor = this.accessors[index];
      bool bufferChanged = true;
      // Acts on what useForDataAccessIfPossible returns. With 2 the accessor is reused with no new
      // buffer layout. With 0 or 1 it is discarded and the reparse hook runs; 0 also carries the
      // old formOfUse over to the new accessor. Any other value keeps the accessor but still flags
      // a new layout.
      if (accessor != null) {
        int reuse = accessor.useForDataAccessIfPossible(internalType, type, maxLength, typeName);
        if (reuse == 0) {
          form = accessor.formOfUse;
          accessor = (global::oracle.jdbc.driver.Accessor)null;
          this.reparseOnRedefineIfNeeded();
        } else if (reuse == 1) {
          accessor = (global::oracle.jdbc.driver.Accessor)null;
          this.reparseOnRedefineIfNeeded();
        } else if (reuse == 2) {
          bufferChanged = false;
        }
      }
      if (bufferChanged) {
        this.needToPrepareDefineBuffer = true;
      }
      // A freshly allocated accessor invalidates the stored description, so the next describe runs
      // again.
      if (accessor == null) {
        this.accessors[index] = this.allocateAccessor(internalType, type, columnIndex, maxLength, (short)form, typeName, false);
        this.described = false;
        this.describedWithNames = false;
      }
    }
    /// <summary>
    /// Synchronized. Closes the open streams, forgets the stream list and the user definitions, and
    /// drops every accessor and buffer. The next execution must describe the statement and lay out
    /// buffers again.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    public virtual void clearDefines() {
      this.freeLine();
      this.streamList = (global::oracle.jdbc.driver.OracleInputStream)null;
      this.columnsDefinedByUser = false;
      this.needToPrepareDefineBuffer = true;
      this.numberOfDefinePositions = 0;
      this.definesBatchSize = 0;
      this.described = false;
      this.describedWithNames = false;
      this.cleanupDefines();
    }
    /// <summary>
    /// Maps java.sql.Types codes to the internal codes that allocateAccessor switches on. BIT,
    /// TINYINT, BIGINT, NUMERIC, DECIMAL, INTEGER, SMALLINT, FLOAT, REAL and DOUBLE all give 6,
    /// built as a VarnumAccessor. VARCHAR and DATALINK (70) give 1 (VarcharAccessor), CHAR gives 96
    /// (CharAccessor), and DATE and TIME give 12 (DateAccessor). TIMESTAMP shares 180 with -100,
    /// and NULL (0) gives 995. Unknown codes raise an error.
    /// </summary>
    internal virtual int getInternalType(int externalType) {
      switch (externalType) {
        case -104:
          return 183;
        case -103:
          return 182;
        case -102:
          return 231;
        case -101:
          return 181;
        case -100:
        case 93:
          return 180;
        case -14:
          return 998;
        case -13:
          return 114;
        case -10:
          return 102;
        case -8:
          return 104;
        case -7:
        case -6:
        case -5:
        case 2:
        case 3:
        case 4:
        case 5:
        case 6:
        case 7:
        case 8:
          return 6;
        case -4:
          return 24;
        case -3:
        case -2:
          return 23;
        case -1:
          return 8;
        case 0:
          return 995;
        case 1:
          return 96;
        case 12:
          return 1;
        case 70:
          return 1;
        case 91:
        case 92:
          return 12;
        case 100:
          return 100;
        case 101:
          return 101;
        case 999:
          return 999;
        case 2002:
        case 2003:
        case 2007:
        case 2008:
          return 109;
        case 2004:
          return 113;
        case 2005:
          return 112;
        case 2006:
          return 111;
      }
      global::oracle.jdbc.driver.DatabaseError.throwSqlException(4);
      return 0;
    }
    internal virtual void reparseOnRedefineIfNeeded() {
    }
    /// <summary>
    /// Builds the accessor for an internal type. For out binds, most cases reject any type name.
    /// Internal type 8 gives a LongAccessor for a column and a VarcharAccessor for an out bind.
    /// Type 24 gives a LongRawAccessor or an OutRawAccessor, and type 23 a RawAccessor or an
    /// OutRawAccessor. Only the long column accessors receive columnIndex. Type 995, which NULL
    /// maps to, raises its own error, and unlisted types fall through to the generic one.
    /// </summary>
    internal virtual global::oracle.jdbc.driver.Accessor allocateAccessor(int internalType, int externalType, int columnIndex, int maxLength, short formOfUse, string typeName, bool isOutBind) {
      switch (internalType) {
        case 96:
          if (isOutBind && typeName != null) {
            global::oracle.jdbc.driver.DatabaseError.throwSqlException(12, (object)new global::java.lang.StringBuffer().append("sqlType=").append(externalType).toString());
          }
          return new global::oracle.jdbc.driver.CharAccessor(this, maxLength, formOfUse, externalType, isOutBind);
        case 8:
          if (isOutBind && typeName != null) {
            global::oracle.jdbc.driver.DatabaseError.throwSqlException(12, (object)new global::java.lang.StringBuffer().append("sqlType=").append(externalType).toString());
          }
          if (!isOutBind) {
            return new global::oracle.jdbc.driver.LongAccessor(this, columnIndex, maxLength, formOfUse, externalType);
          }
          return new global::oracle.jdbc.driver.VarcharAccessor(this, maxLength, formOfUse, externalType, isOutBind);
        case 1:
          if (isOutBind && typeName != null) {
            global::oracle.jdbc.driver.DatabaseError.throwSqlException(12, (object)new global::java.lang.StringBuffer().append("sqlType=").append(externalType).toString());
          }
          return new global::oracle.jdbc.driver.VarcharAccessor(this, maxLength, formOfUse, externalType, isOutBind);
        case 2:
          if (isOutBind && typeName != null) {
            global::oracle.jdbc.driver.DatabaseError.throwSqlException(12, (object)new global::java.lang.StringBuffer().append("sqlType=").append(externalType).toString());
          }
          return new global::oracle.jdbc.driver.NumberAccessor(this, maxLength, formOfUse, externalType, isOutBind);
        case 6:
          if (isOutBind && typeName != null) {
            global::oracle.jdbc.driver.DatabaseError.throwSqlException(12, (object)new global::java.lang.StringBuffer().append("sqlType=").append(externalType).toString());
          }
          return new global::oracle.jdbc.driver.VarnumAccessor(this, maxLength, formOfUse, externalType, isOutBind);
        case 24:
          if (isOutBind && typeName != null) {
            global::oracle.jdbc.driver.DatabaseError.throwSqlException(12, (object)new global::java.lang.StringBuffer().append("sqlType=").append(externalType).toString());
          }
          if (!isOutBind) {
            return new global::oracle.jdbc.driver.LongRawAccessor(this, columnIndex, maxLength, formOfUse, externalType);
          }
          return new global::oracle.jdbc.driver.OutRawAccessor(this, maxLength, formOfUse, externalType);
        case 23:
          if (isOutBind && typeName != null) {
            global::oracle.jdbc.driver.DatabaseError.throwSqlException(12, (object)new global::java.lang.StringBuffer().append("sqlType=").append(externalType).toString());
          }
          if (isOutBind) {
            return new global::oracle.jdbc.driver.OutRawAccessor(this, maxLength, formOfUse, externalType);
          }
          return new global::oracle.jdbc.driver.RawAccessor(this, maxLength, formOfUse, externalType, false);
        case 100:
          if (isOutBind && typeName != null) {
            global::oracle.jdbc.driver.DatabaseError.throwSqlException(12, (object)new global::java.lang.StringBuffer().append("sqlType=").append(externalType).toString());
          }
          return new global::oracle.jdbc.driver.BinaryFloatAccessor(this, maxLength, formOfUse, externalType, isOutBind);
        case 101:
          if (isOutBind && typeName != null) {
            global::oracle.jdbc.driver.DatabaseError.throwSqlException(12, (object)new global::java.lang.StringBuffer().append("sqlType=").append(externalType).toString());
          }
          return new global::oracle.jdbc.driver.BinaryDoubleAccessor(this, maxLength, formOfUse, externalType, isOutBind);
        case 104:
          if (isOutBind && typeName != null) {
            global::oracle.jdbc.driver.DatabaseError.throwSqlException(12, (object)new global::java.lang.StringBuffer().append("sqlType=").append(externalType).toString());
          }
          return new global::oracle.jdbc.driver.RowidAccessor(this, maxLength, formOfUse, externalType, isOutBind);
        case 102:
          if (isOutBind && typeName != null) {
            global::oracle.jdbc.driver.DatabaseError.throwSqlException(12, (object)new global::java.lang.StringBuffer().append("sqlType=").append(externalType).toString());
          }
          return new global::oracle.jdbc.driver.ResultSetAccessor(this, maxLength, formOfUse, externalType, isOutBind);
        case 12:
          if (isOutBind && typeName != null) {
            global::oracle.jdbc.driver.DatabaseError.throwSqlException(12, (object)new global::java.lang.StringBuffer().append("sqlType=").append(externalType).toString());
          }
          return new global::oracle.jdbc.driver.DateAccessor(this, maxLength, formOfUse, externalType, isOutBind);
        case 113:
          if (isOutBind && typeName != null) {
            global::oracle.jdbc.driver.DatabaseError.throwSqlException(12, (object)new global::java.lang.StringBuffer().append("sqlType=").append(externalType).toString());
          }
          return new global::oracle.jdbc.driver.BlobAccessor(this, maxLength, formOfUse, externalType, isOutBind);
        case 112:
          if (isOutBind && typeName != null) {
            global::oracle.jdbc.driver.DatabaseError.throwSqlException(12, (object)new global::java.lang.StringBuffer().append("sqlType=").append(externalType).toString());
          }
          return new global::oracle.jdbc.driver.ClobAccessor(this, maxLength, formOfUse, externalType, isOutBind);
        case 114:
          if (isOutBind && typeName != null) {
            global::oracle.jdbc.driver.DatabaseError.throwSqlException(12, (object)new global::java.lang.StringBuffer().append("sqlType=").append(externalType).toString());
          }
          return new global::oracle.jdbc.driver.BfileAccessor(this, maxLength, formOfUse, externalType, isOutBind);
        // Named and reference types require a type name. A missing name raises one error for out
        // binds and another for columns, and the accessor loads its metadata before it is
        // returned.
        case 109: {
          if (typeName == null) {
            if (isOutBind) {
              global::oracle.jdbc.driver.DatabaseError.throwSqlException(12, (object)new global::java.lang.StringBuffer().append("sqlType=").append(externalType).toString());
            } else {
              global::oracle.jdbc.driver.DatabaseError.throwSqlException(60, (object)"Unable to resolve type \"null\"");
            }
          }
          global::oracle.jdbc.driver.NamedTypeAccessor namedAccessor = new global::oracle.jdbc.driver.NamedTypeAccessor(this, typeName, formOfUse, externalType, isOutBind);
          namedAccessor.initMetadata();
          return namedAccessor;
        }
        case 111: {
          if (typeName == null) {
            if (isOutBind) {
              global::oracle.jdbc.driver.DatabaseError.throwSqlException(12, (object)new global::java.lang.StringBuffer().append("sqlType=").append(externalType).toString());
            } else {
              global::oracle.jdbc.driver.DatabaseError.throwSqlException(60, (object)"Unable to resolve type \"null\"");
            }
          }
          global::oracle.jdbc.driver.RefTypeAccessor refAccessor = new global::oracle.jdbc.driver.RefTypeAccessor(this, typeName, formOfUse, externalType, isOutBind);
          refAccessor.initMetadata();
          return refAccessor;
        }
        case 180:
          if (isOutBind && typeName != null) {
            global::oracle.jdbc.driver.DatabaseError.throwSqlException(12, (object)new global::java.lang.StringBuffer().append("sqlType=").append(externalType).toString());
          }
          // Internal type 180 gives a DateAccessor when the connection is v8-compatible and a
          // TimestampAccessor otherwise.
          if (this.connection.v8Compatible) {
            return new global::oracle.jdbc.driver.DateAccessor(this, maxLength, formOfUse, externalType, isOutBind);
          }
          return new global::oracle.jdbc.driver.TimestampAccessor(this, maxLength, formOfUse, externalType, isOutBind);
        case 181:
          if (isOutBind && typeName != null) {
            global::oracle.jdbc.driver.DatabaseError.throwSqlException(12, (object)new global::java.lang.StringBuffer().append("sqlType=").append(externalType).toString());
          }
          return new global::oracle.jdbc.driver.TimestamptzAccessor(this, maxLength, formOfUse, externalType, isOutBind);
        case 231:
          if (isOutBind && typeName != null) {
            global::oracle.jdbc.driver.DatabaseError.throwSqlException(12, (object)new global::java.lang.StringBuffer().append("sqlType=").append(externalType).toString());
          }
          return new global::oracle.jdbc.driver.TimestampltzAccessor(this, maxLength, formOfUse, externalType, isOutBind);
        case 182:
          if (isOutBind && typeName != null) {
            global::oracle.jdbc.driver.DatabaseError.throwSqlException(12, (object)new global::java.lang.StringBuffer().append("sqlType=").append(externalType).toString());
          }
          return new global::oracle.jdbc.driver.IntervalymAccessor(this, maxLength, formOfUse, externalType, isOutBind);
        case 183:
          if (isOutBind && typeName != null) {
            global::oracle.jdbc.driver.DatabaseError.throwSqlException(12, (object)new global::java.lang.StringBuffer().append("sqlType=").append(externalType).toString());
          }
          return new global::oracle.jdbc.driver.IntervaldsAccessor(this, maxLength, formOfUse, externalType, isOutBind);
        case 995:
          global::oracle.jdbc.driver.DatabaseError.throwSqlException(89);
          break;
      }
      global::oracle.jdbc.driver.DatabaseError.throwSqlException(4);
      return null;
    }
    internal virtual void defineColumnTypeInternal(int columnIndex, int type, int size, bool sizeNotGiven, string typeName) {
      this.defineColumnTypeInternal(columnIndex, type, size, (short)1, sizeNotGiven, typeName);
    }
    /// <summary>
    /// Rejects null and closes the previously installed cache before replacing it. An IOException
    /// from that close is rethrown as a SQL exception, and the new cache is then not stored.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    public virtual void setResultSetCache(global::oracle.jdbc.OracleResultSetCache cache) {
      try {
        if (cache == null) {
          global::oracle.jdbc.driver.DatabaseError.throwSqlException(68);
        }
        if (this.rsetCache != null) {
          this.rsetCache.close();
        }
        this.rsetCache = cache;
      } catch (global::java.io.IOException ex) {
        global::oracle.jdbc.driver.DatabaseError.throwSqlException(ex);
      }
    }
    internal virtual int getBatchSize() {
      return this.m_batchItems.size();
    }
    internal virtual void addBatchItem(string sql) {
      this.m_batchItems.addElement((object)sql);
    }
    internal virtual void clearBatchItems() {
      this.m_batchItems.removeAllElements();
    }
    internal virtual string getBatchItem(int index) {
      return (string)this.m_batchItems.elementAt(index);
    }
    /// <summary>
    /// Fills slot 0 with a row-id accessor. doScrollExecuteCommon shifts the user's columns up by
    /// one first, so no user definition is overwritten.
    /// </summary>
    internal virtual void allocateRowidAccessor() {
      this.accessors[0] = new global::oracle.jdbc.driver.RowidAccessor(this, 128, (short)1, -8, false);
    }
    /// <summary>
    /// Runs the statement for a scrollable or updatable result set. Non-queries just execute and
    /// return, leaving scrollRset null, a case executeQuery handles. A query needing no identifier
    /// executes as is and gets the requested type. Otherwise the query is rerun with a row id
    /// included. If that fails, user types above 3 drop to 3 and the rest to 1, the row id is
    /// removed, the query reruns, and the failure becomes a warning.
    /// </summary>
    internal virtual void doScrollExecuteCommon() {
      if (this.scrollRset != null) {
        this.scrollRset.close();
        this.scrollRset = null;
      }
      if (this.sqlKind != (byte)0) {
        this.doExecuteWithTimeout();
        return;
      }
      if (!this.needToAddIdentifier) {
        this.doExecuteWithTimeout();
        this.currentResultSet = new global::oracle.jdbc.driver.OracleResultSetImpl(this.connection, this);
        this.realRsetType = this.userRsetType;
      } else {
        try {
          this.sqlObject.setIncludeRowid(true);
          this.needToParse = true;
          this.prepareForNewResults(true, false);
          // User-defined columns shift right by one so the row id takes slot 0. Columns A and B
          // become ROWID, A, B, and column-aware accessors are told their new slots, 1 and 2.
          if (this.columnsDefinedByUser) {
            global::oracle.jdbc.driver.Accessor[] oldAccessors = this.accessors;
            if (this.accessors == null || this.accessors.Length <= this.numberOfDefinePositions) {
              this.accessors = new global::oracle.jdbc.driver.Accessor[this.numberOfDefinePositions + 1];
            }
            if (oldAccessors != null) {
              for (int i = this.numberOfDefinePositions; i > 0; i--) {
                global::oracle.jdbc.driver.Accessor accessor = oldAccessors[i - 1];
                this.accessors[i] = accessor;
                if (accessor.isColumnNumberAware) {
                  accessor.updateColumnNumber(i);
                }
              }
            }
            this.allocateRowidAccessor();
            this.numberOfDefinePositions++;
          }
          this.doExecuteWithTimeout();
          this.currentResultSet = new global::oracle.jdbc.driver.OracleResultSetImpl(this.connection, this);
          this.realRsetType = this.userRsetType;
        } catch (global::java.sql.SQLException ex) {
          if (this.userRsetType > 3) {
            this.realRsetType = 3;
          } else {
            this.realRsetType = 1;
          }
          this.sqlObject.setIncludeRowid(false);
          this.needToParse = true;
          this.prepareForNewResults(true, false);
          // Undoes the shift: the count drops by one, the columns move back left, the freed last
          // slot is nulled, and the aware accessors get their new slot numbers.
          if (this.columnsDefinedByUser) {
            this.needToPrepareDefineBuffer = true;
            this.numberOfDefinePositions--;
            global::System.Array.Copy((global::System.Array)this.accessors, 1, (global::System.Array)this.accessors, 0, this.numberOfDefinePositions);
            this.accessors[this.numberOfDefinePositions] = (global::oracle.jdbc.driver.Accessor)null;
            for (int i = 0; i < this.numberOfDefinePositions; i++) {
              global::oracle.jdbc.driver.Accessor accessor = this.accessors[i];
              if (accessor.isColumnNumberAware) {
                accessor.updateColumnNumber(i);
              }
            }
          }
          this.doExecuteWithTimeout();
          this.currentResultSet = new global::oracle.jdbc.driver.OracleResultSetImpl(this.connection, this);
          this.sqlWarning = global::oracle.jdbc.driver.DatabaseError.addSqlWarning(this.sqlWarning, 91, (object)ex.getMessage());
        }
      }
      // Wraps whichever result set the path produced, using the type that was actually achieved.
      this.scrollRset = global::oracle.jdbc.driver.ResultSetUtil.createScrollResultSet(this, this.currentResultSet, this.realRsetType);
    }
    public virtual int executeUpdate(string sql) {
      lock (this.connection) {
        lock (this) {
          this.setNonAutoKey();
          return this.executeUpdateInternal(sql);
        }
      }
    }
    private void autoKeyRegisterReturnParams() {
      this.initializeIndicatorSubRange();
      int indicatorCount = this.bindIndicatorSubRange + 5 + this.numberOfBindPositions * 10;
      int totalSize = indicatorCount + 2 * this.numberOfBindPositions;
      this.bindIndicators = new short[totalSize];
      int offset = this.bindIndicatorSubRange;
      this.bindIndicators[offset + 0] = (short)this.numberOfBindPositions;
      this.bindIndicators[offset + 1] = 0;
      this.bindIndicators[offset + 2] = 1;
      this.bindIndicators[offset + 3] = 0;
      this.bindIndicators[offset + 4] = 1;
      offset += 5;
      short[] tableFormOfUses = this.autoKeyInfo.tableFormOfUses;
      int[] columnIndexes = this.autoKeyInfo.columnIndexes;
      for (int i = 0; i < this.numberOfBindPositions; i++) {
        this.bindIndicators[offset + 0] = 994;
        int formOfUse = 0;
        // columnIndexes hold one-based table column numbers, which is why they are reduced by one
        // before indexing the per-table arrays.
        if (tableFormOfUses != null && columnIndexes != null && tableFormOfUses[columnIndexes[i] - 1] == 2) {
          formOfUse = 2;
          this.bindIndicators[offset + 9] = (short)formOfUse;
        }
        offset += 10;
        this.checkTypeForAutoKey(this.autoKeyInfo.returnTypes[i]);
        string typeName = null;
        // Return type 111 builds a reference accessor, which needs the table column's type name.
        if (this.autoKeyInfo.returnTypes[i] == 111) {
          typeName = this.autoKeyInfo.tableTypeNames[columnIndexes[i] - 1];
        }
        this.registerReturnParameterInternal(i, this.autoKeyInfo.returnTypes[i], this.autoKeyInfo.returnTypes[i], -1, (short)formOfUse, typeName);
      }
    }
    /// <summary>
    /// Closes any earlier returned-values result set and sums the row widths: each registered
    /// accessor adds its charLength to the char width when that is positive, and otherwise adds its
    /// byteLength to the byte width. For auto-key runs the count is simply the number of registered
    /// accessors. Otherwise the expected count is read from the SQL text when not yet known, and a
    /// mismatch is an error. The metadata header is then filled.
    /// </summary>
    internal virtual void processDmlReturningBind() {
      if (this.returnResultSet != null) {
        this.returnResultSet.close();
      }
      this.returnParamsFetched = false;
      this.returnParamRowBytes = 0;
      this.returnParamRowChars = 0;
      int returnCount = 0;
      for (int i = 0; i < this.numberOfBindPositions; i++) {
        global::oracle.jdbc.driver.Accessor accessor = this.returnParamAccessors[i];
        if (accessor != null) {
          returnCount++;
          if (accessor.charLength > 0) {
            this.returnParamRowChars += accessor.charLength;
          } else {
            this.returnParamRowBytes += accessor.byteLength;
          }
        }
      }
      if (this.isAutoGeneratedKey) {
        this.numReturnParams = returnCount;
      } else {
        if (this.numReturnParams <= 0) {
          this.numReturnParams = global::oracle.jdbc.driver.OraclePreparedStatement.getReturnParameterCount(this.sqlObject.getOriginalSql());
        }
        if (this.numReturnParams != returnCount) {
          global::oracle.jdbc.driver.DatabaseError.throwSqlException(173);
        }
      }
      this.returnParamMeta[0] = this.numReturnParams;
      this.returnParamMeta[1] = this.returnParamRowBytes;
      this.returnParamMeta[2] = this.returnParamRowChars;
    }
    internal virtual void initializeIndicatorSubRange() {
      this.bindIndicatorSubRange = 0;
    }
    /// <summary>
    /// Named types (109) cannot be returned as generated keys.
    /// </summary>
    internal void checkTypeForAutoKey(int type) {
      if (type == 109) {
        global::oracle.jdbc.driver.DatabaseError.throwSqlException(5);
      }
    }
    /// <summary>
    /// Grows the accessor and metadata arrays to fit numberOfBindPositions; they never shrink. It
    /// then allocates an out-bind accessor for position index + 1 and writes its metadata triple.
    /// For example, a char accessor with charLength 40 at index 1 writes [type, 1, 40] at slots 6
    /// to 8.
    /// </summary>
    internal virtual void registerReturnParameterInternal(int index, int internalType, int externalType, int maxLength, short formOfUse, string typeName) {
      if (this.returnParamAccessors == null || this.returnParamAccessors.Length < this.numberOfBindPositions) {
        this.returnParamAccessors = new global::oracle.jdbc.driver.Accessor[this.numberOfBindPositions];
      }
      if (this.returnParamMeta == null || this.returnParamMeta.Length < 3 + this.numberOfBindPositions * 3) {
        this.returnParamMeta = new int[3 + this.numberOfBindPositions * 3];
      }
      global::oracle.jdbc.driver.Accessor accessor = this.allocateAccessor(internalType, externalType, index + 1, maxLength, formOfUse, typeName, true);
      accessor.isDMLReturnedParam = true;
      this.returnParamAccessors[index] = accessor;
      bool isCharType = accessor.charLength > 0;
      this.returnParamMeta[3 + index * 3 + 0] = accessor.defineType;
      this.returnParamMeta[3 + index * 3 + 1] = isCharType ? 1 : 0;
      this.returnParamMeta[3 + index * 3 + 2] = isCharType ? accessor.charLength : accessor.byteLength;
    }
    /// <summary>
    /// Frees each LOB and ignores SQL errors, so one failure does not stop the rest; a null list
    /// does nothing. The same pattern is used for BLOBs below.
    /// </summary>
    internal virtual void cleanTempClobs(global::java.util.ArrayList clobs) {
      if (clobs != null) {
        global::java.util.Iterator iterator = clobs.iterator();
        while (iterator.hasNext()) {
          try {
            ((global::oracle.sql.CLOB)iterator.next()).freeTemporary();
          } catch (global::java.sql.SQLException) {
          }
        }
      }
    }
    internal virtual void cleanTempBlobs(global::java.util.ArrayList blobs) {
      if (blobs != null) {
        global::java.util.Iterator iterator = blobs.iterator();
        while (iterator.hasNext()) {
          try {
            ((global::oracle.sql.BLOB)iterator.next()).freeTemporary();
          } catch (global::java.sql.SQLException) {
          }
        }
      }
    }
    /// <summary>
    /// The base statement cannot continue a row read, so this always throws.
    /// </summary>
    internal virtual void continueReadRow(int rowIndex) {
      throw new global::java.sql.SQLException("continueReadRow is only implemented by the T4C statements.");
    }
    /// <summary>
    /// Passing -1 for both type and concurrency gives the forward-only codes.
    /// </summary>
    internal OracleStatement(global::oracle.jdbc.driver.PhysicalConnection connection, int batch, int rowPrefetch) : this(connection, batch, rowPrefetch, -1, -1) {
    }
    /// <summary>
    /// Opens the server cursor only once; later calls do nothing until hardClose clears isOpen.
    /// </summary>
    internal virtual void open() {
      if (!this.isOpen) {
        this.connection.needLine();
        this.connection.open(this);
        this.isOpen = true;
      }
    }
    /// <summary>
    /// Prepares the run the same way executeInternal does, but always returns a result set. The
    /// forward-only path wraps the new rows. A scrollable run that built no wrapper, such as one
    /// for non-query SQL, falls back to a plain result set.
    /// </summary>
    public virtual global::java.sql.ResultSet executeQuery(string sql) {
      lock (this.connection) {
        lock (this) {
          global::oracle.jdbc.driver.OracleResultSet resultSet;
          try {
            this.executionType = (byte)1;
            this.noMoreUpdateCounts = false;
            this.ensureOpen();
            this.checkIfJdbcBatchExists();
            this.sendBatch();
            this.sqlObject.initialize(sql);
            this.sqlKind = this.sqlObject.getSqlKind();
            this.needToParse = true;
            this.prepareForNewResults(true, true);
            if (this.userRsetType == 1) {
              this.doExecuteWithTimeout();
              this.currentResultSet = new global::oracle.jdbc.driver.OracleResultSetImpl(this.connection, this);
              resultSet = this.currentResultSet;
            } else {
              resultSet = this.doScrollStmtExecuteQuery();
              if (resultSet == null) {
                this.currentResultSet = new global::oracle.jdbc.driver.OracleResultSetImpl(this.connection, this);
                resultSet = this.currentResultSet;
              }
            }
          } finally {
            this.executionType = (byte)255;
          }
          return resultSet;
        }
      }
    }
    /// <summary>
    /// Closing with a key is refused at this level.
    /// </summary>
    public virtual void closeWithKey(string key) {
      global::oracle.jdbc.driver.DatabaseError.throwSqlException(23);
    }
    /// <summary>
    /// Releases the client-side state but keeps the server cursor, because hardClose(false) skips
    /// doClose and leaves isOpen unchanged.
    /// </summary>
    internal virtual void closeLeaveCursorOpen() {
      lock (this.connection) {
        lock (this) {
          if (this.closed) {
            return;
          }
          this.hardClose(false);
        }
      }
    }
    internal virtual byte getSqlKind() {
      return this.sqlKind;
    }
    /// <summary>
    /// No size is given, so CHAR and VARCHAR columns get the missing-size warning.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    public virtual void defineColumnType(int columnIndex, int type) {
      this.defineColumnTypeInternal(columnIndex, type, 0, true, (string)null);
    }
    public virtual void defineColumnType(int columnIndex, int type, int maxSize, short formOfUse) {
      this.defineColumnTypeInternal(columnIndex, type, maxSize, formOfUse, false, (string)null);
    }
    /// <summary>
    /// Both the Bytes and Chars variants pass maxSize straight through, just like the
    /// three-argument defineColumnType.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    public virtual void defineColumnTypeBytes(int columnIndex, int type, int maxSize) {
      this.defineColumnTypeInternal(columnIndex, type, maxSize, false, (string)null);
    }
    public virtual void defineColumnTypeChars(int columnIndex, int type, int maxSize) {
      this.defineColumnTypeInternal(columnIndex, type, maxSize, false, (string)null);
    }
    /// <summary>
    /// The type name is required when the type maps to a named or reference accessor. This overload
    /// takes both locks in the usual order.
    /// </summary>
    public virtual void defineColumnType(int columnIndex, int type, string typeName) {
      lock (this.connection) {
        lock (this) {
          this.defineColumnTypeInternal(columnIndex, type, 0, true, typeName);
        }
      }
    }
    internal virtual void setCursorId(int id) {
      this.cursorId = id;
    }
    /// <summary>
    /// Changes the default rather than the active value. rowPrefetch takes the new value when
    /// prepareForNewResults resets prefetch on the next execution, and getRowPrefetch reads the
    /// default back.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    public virtual void setRowPrefetch(int rows) {
      this.setPrefetchInternal(rows, true, true);
    }
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    public virtual int getRowPrefetch() {
      return this.getPrefetchInternal(true);
    }
    public virtual void setFixedString(bool fixedString) {
      this.fixedString = fixedString;
    }
    public virtual bool getFixedString() {
      return this.fixedString;
    }
    internal virtual void setDefinesInitialized(bool initialized) {
    }
    internal virtual void printState(string label) {
    }
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    public virtual int getMaxFieldSize() {
      return this.maxFieldSize;
    }
    /// <summary>
    /// Negative values are rejected, and 0 means no limit when column sizes are defined.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    public virtual void setMaxFieldSize(int max) {
      if (max < 0) {
        global::oracle.jdbc.driver.DatabaseError.throwSqlException(68);
      }
      this.maxFieldSize = max;
    }
    public virtual int getMaxRows() {
      return this.maxRows;
    }
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    public virtual void setMaxRows(int max) {
      if (max < 0) {
        global::oracle.jdbc.driver.DatabaseError.throwSqlException(68);
      }
      this.maxRows = max;
    }
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    public virtual void setEscapeProcessing(bool enable) {
      this.processEscapes = enable;
    }
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    public virtual int getQueryTimeout() {
      return this.queryTimeout;
    }
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    public virtual void setQueryTimeout(int seconds) {
      if (seconds < 0) {
        global::oracle.jdbc.driver.DatabaseError.throwSqlException(68);
      }
      this.queryTimeout = seconds;
    }
    public virtual global::java.sql.SQLWarning getWarnings() {
      return this.sqlWarning;
    }
    /// <summary>
    /// Adds a compiler-warning notice, chained after any warnings already present.
    /// </summary>
    internal virtual void foundPlsqlCompilerWarning() {
      global::java.sql.SQLWarning warning = global::oracle.jdbc.driver.DatabaseError.newSqlWarning("Found Plsql compiler warnings.", "99999", 24439);
      if (this.sqlWarning != null) {
        this.sqlWarning.setNextWarning(warning);
      } else {
        this.sqlWarning = warning;
      }
    }
    public virtual void setCursorName(string name) {
      global::oracle.jdbc.driver.DatabaseError.throwSqlException(23);
    }
    /// <summary>
    /// For forward-only statements, only a select has a result set, created on demand; every other
    /// kind gets null. For scrollable statements it returns whatever scrollRset holds, which may be
    /// null.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    public virtual global::java.sql.ResultSet getResultSet() {
      if (this.userRsetType == 1) {
        if (this.sqlKind == (byte)0) {
          if (this.currentResultSet == null) {
            this.currentResultSet = new global::oracle.jdbc.driver.OracleResultSetImpl(this.connection, this);
          }
          return this.currentResultSet;
        }
      } else {
        return this.scrollRset;
      }
      return null;
    }
    /// <summary>
    /// -1 means no count. Select and uninitialized kinds give -1. DML (2) and other (3) report
    /// rowsProcessed once and -1 on later calls, so an UPDATE of 4 rows gives 4 and then -1. PL/SQL
    /// and call blocks give -1 and end the counts.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    public virtual int getUpdateCount() {
      int count = -1;
      switch (this.sqlKind) {
        case 255:
        case 0:
          break;
        case 3:
          if (!this.noMoreUpdateCounts) {
            count = this.rowsProcessed;
          }
          this.noMoreUpdateCounts = true;
          break;
        case 1:
        case 4:
          this.noMoreUpdateCounts = true;
          break;
        case 2:
          if (!this.noMoreUpdateCounts) {
            count = this.rowsProcessed;
          }
          this.noMoreUpdateCounts = true;
          break;
      }
      return count;
    }
    /// <summary>
    /// A statement yields a single result here, so there are never more.
    /// </summary>
    public virtual bool getMoreResults() {
      return false;
    }
    internal virtual void allocateTmpByteArray() {
    }
    /// <summary>
    /// Only FETCH_FORWARD (1000) is kept. FETCH_REVERSE (1001) and FETCH_UNKNOWN (1002) are
    /// accepted but stored as forward, with a warning, and any other value is an error.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    public virtual void setFetchDirection(int direction) {
      if (direction == 1000) {
        this.defaultFetchDirection = direction;
      } else if (direction == 1001 || direction == 1002) {
        this.defaultFetchDirection = 1000;
        this.sqlWarning = global::oracle.jdbc.driver.DatabaseError.addSqlWarning(this.sqlWarning, 87);
      } else {
        global::oracle.jdbc.driver.DatabaseError.throwSqlException(68, (object)"setFetchDirection");
      }
    }
    public virtual int getFetchDirection() {
      return this.defaultFetchDirection;
    }
    /// <summary>
    /// Like setRowPrefetch, this changes the default. A value of 0 means the connection default,
    /// and getFetchSize reads the default back.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    public virtual void setFetchSize(int rows) {
      this.setPrefetchInternal(rows, false, true);
    }
    public virtual int getFetchSize() {
      return this.getPrefetchInternal(true);
    }
    /// <summary>
    /// Both getters derive from userRsetType, the requested type, even when realRsetType was
    /// lowered.
    /// </summary>
    public virtual int getResultSetConcurrency() {
      return global::oracle.jdbc.driver.ResultSetUtil.getUpdateConcurrency(this.userRsetType);
    }
    public virtual int getResultSetType() {
      return global::oracle.jdbc.driver.ResultSetUtil.getScrollType(this.userRsetType);
    }
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    public virtual void setResultSetCache(global::oracle.jdbc.driver.OracleResultSetCache cache) {
      this.setResultSetCache((global::oracle.jdbc.OracleResultSetCache)cache);
    }
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    public virtual global::oracle.jdbc.driver.OracleResultSetCache getResultSetCache() {
      return (global::oracle.jdbc.driver.OracleResultSetCache)this.rsetCache;
    }
    internal virtual void initBatch() {
    }
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    public virtual void addBatch(string sql) {
      this.addBatchItem(sql);
    }
    public virtual int copyBinds(global::java.sql.Statement statement, int offset) {
      return 0;
    }
    /// <summary>
    /// Called back when the scrollable wrapper closes. It forgets the wrapper and ends the result
    /// set, which also clears the defines.
    /// </summary>
    public virtual void notifyCloseRset() {
      this.scrollRset = null;
      this.endOfResultSet(false);
    }
    public virtual string getOriginalSql() {
      return this.sqlObject.getOriginalSql();
    }
    /// <summary>
    /// Sizes the returned-value buffers for rowsDmlReturned rows. Bytes and chars are the row width
    /// times the rows, and indicators take two shorts per parameter per row. For 2 parameters, 3
    /// rows and 12 bytes per row, that is 36 bytes and 12 shorts. Named and reference accessors
    /// also get a per-row slot table with at least that many rows.
    /// </summary>
    internal virtual void allocateDmlReturnStorage() {
      if (this.rowsDmlReturned == 0) {
        return;
      }
      int byteSize = this.returnParamRowBytes * this.rowsDmlReturned;
      int charSize = this.returnParamRowChars * this.rowsDmlReturned;
      int indicatorSize = 2 * this.numReturnParams * this.rowsDmlReturned;
      this.returnParamBytes = new byte[byteSize];
      this.returnParamChars = new char[charSize];
      this.returnParamIndicators = new short[indicatorSize];
      for (int i = 0; i < this.numberOfBindPositions; i++) {
        global::oracle.jdbc.driver.Accessor accessor = this.returnParamAccessors[i];
        if (accessor != null) {
          if (accessor.internalType == 111 || accessor.internalType == 109) {
            global::oracle.jdbc.driver.TypeAccessor typeAccessor = (global::oracle.jdbc.driver.TypeAccessor)accessor;
            if (typeAccessor.dxq == null || typeAccessor.dxq.Length < this.rowsDmlReturned) {
              typeAccessor.dxq = new byte[this.rowsDmlReturned][];
            }
          }
        }
      }
    }
    /// <summary>
    /// Fetching returned values is refused at this level.
    /// </summary>
    internal virtual void fetchDmlReturnParams() {
      global::oracle.jdbc.driver.DatabaseError.throwSqlException(23);
    }
    /// <summary>
    /// Points each registered accessor at its own block. Char accessors follow one another in
    /// returnParamChars and byte accessors in returnParamBytes, each taking rows times its length,
    /// with columnIndex holding the block start. Indicators take a run of rows slots per accessor,
    /// and lengths start after all of them at numReturnParams * rows. For 2 parameters and 3 rows,
    /// indicators start at 0 and 3 and lengths at 6 and 9.
    /// </summary>
    internal virtual void setupReturnParamAccessors() {
      if (this.rowsDmlReturned == 0) {
        return;
      }
      int byteOffset = 0;
      int charOffset = 0;
      int indicatorIndex = 0;
      int lengthIndex = this.numReturnParams * this.rowsDmlReturned;
      for (int i = 0; i < this.numberOfBindPositions; i++) {
        global::oracle.jdbc.driver.Accessor accessor = this.returnParamAccessors[i];
        if (accessor != null) {
          if (accessor.charLength > 0) {
            accessor.rowSpaceChar = this.returnParamChars;
            accessor.columnIndex = charOffset;
            charOffset += this.rowsDmlReturned * accessor.charLength;
          } else {
            accessor.rowSpaceByte = this.returnParamBytes;
            accessor.columnIndex = byteOffset;
            byteOffset += this.rowsDmlReturned * accessor.byteLength;
          }
          accessor.rowSpaceIndicator = this.returnParamIndicators;
          accessor.indicatorIndex = indicatorIndex;
          indicatorIndex += this.rowsDmlReturned;
          accessor.lengthIndex = lengthIndex;
          lengthIndex += this.rowsDmlReturned;
        }
      }
    }
    public virtual void setAutoRefetch(bool autoRefetch) {
      this.autoRefetch = autoRefetch;
    }
    public virtual bool getAutoRefetch() {
      return this.autoRefetch;
    }
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
    [global::System.Obsolete]
    public virtual int creationState() {
      return this.duz;
    }
    public virtual bool isColumnSetNull(int columnIndex) {
      return this.columnSetNull;
    }
    /// <summary>
    /// Describes on demand and checks the one-based index against the column count; form of use 2
    /// is what this reports as NCHAR.
    /// </summary>
    public virtual bool isNCHAR(int columnIndex) {
      if (!this.described) {
        this.describe();
      }
      int index = columnIndex - 1;
      if (index < 0 || index >= this.numberOfDefinePositions) {
        global::oracle.jdbc.driver.DatabaseError.throwSqlException(3);
      }
      return this.accessors[index].formOfUse == 2;
    }
    /// <summary>
    /// Pushes the child at the head of the list, so alwaysOnClose closes the children newest first.
    /// </summary>
    internal virtual void addChild(global::oracle.jdbc.driver.OracleStatement child) {
      child.nextChild = this.children;
      this.children = child;
    }
    public virtual bool getMoreResults(int current) {
      global::oracle.jdbc.driver.DatabaseError.throwUnsupportedFeatureSqlException();
      return false;
    }
    /// <summary>
    /// Works only after an auto-key execution on an open statement with registered return
    /// parameters. The returned-values result set is created once and reused until the next return
    /// bind closes it.
    /// </summary>
    public virtual global::java.sql.ResultSet getGeneratedKeys() {
      if (this.closed) {
        global::oracle.jdbc.driver.DatabaseError.throwSqlException(9);
      }
      if (!this.isAutoGeneratedKey) {
        global::oracle.jdbc.driver.DatabaseError.throwSqlException(90);
      }
      if (this.returnParamAccessors == null || this.numReturnParams == 0) {
        global::oracle.jdbc.driver.DatabaseError.throwSqlException(144);
      }
      if (this.returnResultSet == null) {
        this.returnResultSet = new global::oracle.jdbc.driver.OracleReturnResultSet(this);
      }
      return this.returnResultSet;
    }
    /// <summary>
    /// NO_GENERATED_KEYS (2) or non-INSERT SQL falls back to a plain update, and any value other
    /// than RETURN_GENERATED_KEYS (1) is an error. One return position is registered before the
    /// rewritten SQL from AutoKeyInfo runs. executeUpdateInternal keeps those binds, unlike the
    /// public executeUpdate(sql), which clears them.
    /// </summary>
    public virtual int executeUpdate(string sql, int autoGeneratedKeys) {
      if (autoGeneratedKeys == 2 || !global::oracle.jdbc.driver.AutoKeyInfo.isInsertSqlStmt(sql)) {
        return this.executeUpdate(sql);
      }
      if (autoGeneratedKeys != 1) {
        global::oracle.jdbc.driver.DatabaseError.throwSqlException(68);
      }
      lock (this.connection) {
        lock (this) {
          this.isAutoGeneratedKey = true;
          this.autoKeyInfo = new global::oracle.jdbc.driver.AutoKeyInfo(sql);
          string newSql = this.autoKeyInfo.getNewSql();
          this.numberOfBindPositions = 1;
          this.autoKeyRegisterReturnParams();
          this.processDmlReturningBind();
          return this.executeUpdateInternal(newSql);
        }
      }
    }
    /// <summary>
    /// The table is described before registration, which then reads returnTypes, tableFormOfUses
    /// and tableTypeNames from the key info. There is one return position per requested column, and
    /// a null or empty array is an error.
    /// </summary>
    public virtual int executeUpdate(string sql, int[] columnIndexes) {
      if (!global::oracle.jdbc.driver.AutoKeyInfo.isInsertSqlStmt(sql)) {
        return this.executeUpdate(sql);
      }
      if (columnIndexes == null || columnIndexes.Length == 0) {
        global::oracle.jdbc.driver.DatabaseError.throwSqlException(68);
      }
      lock (this.connection) {
        lock (this) {
          this.isAutoGeneratedKey = true;
          this.autoKeyInfo = new global::oracle.jdbc.driver.AutoKeyInfo(sql, columnIndexes);
          this.connection.doDescribeTable(this.autoKeyInfo);
          string newSql = this.autoKeyInfo.getNewSql();
          this.numberOfBindPositions = columnIndexes.Length;
          this.autoKeyRegisterReturnParams();
          this.processDmlReturningBind();
          return this.executeUpdateInternal(newSql);
        }
      }
    }
    /// <summary>
    /// Same flow as the column-index form, with the keys chosen by column name.
    /// </summary>
    public virtual int executeUpdate(string sql, string[] columnNames) {
      if (!global::oracle.jdbc.driver.AutoKeyInfo.isInsertSqlStmt(sql)) {
        return this.executeUpdate(sql);
      }
      if (columnNames == null || columnNames.Length == 0) {
        global::oracle.jdbc.driver.DatabaseError.throwSqlException(68);
      }
      lock (this.connection) {
        lock (this) {
          this.isAutoGeneratedKey = true;
          this.autoKeyInfo = new global::oracle.jdbc.driver.AutoKeyInfo(sql, columnNames);
          this.connection.doDescribeTable(this.autoKeyInfo);
          string newSql = this.autoKeyInfo.getNewSql();
          this.numberOfBindPositions = columnNames.Length;
          this.autoKeyRegisterReturnParams();
          this.processDmlReturningBind();
          return this.executeUpdateInternal(newSql);
        }
      }
    }
    /// <summary>
    /// The execute variants mirror the executeUpdate ones but return whether a result set was
    /// produced, which for a rewritten INSERT is false.
    /// </summary>
    public virtual bool execute(string sql, int autoGeneratedKeys) {
      if (autoGeneratedKeys == 2 || !global::oracle.jdbc.driver.AutoKeyInfo.isInsertSqlStmt(sql)) {
        return this.execute(sql);
      }
      if (autoGeneratedKeys != 1) {
        global::oracle.jdbc.driver.DatabaseError.throwSqlException(68);
      }
      lock (this.connection) {
        lock (this) {
          this.isAutoGeneratedKey = true;
          this.autoKeyInfo = new global::oracle.jdbc.driver.AutoKeyInfo(sql);
          string newSql = this.autoKeyInfo.getNewSql();
          this.numberOfBindPositions = 1;
          this.autoKeyRegisterReturnParams();
          this.processDmlReturningBind();
          return this.executeInternal(newSql);
        }
      }
    }
    public virtual bool execute(string sql, int[] columnIndexes) {
      if (!global::oracle.jdbc.driver.AutoKeyInfo.isInsertSqlStmt(sql)) {
        return this.execute(sql);
      }
      if (columnIndexes == null || columnIndexes.Length == 0) {
        global::oracle.jdbc.driver.DatabaseError.throwSqlException(68);
      }
      lock (this.connection) {
        lock (this) {
          this.isAutoGeneratedKey = true;
          this.autoKeyInfo = new global::oracle.jdbc.driver.AutoKeyInfo(sql, columnIndexes);
          this.connection.doDescribeTable(this.autoKeyInfo);
          string newSql = this.autoKeyInfo.getNewSql();
          this.numberOfBindPositions = columnIndexes.Length;
          this.autoKeyRegisterReturnParams();
          this.processDmlReturningBind();
          return this.executeInternal(newSql);
        }
      }
    }
    public virtual bool execute(string sql, string[] columnNames) {
      if (!global::oracle.jdbc.driver.AutoKeyInfo.isInsertSqlStmt(sql)) {
        return this.execute(sql);
      }
      if (columnNames == null || columnNames.Length == 0) {
        global::oracle.jdbc.driver.DatabaseError.throwSqlException(68);
      }
      lock (this.connection) {
        lock (this) {
          this.isAutoGeneratedKey = true;
          this.autoKeyInfo = new global::oracle.jdbc.driver.AutoKeyInfo(sql, columnNames);
          this.connection.doDescribeTable(this.autoKeyInfo);
          string newSql = this.autoKeyInfo.getNewSql();
          this.numberOfBindPositions = columnNames.Length;
          this.autoKeyRegisterReturnParams();
          this.processDmlReturningBind();
          return this.executeInternal(newSql);
        }
      }
    }
    /// <summary>
    /// Always returns 1, ResultSet.HOLD_CURSORS_OVER_COMMIT.
    /// </summary>
    public virtual int getResultSetHoldability() {
      return 1;
    }
    public virtual int getcacheState() {
      return this.cacheState;
    }
    public virtual int getstatementType() {
      return this.statementType;
    }
    public virtual bool getserverCursor() {
      return this.serverCursor;
    }
    /// <summary>
    /// Goes straight into the old generation, so the next cleanOldTempLobs frees it.
    /// </summary>
    internal virtual void addToOldTempLobsToFree(global::oracle.sql.CLOB clob) {
      if (this.oldTempClobsToFree == null) {
        this.oldTempClobsToFree = new global::java.util.ArrayList();
      }
      this.oldTempClobsToFree.add((object)clob);
    }
    internal virtual void addToOldTempLobsToFree(global::oracle.sql.BLOB blob) {
      if (this.oldTempBlobsToFree == null) {
        this.oldTempBlobsToFree = new global::java.util.ArrayList();
      }
      this.oldTempBlobsToFree.add((object)blob);
    }
    /// <summary>
    /// Frees both generations of temporary LOBs and leaves all four lists null.
    /// </summary>
    internal virtual void cleanAllTempLobs() {
      this.cleanTempClobs(this.tempClobsToFree);
      this.tempClobsToFree = (global::java.util.ArrayList)null;
      this.cleanTempBlobs(this.tempBlobsToFree);
      this.tempBlobsToFree = (global::java.util.ArrayList)null;
      this.cleanTempClobs(this.oldTempClobsToFree);
      this.oldTempClobsToFree = (global::java.util.ArrayList)null;
      this.cleanTempBlobs(this.oldTempBlobsToFree);
      this.oldTempBlobsToFree = (global::java.util.ArrayList)null;
    }
    /// <summary>
    /// Records the buffer lengths first so the sizes stay known after the arrays are dropped.
    /// </summary>
    internal virtual void releaseBuffers() {
      this.cachedDefineByteSize = this.defineBytes == null ? 0 : this.defineBytes.Length;
      this.cachedDefineCharSize = this.defineChars == null ? 0 : this.defineChars.Length;
      this.cachedDefineIndicatorSize = this.defineIndicators == null ? 0 : this.defineIndicators.Length;
      this.defineChars = (char[])null;
      this.defineBytes = (byte[])null;
      this.defineIndicators = (short[])null;
    }
    /// <summary>
    /// Lets a using block close the statement through the same path as close().
    /// </summary>
    void global::System.IDisposable.Dispose() {
      this.close();
    }
  }
}
