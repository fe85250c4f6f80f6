using System;

using ikvm.extensions;
using oracle.jdbc.@internal;
using oracle.jdbc.oracore;
using oracle.jdbc.util;
using oracle.sql;

namespace oracle.jdbc.driver
{
    public abstract partial class OraclePreparedStatement : OracleStatement, global::java.sql.Statement, global::java.sql.PreparedStatement, global::java.sql.Wrapper, global::java.lang.AutoCloseable, global::oracle.jdbc.OracleStatement, global::oracle.jdbc.@internal.OracleStatement, ScrollRsetStatement, global::oracle.jdbc.OraclePreparedStatement, global::oracle.jdbc.@internal.OraclePreparedStatement
    {
        internal int numberOfBindRowsAllocated;
        /// <summary>
        /// Binders mostly come in pairs: a static instance shared by every statement and an
        /// instance field held per statement. Many types also have Copying and Null variants beside
        /// the plain binder, and a few have little-endian variants.
        /// </summary>
        internal static Binder theStaticVarnumCopyingBinder;
        internal static Binder theStaticVarnumNullBinder;
        internal Binder theVarnumNullBinder;
        internal static Binder theStaticBooleanBinder;
        internal Binder theBooleanBinder;
        internal static Binder theStaticByteBinder;
        internal Binder theByteBinder;
        internal static Binder theStaticShortBinder;
        internal Binder theShortBinder;
        internal static Binder theStaticIntBinder;
        internal Binder theIntBinder;
        internal static Binder theStaticLongBinder;
        internal Binder theLongBinder;
        internal static Binder theStaticFloatBinder;
        internal Binder theFloatBinder;
        internal static Binder theStaticDoubleBinder;
        internal Binder theDoubleBinder;
        internal static Binder theStaticBigDecimalBinder;
        internal Binder theBigDecimalBinder;
        internal static Binder theStaticVarcharCopyingBinder;
        internal static Binder theStaticVarcharNullBinder;
        internal Binder theVarcharNullBinder;
        internal static Binder theStaticStringBinder;
        internal Binder theStringBinder;
        internal static Binder theStaticSetCHARCopyingBinder;
        internal static Binder theStaticSetCHARBinder;
        internal static Binder theStaticLittleEndianSetCHARBinder;
        internal static Binder theStaticSetCHARNullBinder;
        internal Binder theSetCHARBinder;
        internal Binder theSetCHARNullBinder;
        internal static Binder theStaticFixedCHARCopyingBinder;
        internal static Binder theStaticFixedCHARBinder;
        internal static Binder theStaticFixedCHARNullBinder;
        internal Binder theFixedCHARBinder;
        internal Binder theFixedCHARNullBinder;
        internal static Binder theStaticDateCopyingBinder;
        internal static Binder theStaticDateBinder;
        internal static Binder theStaticDateNullBinder;
        internal Binder theDateBinder;
        internal Binder theDateNullBinder;
        internal static Binder theStaticTimeCopyingBinder;
        internal static Binder theStaticTimeBinder;
        internal Binder theTimeBinder;
        internal static Binder theStaticTimestampCopyingBinder;
        internal static Binder theStaticTimestampBinder;
        internal static Binder theStaticTimestampNullBinder;
        internal Binder theTimestampBinder;
        internal Binder theTimestampNullBinder;
        internal static Binder theStaticOracleNumberBinder;
        internal Binder theOracleNumberBinder;
        internal static Binder theStaticOracleDateBinder;
        internal Binder theOracleDateBinder;
        internal static Binder theStaticOracleTimestampBinder;
        internal Binder theOracleTimestampBinder;
        internal static Binder theStaticTSTZCopyingBinder;
        internal static Binder theStaticTSTZBinder;
        internal static Binder theStaticTSTZNullBinder;
        internal Binder theTSTZBinder;
        internal Binder theTSTZNullBinder;
        internal static Binder theStaticTSLTZCopyingBinder;
        internal static Binder theStaticTSLTZBinder;
        internal static Binder theStaticTSLTZNullBinder;
        internal Binder theTSLTZBinder;
        internal Binder theTSLTZNullBinder;
        internal static Binder theStaticRowidCopyingBinder;
        internal static Binder theStaticRowidBinder;
        internal static Binder theStaticLittleEndianRowidBinder;
        internal static Binder theStaticRowidNullBinder;
        internal Binder theRowidBinder;
        internal Binder theRowidNullBinder;
        internal static Binder theStaticIntervalDSCopyingBinder;
        internal static Binder theStaticIntervalDSBinder;
        internal static Binder theStaticIntervalDSNullBinder;
        internal Binder theIntervalDSBinder;
        internal Binder theIntervalDSNullBinder;
        internal static Binder theStaticIntervalYMCopyingBinder;
        internal static Binder theStaticIntervalYMBinder;
        internal static Binder theStaticIntervalYMNullBinder;
        internal Binder theIntervalYMBinder;
        internal Binder theIntervalYMNullBinder;
        internal static Binder theStaticBfileCopyingBinder;
        internal static Binder theStaticBfileBinder;
        internal static Binder theStaticBfileNullBinder;
        internal Binder theBfileBinder;
        internal Binder theBfileNullBinder;
        internal static Binder theStaticBlobCopyingBinder;
        internal static Binder theStaticBlobBinder;
        internal static Binder theStaticBlobNullBinder;
        internal Binder theBlobBinder;
        internal Binder theBlobNullBinder;
        internal static Binder theStaticClobCopyingBinder;
        internal static Binder theStaticClobBinder;
        internal static Binder theStaticClobNullBinder;
        internal Binder theClobBinder;
        internal Binder theClobNullBinder;
        internal static Binder theStaticRawCopyingBinder;
        internal static Binder theStaticRawBinder;
        internal static Binder theStaticRawNullBinder;
        internal Binder theRawBinder;
        internal Binder theRawNullBinder;
        internal static Binder theStaticPlsqlRawCopyingBinder;
        internal static Binder theStaticPlsqlRawBinder;
        internal Binder thePlsqlRawBinder;
        internal static Binder theStaticBinaryFloatCopyingBinder;
        internal static Binder theStaticBinaryFloatBinder;
        internal static Binder theStaticBinaryFloatNullBinder;
        internal Binder theBinaryFloatBinder;
        internal Binder theBinaryFloatNullBinder;
        internal static Binder theStaticBINARY_FLOATCopyingBinder;
        internal static Binder theStaticBINARY_FLOATBinder;
        internal static Binder theStaticBINARY_FLOATNullBinder;
        internal Binder theBINARY_FLOATBinder;
        internal Binder theBINARY_FLOATNullBinder;
        internal static Binder theStaticBinaryDoubleCopyingBinder;
        internal static Binder theStaticBinaryDoubleBinder;
        internal static Binder theStaticBinaryDoubleNullBinder;
        internal Binder theBinaryDoubleBinder;
        internal Binder theBinaryDoubleNullBinder;
        internal static Binder theStaticBINARY_DOUBLECopyingBinder;
        internal static Binder theStaticBINARY_DOUBLEBinder;
        internal static Binder theStaticBINARY_DOUBLENullBinder;
        internal Binder theBINARY_DOUBLEBinder;
        internal Binder theBINARY_DOUBLENullBinder;
        internal static Binder theStaticLongStreamBinder;
        internal Binder theLongStreamBinder;
        internal static Binder theStaticLongRawStreamBinder;
        internal Binder theLongRawStreamBinder;
        internal static Binder theStaticNamedTypeCopyingBinder;
        internal static Binder theStaticNamedTypeBinder;
        internal static Binder theStaticNamedTypeNullBinder;
        internal Binder theNamedTypeBinder;
        internal Binder theNamedTypeNullBinder;
        internal static Binder theStaticRefTypeCopyingBinder;
        internal static Binder theStaticRefTypeBinder;
        internal static Binder theStaticRefTypeNullBinder;
        internal Binder theRefTypeBinder;
        internal Binder theRefTypeNullBinder;
        internal static Binder theStaticPlsqlIbtCopyingBinder;
        internal static Binder theStaticPlsqlIbtBinder;
        internal static Binder theStaticPlsqlIbtNullBinder;
        internal Binder thePlsqlIbtBinder;
        internal Binder thePlsqlNullBinder;
        internal static Binder theStaticOutBinder;
        internal Binder theOutBinder;
        internal static Binder theStaticReturnParamBinder;
        internal Binder theReturnParamBinder;
        internal static Binder theStaticT4CRowidBinder;
        internal static Binder theStaticT4CRowidNullBinder;
        public const int TypeBinder_BYTELEN = 24;
        internal char[] digits;
        /// <summary>
        /// Per-statement bind storage, each one a jagged array with two levels of indexing.
        /// parameterDatum has a third level because each of its entries is itself a byte array.
        /// </summary>
        internal Binder[][] binders;
        internal int[][] parameterInt;
        internal long[][] parameterLong;
        internal float[][] parameterFloat;
        internal double[][] parameterDouble;
        internal global::java.math.BigDecimal[][] parameterBigDecimal;
        internal string[][] parameterString;
        internal global::java.sql.Date[][] parameterDate;
        internal global::java.sql.Time[][] parameterTime;
        internal global::java.sql.Timestamp[][] parameterTimestamp;
        internal byte[][][] parameterDatum;
        internal OracleTypeADT[][] parameterOtype;
        internal PlsqlIbtBindInfo[][] parameterPlsqlIbt;
        /// <summary>
        /// The currentRow fields hold per-position bind state for the row being bound. The
        /// currentBatch fields are their counterparts for the batch. registerReturnParamsForAutoKey
        /// writes straight into currentRowBinders, and enterImplicitCache sets
        /// currentRowNeedToPrepareBinds when statement metadata is cleared.
        /// </summary>
        internal Binder[] currentRowBinders;
        internal int[] currentRowCharLens;
        internal Accessor[] currentRowBindAccessors;
        internal short[] currentRowFormOfUse;
        internal bool currentRowNeedToPrepareBinds;
        internal int[] currentBatchCharLens;
        internal Accessor[] currentBatchBindAccessors;
        internal short[] currentBatchFormOfUse;
        internal bool currentBatchNeedToPrepareBinds;
        /// <summary>
        /// Head and tail references, so new entries can be appended at the tail without walking the
        /// chain from pushedBatches.
        /// </summary>
        internal OraclePreparedStatement.PushedBatch pushedBatches;
        internal OraclePreparedStatement.PushedBatch pushedBatchesTail;
        /// <summary>
        /// exitImplicitCacheToActive reallocates bindBytes and bindChars from these two sizes. They
        /// must therefore still hold the needed capacities after the buffers themselves have been
        /// dropped.
        /// </summary>
        internal int cachedBindByteSize;
        internal int cachedBindCharSize;
        internal int cachedBindIndicatorSize;
        internal int totalBindByteLength;
        internal int totalBindCharLength;
        internal int totalBindIndicatorLength;
        /// <summary>
        /// Slot layout for the bind metadata. Header slots 0 to 4 hold the position count, the
        /// buffer capacity and the bound-row count. Capacity and row count are each split across a
        /// HI and a LO slot. Per-position data starts at slot 5.
        /// </summary>
        internal const int BIND_METADATA_NUMBER_OF_BIND_POSITIONS_OFFSET = 0;
        internal const int BIND_METADATA_BIND_BUFFER_CAPACITY_OFFSET_HI = 1;
        internal const int BIND_METADATA_BIND_BUFFER_CAPACITY_OFFSET_LO = 2;
        internal const int BIND_METADATA_NUMBER_OF_BOUND_ROWS_OFFSET_HI = 3;
        internal const int BIND_METADATA_NUMBER_OF_BOUND_ROWS_OFFSET_LO = 4;
        internal const int BIND_METADATA_PER_POSITION_DATA_OFFSET = 5;
        /// <summary>
        /// Relative slots inside one position's block of BIND_METADATA_PER_POSITION_SIZE (10)
        /// entries. The value-data offset, the null-indicator offset and the value-length offset
        /// each take a HI/LO pair, and type, pitches and form of use take one slot each.
        /// </summary>
        internal const int BIND_METADATA_TYPE_OFFSET = 0;
        internal const int BIND_METADATA_BYTE_PITCH_OFFSET = 1;
        internal const int BIND_METADATA_CHAR_PITCH_OFFSET = 2;
        internal const int BIND_METADATA_VALUE_DATA_OFFSET_HI = 3;
        internal const int BIND_METADATA_VALUE_DATA_OFFSET_LO = 4;
        internal const int BIND_METADATA_NULL_INDICATORS_OFFSET_HI = 5;
        internal const int BIND_METADATA_NULL_INDICATORS_OFFSET_LO = 6;
        internal const int BIND_METADATA_VALUE_LENGTHS_OFFSET_HI = 7;
        internal const int BIND_METADATA_VALUE_LENGTHS_OFFSET_LO = 8;
        internal const int BIND_METADATA_FORM_OF_USE_OFFSET = 9;
        internal const int BIND_METADATA_PER_POSITION_SIZE = 10;
        internal int bindBufferCapacity;
        internal int numberOfBoundRows;
        internal int indicatorsOffset;
        internal int valueLengthsOffset;
        internal bool preparedAllBinds;
        internal bool preparedCharBinds;
        internal Binder[] lastBinders;
        /// <summary>
        /// When the connection asks for statement metadata to be cleared, enterImplicitCache drops
        /// lastBoundBytes and lastBoundChars.
        /// </summary>
        internal byte[] lastBoundBytes;
        internal int lastBoundByteOffset;
        internal char[] lastBoundChars;
        internal int lastBoundCharOffset;
        internal int[] lastBoundByteOffsets;
        internal int[] lastBoundCharOffsets;
        internal int[] lastBoundByteLens;
        internal int[] lastBoundCharLens;
        internal short[] lastBoundInds;
        internal short[] lastBoundLens;
        internal bool lastBoundNeeded;
        internal byte[][] lastBoundTypeBytes;
        internal OracleTypeADT[] lastBoundTypeOtypes;
        /// <summary>
        /// Equals int.MaxValue, the largest value a 32-bit int can hold.
        /// </summary>
        private const int STREAM_MAX_BYTES_SQL = 2147483647;
        internal int maxRawBytesSql;
        internal int maxRawBytesPlsql;
        internal int maxVcsCharsSql;
        internal int maxVcsNCharsSql;
        internal int maxVcsBytesPlsql;
        private int maxCharSize;
        private int maxNCharSize;
        private int charMaxCharsSql;
        private int charMaxNCharsSql;
        private int maxVcsCharsPlsql;
        private int maxVcsNCharsPlsql;
        private int maxStreamCharsSql;
        private int maxStreamNCharsSql;
        private bool isServerCharSetFixedWidth;
        private bool isServerNCharSetFixedWidth;
        internal int minVcsBindSize;
        internal int prematureBatchCount;
        internal bool checkBindTypes;
        internal bool scrollRsetTypeSolved;
        internal int SetBigStringTryClob;
        internal const int BSTYLE_UNKNOWN = 0;
        internal const int BSTYLE_ORACLE = 1;
        internal const int BSTYLE_JDBC = 2;
        /// <summary>
        /// Starts at 0, which matches BSTYLE_UNKNOWN, until some other code assigns a style.
        /// </summary>
        internal int m_batchStyle;
        public const bool TRACE = false;
        public const bool PRIVATE_TRACE = false;
        public const string BUILD_DATE = "Sat_Feb__2_11:39:36_PST_2008";

        /// <summary>
        /// The setters below from this point on are left abstract, so each concrete statement
        /// subclass must supply its own binding for row ids, national strings, SQLXML, sized and
        /// unsized streams, and reader- or stream-based LOBs.
        /// </summary>
        public abstract void setRowId(int p0, global::java.sql.RowId p1);

        public abstract void setNString(int p0, string p1);

        public abstract void setNCharacterStream(int p0, global::java.io.Reader p1, long p2);

        public abstract void setNClob(int p0, global::java.sql.NClob p1);

        public abstract void setClob(int p0, global::java.io.Reader p1, long p2);

        public abstract void setBlob(int p0, global::java.io.InputStream p1, long p2);

        public abstract void setNClob(int p0, global::java.io.Reader p1, long p2);

        public abstract void setSQLXML(int p0, global::java.sql.SQLXML p1);

        public abstract void setAsciiStream(int p0, global::java.io.InputStream p1, long p2);

        public abstract void setBinaryStream(int p0, global::java.io.InputStream p1, long p2);

        public abstract void setCharacterStream(int p0, global::java.io.Reader p1, long p2);

        public abstract void setAsciiStream(int p0, global::java.io.InputStream p1);

        public abstract void setBinaryStream(int p0, global::java.io.InputStream p1);

        public abstract void setCharacterStream(int p0, global::java.io.Reader p1);

        public abstract void setNCharacterStream(int p0, global::java.io.Reader p1);

        public abstract void setClob(int p0, global::java.io.Reader p1);

        public abstract void setBlob(int p0, global::java.io.InputStream p1);

        public abstract void setNClob(int p0, global::java.io.Reader p1);

        // Throws: SQLException
        /// <exception cref="global::java.sql.SQLException"/>
        public virtual void setArray(int i, global::java.sql.Array a)
        {
            // The C# cast throws InvalidCastException when the argument is a java.sql.Array
            // implementation other than oracle.sql.ARRAY. A null argument passes through the cast
            // as null.
            setARRAYInternal(i, (global::oracle.sql.ARRAY)a);
        }

        // Throws: SQLException
        /// <exception cref="global::java.sql.SQLException"/>
        public virtual global::java.sql.ResultSet executeQuery()
        {
            global::java.sql.ResultSet result;

            // Locks are taken connection first, then statement. Other code that takes both locks
            // needs the same order to avoid two threads each holding one lock and waiting for the
            // other.
            lock (connection)
            {
                lock (this)
                {
                    // The execution type must be set before executeInternal runs, because the same
                    // internal path also serves other kinds of execution.
                    executionType = 1;
                    executeInternal();
                    // For result-set type code 1, every call builds a fresh result set and records
                    // it as currentResultSet. For any other type, the first call builds one,
                    // stores it in both scrollRset and currentResultSet, and later calls return
                    // that same object until scrollRset is cleared, for example by
                    // enterImplicitCache.
                    if (userRsetType == 1)
                    {
                        result = currentResultSet = new OracleResultSetImpl(connection, this);
                    }
                    else
                    {
                        if (scrollRset == null)
                            scrollRset = currentResultSet = new OracleResultSetImpl(connection, this);
                        result = scrollRset;
                    }
                }
            }

            return result;
        }

        /// <exception cref="global::java.sql.SQLException"/>
        internal virtual void registerReturnParamsForAutoKey()
        {
            // The auto-key return parameters occupy the last types.Length bind positions. For
            // example, with numberOfBindPositions 5 and two return types, i is 3, so positions 3
            // and 4 (zero-based) get theReturnParamBinder, and setFormOfUse receives 4 and 5
            // because it is one-based.
            int[] types = autoKeyInfo.returnTypes;
            short[] tableFormOfUses = autoKeyInfo.tableFormOfUses;
            int[] columnIndexes = autoKeyInfo.columnIndexes;
            int original_outBinds_length = types.Length;
            int i = numberOfBindPositions - original_outBinds_length;

            for (int j = 0; j < original_outBinds_length; j++)
            {
                int outBind_index = i + j;
                currentRowBinders[outBind_index] = theReturnParamBinder;

                int odtFormOfUseArg = 0;
                // columnIndexes holds one-based column numbers, hence the minus one. When the
                // table form of use for that column is 2, that value is both recorded with
                // setFormOfUse and passed on to registration. Otherwise 0 is passed.
                if (tableFormOfUses != null && columnIndexes != null && tableFormOfUses[columnIndexes[j] - 1] == 2)
                {
                    odtFormOfUseArg = 2;
                    setFormOfUse(outBind_index + 1, (short)odtFormOfUseArg);
                }

                // Each return type is checked before registration, so an unsupported type stops
                // the loop before its parameter is registered.
                checkTypeForAutoKey(types[j]);
                string typename = null;
                // Only type code 111 needs a type name, and that name is looked up by the same
                // one-based column index.
                if (types[j] == 111)
                    typename = autoKeyInfo.tableTypeNames[columnIndexes[j] - 1];

                registerReturnParameterInternal(outBind_index, types[j], types[j],
                                                -1, (short)odtFormOfUseArg, typename);
            }
        }

        // Throws: SQLException
        /// <exception cref="global::java.sql.SQLException"/>
        public virtual void enterImplicitCache()
        {
            // alwaysOnClose runs first, before any per-use state is reset. Temporary LOB cleanup
            // is skipped once the connection is closed.
            alwaysOnClose();
            if (!connection.isClosed())
            {
                cleanAllTempLobs();
            }
            // When the connection clears statement metadata, the last-bound byte and char buffers
            // are released, so later binding starts without those cached buffers.
            if (connection.clearStatementMetaData)
            {
                lastBoundBytes = null;
                lastBoundChars = null;
            }
            // Parameters are cleared here, unlike in enterExplicitCache, which leaves bound values
            // and most state in place.
            clearParameters();
            cacheState = 2;

            // From here on, the statement is reset to fresh-statement defaults: no current result
            // set, zero timeouts and limits, forward fetch, no default time zone or calendar, and
            // no scrollable result set.
            duz = 1;

            currentResultSet = null;
            lastIndex = 0;
            queryTimeout = 0;
            autoRollback = 2;
            rowPrefetchChanged = false;
            currentRank = 0;
            currentRow = -1;
            validRows = 0;
            maxRows = 0;
            totalRowsVisited = 0;
            maxFieldSize = 0;
            gotLastBatch = false;
            base.clearParameters = true;
            scrollRset = null;
            needToAddIdentifier = false;
            defaultFetchDirection = global::java.sql.ResultSet.__Fields.FETCH_FORWARD;
            defaultTZ = null;
            defaultCalendar = null;
            // For sqlKind 3, the statement is forced to be parsed again and to have its define
            // buffer prepared again, and user column definitions are dropped.
            if ((sbyte)sqlKind == 3)
            {
                needToParse = true;
                needToPrepareDefineBuffer = true;
                columnsDefinedByUser = false;
            }
            // Define buffers are released only when the connection frees memory on caching and
            // defineIndicators is non-null. exitImplicitCacheToActive later reallocates them from
            // the cached define sizes.
            if (connection.isMemoryFreedOnEnteringCache && defineIndicators != null)
            {
                releaseBuffers();
            }
            if (accessors != null)
            {
                int num = accessors.Length;
                int i;
                for (i = 0; i < num; ++i)
                {
                    if (accessors[i] != null)
                    {
                        // Dropping the accessors' row-space references lets the released define
                        // buffers be reclaimed. exitImplicitCacheToActive reattaches fresh ones.
                        if (connection.isMemoryFreedOnEnteringCache)
                        {
                            accessors[i].rowSpaceByte = null;
                            accessors[i].rowSpaceChar = null;
                            accessors[i].rowSpaceIndicator = null;
                        }
                        // This check comes after the sqlKind 3 reset above, so external types are
                        // cleared only for user-defined columns that survived that reset.
                        if (columnsDefinedByUser)
                        {
                            accessors[i].externalType = 0;
                        }
                    }
                }
            }
            // Fixed-string mode and the default prefetch are taken again from the connection and
            // the current rowPrefetch. Setting rowPrefetchInLastFetch to -1 records that no fetch
            // has happened since the reset.
            fixedString = connection.getDefaultFixedString();
            defaultRowPrefetch = rowPrefetch;
            rowPrefetchInLastFetch = -1;
            // Clearing statement metadata marks the SQL as changed and forces a full re-parse and
            // redefine. A result-set type code of 0 is turned into 1 for both the user and the
            // real type. Binds are marked for re-preparation.
            if (connection.clearStatementMetaData)
            {
                sqlStringChanged = true;
                needToParse = true;
                needToPrepareDefineBuffer = true;
                columnsDefinedByUser = false;
                if (userRsetType == 0)
                {
                    userRsetType = 1;
                    realRsetType = 1;
                }
                currentRowNeedToPrepareBinds = true;
            }
        }

        // Throws: SQLException
        /// <exception cref="global::java.sql.SQLException"/>
        public virtual void enterExplicitCache()
        {
            // The lightest state change: the statement is marked cached, the default time zone is
            // cleared and alwaysOnClose runs. Parameters and buffers stay untouched.
            cacheState = 2;
            duz = 2;
            defaultTZ = null;
            alwaysOnClose();
        }

        // Throws: SQLException
        /// <exception cref="global::java.sql.SQLException"/>
        public virtual void exitImplicitCacheToActive()
        {
            // Leaving the implicit cache reverses the reset by pulling current defaults from the
            // connection, because they may have changed while the statement sat in the cache.
            cacheState = 1;
            closed = false;
            // The default prefetch is applied only when no stream list is attached. When it is
            // applied, rowPrefetchChanged is set so the new value is picked up.
            if (rowPrefetch != (connection.getDefaultRowPrefetch()))
            {
                if (streamList == null)
                {
                    rowPrefetch = connection.getDefaultRowPrefetch();
                    defaultRowPrefetch = rowPrefetch;
                    rowPrefetchChanged = true;
                }
            }
            // A batch size that differs from the connection default causes resetBatch to run
            // rather than a plain assignment.
            if (batch != (connection.getDefaultExecuteBatch()))
            {
                resetBatch();
            }
            if (autoRefetch != (connection.getDefaultAutoRefetch()))
                autoRefetch = connection.getDefaultAutoRefetch();

            processEscapes = connection.processEscapes;

            // Define buffers are rebuilt only if memory was freed on caching and a cached
            // indicator size exists. The sizes come from the cachedDefine fields, so the new
            // arrays match what was released.
            if (connection.isMemoryFreedOnEnteringCache && (cachedDefineIndicatorSize != 0))
            {
                defineBytes = new byte[cachedDefineByteSize];
                defineChars = new char[cachedDefineCharSize];

                defineIndicators = new short[cachedDefineIndicatorSize];
                if (accessors != null)
                {
                    int num = accessors.Length;
                    int i;
                    for (i = 0; i < num; ++i)
                    {
                        if ((accessors[i] != null) && connection.isMemoryFreedOnEnteringCache)
                        {
                            accessors[i].rowSpaceByte = defineBytes;
                            accessors[i].rowSpaceChar = defineChars;
                            accessors[i].rowSpaceIndicator = defineIndicators;
                        }
                    }
                    // Post-restore initialization runs only when accessors exist, after every
                    // accessor points at the new shared byte, char and indicator arrays.
                    doInitializationAfterDefineBufferRestore();
                }
            }
            // Bind buffers are reallocated only for the parts with a positive cached size. For
            // example, a byte size of 100 and a char size of 0 yields a new bindBytes but leaves
            // bindChars as it was, and doLocalInitialization runs in either case.
            if (cachedBindCharSize != 0 || cachedBindByteSize != 0)
            {
                if (cachedBindByteSize > 0)
                    bindBytes = new byte[cachedBindByteSize];

                if (cachedBindCharSize > 0)
                    bindChars = new char[cachedBindCharSize];

                doLocalInitialization();
            }
        }

        // Throws: SQLException
        /// <exception cref="global::java.sql.SQLException"/>
        public virtual void exitExplicitCacheToActive()
        {
            // Leaving the explicit cache only marks the statement active and open again.
            // enterExplicitCache did not reset anything, so there is nothing to restore.
            cacheState = 1;
            closed = false;
        }

        // Throws: SQLException
        /// <exception cref="global::java.sql.SQLException"/>
        public virtual void exitImplicitCacheToClose()
        {
            // Both close paths mark the statement uncached and clear closed before hardClose runs
            // under the statement lock.
            cacheState = 0;
            closed = false;

            lock (this)
            {
                hardClose();
            }
        }

        // Throws: SQLException
        /// <exception cref="global::java.sql.SQLException"/>
        public virtual void exitExplicitCacheToClose()
        {
            cacheState = 0;
            closed = false;

            lock (this)
            {
                hardClose();
            }
        }

        internal static int getReturnParameterCount(string sql)
        {
            // The result is -1 when no RETURNING keyword is found. It is 0 or more when one is
            // found.
            int count = -1;
            // Upper-casing first makes the keyword search case-insensitive. indexOf finds the
            // first occurrence, so counting covers everything from that point to the end of the
            // string.
            string upper_sql = sql.toUpperCase();
            int inIndex = upper_sql.indexOf("RETURNING");
            int len = upper_sql.Length;
            if (inIndex >= 0)
            {
                var chars2 = new char[len - inIndex];
                upper_sql.getChars(inIndex, len, chars2, 0);
                count = 0;
                // Every question mark from the keyword onward counts. For example, "insert into t
                // values (?) returning a, b into ?, ?" gives 2, because the placeholder before the
                // keyword is excluded.
                for (var i = 0; i < chars2.Length; ++i)
                {
                    if (chars2[i] == '?')
                        count++;
                }
            }

            return count;
        }
    }
}
