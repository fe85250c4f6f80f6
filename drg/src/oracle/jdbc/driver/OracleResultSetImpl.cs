/*
 * Gives forward-only, read-only access to rows that an OracleStatement has fetched, with the
 * statement holding all row state: the in-batch row index, the count of valid rows, the running
 * row total and one accessor per column. next moves that index forward. When the buffered batch
 * runs out, close_or_fetch_from_next either closes the cursor or fetches the next batch while
 * holding the connection's monitor. Each column getter checks the column number, the closed flag
 * and the cursor position, closes pending streams, then reads the current row through that
 * column's accessor.
 */
using IKVM.Attributes;
using java.io;
using java.lang;
using java.math;
using java.net;
using java.sql;
using java.util;
using oracle.jdbc.driver;
using oracle.jdbc.util;
using oracle.sql;
using System;
using System.Runtime.CompilerServices;
using System.Threading;

namespace oracle.jdbc.driver
{
    /// <summary>
    /// Keeps no row data of its own: cursor position, batch size and column accessors are all read
    /// from and written to the statement field, and most public members are Synchronized on this
    /// instance.
    /// </summary>
    public class OracleResultSetImpl : BaseResultSet
    {
        /// <summary>
        /// Connection handed in by the creator; in this class only getMetaData uses it, while
        /// internal_close, close_or_fetch_from_next and next work with statement.connection
        /// instead.
        /// </summary>
        internal PhysicalConnection connection;
        /// <summary>
        /// Statement whose fetch buffers, accessors and cursor counters this result set drives;
        /// assigned once in the constructor and never replaced in this class.
        /// </summary>
        internal OracleStatement statement;
        /// <summary>
        /// Set once the cursor is finished for any reason: rows exhausted, maxRows reached or
        /// close() called. Getters reject reads while it is set, and next answers false instead of
        /// raising an error.
        /// </summary>
        internal bool closed;
        /// <summary>
        /// Set only by close(), so next and getMetaData can tell a caller-closed set, which raises
        /// an error, from one that merely ran out of rows, which next answers with false.
        /// </summary>
        internal bool explicitly_closed;
        /// <summary>
        /// Set to true only by internal_close, when the statement has already received its last
        /// batch and that batch had zero valid rows; isEmptyResultSet reads it together with the
        /// live statement state.
        /// </summary>
        internal bool m_emptyRset;
        public const bool TRACE = false;
        public const bool PRIVATE_TRACE = false;
        public new const string BUILD_DATE = "Sat_Feb__2_11:39:36_PST_2008";

        /// <summary>
        /// Closes the cursor once: the first call sets closed, latches m_emptyRset if the set
        /// turned out empty, asks the statement to close the query under the connection's monitor,
        /// and then calls endOfResultSet with flag. Later calls return at once. An SQLException
        /// from the heartbeat, needLine or closeQuery steps is discarded, so endOfResultSet is
        /// still reached and the set stays closed even when the server-side close failed.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            157, 187, 163, 104, 129, 135, 122, 135,
            236, 79, 102, 134, 232, 69, 107, 255,
            29, 70, 226, 60, 225, 72, 236, 69
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal virtual void internal_close(bool flag)
        {
            // flag is only forwarded to endOfResultSet; turning it into an int and back does not
            // change its value.
            int i = flag ? 1 : 0;
            // This guard lets close(), next and close_or_fetch_from_next all call this method
            // without running the server-side close a second time.
            if (closed)
                return;
            closed = true;
            // Evaluated before closeQuery runs, so the emptiness flag reflects the batch counters
            // as they stand at close time.
            if (statement.gotLastBatch && statement.validRows == 0)
                m_emptyRset = true;
            PhysicalConnection physicalconnection = statement.connection;
            try
            {
                // Heartbeat and needLine run before the lock is taken; if either throws,
                // closeQuery is skipped, but the catch below still lets endOfResultSet run.
                physicalconnection.registerHeartbeat();
                physicalconnection.needLine();
                PhysicalConnection physicalconnection1;
                // Holds the physical connection's monitor across closeQuery, the same lock
                // close_or_fetch_from_next takes around fetch; the finally block releases it even
                // when closeQuery throws.
                Monitor.Enter(physicalconnection1 = physicalconnection);
                try
                {
                    statement.closeQuery();
                }
                finally
                {
                    Monitor.Exit(physicalconnection1);
                }
            }
            catch (SQLException _)
            {
            }
            // Runs whether or not closeQuery succeeded, passing the caller's flag through; every
            // call site in this class passes false.
            statement.endOfResultSet(i != 0);
        }

        /// <summary>
        /// Called by next once currentRow has moved past the last buffered row. Returns true with
        /// currentRow reset to 0 when a new non-empty batch arrived. Returns false, after closing
        /// the set, when flag is true, when the last batch was already received, or when the fetch
        /// produced no rows. Example: after a 10-row batch the eleventh next moves currentRow to 10
        /// and lands here; a fetch returning 7 rows then leaves validRows 7 and currentRow 0.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            159, 86, 163, 131, 135, 226, 71,
            141, 135, 226, 71, 139, 140, 105, 204,
            205, 205, 255, 3, 69, 226, 61, 129,
            166, 221, 230, 74, 102, 198, 233, 69,
            107, 144, 141, 135, 194, 140, 139
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        private bool close_or_fetch_from_next(bool flag)
        {
            int i = flag ? 1 : 0;
            // A true flag forces an immediate close with no round trip; the only caller, next,
            // passes false.
            if (i != 0)
            {
                internal_close(false);
                return false;
            }
            // The server has already delivered its last batch, so closing is the only outcome and
            // no fetch is attempted.
            if (statement.gotLastBatch)
            {
                internal_close(false);
                return false;
            }
            // Runs before any fetch work so the statement can check its row prefetch setting
            // before the next round trip.
            statement.check_row_prefetch_changed();
            PhysicalConnection physicalconnection = statement.connection;
            // For this protocolId only the sqlWarning field is reset; stream closing,
            // clearWarnings, heartbeat and needLine are all skipped, and control goes straight to
            // the locked fetch.
            if (physicalconnection.protocolId == 3)
            {
                sqlWarning = null;
            }
            else
            {
                // Before fetching, closes each stream still linked from statement.nextStream,
                // moving the head one link per pass so the chain is empty when the loop ends. The
                // loop runs only when streamList is non-null.
                if (statement.streamList != null)
                {
                    while (statement.nextStream != null)
                    {
                        try
                        {
                            statement.nextStream.close();
                        }
                        catch (IOException ioexception)
                        {
                            // An IOException raised while closing a stream is handed to
                            // DatabaseError.throwSqlException for conversion.
                            DatabaseError.throwSqlException(ioexception);
                        }
                        statement.nextStream = statement.nextStream.nextStream;
                        continue;
                    }
                }
                // Warnings left from the previous batch are cleared before the new fetch.
                clearWarnings();
                physicalconnection.registerHeartbeat();
                physicalconnection.needLine();
            }
            PhysicalConnection physicalconnection1;
            // fetch runs under the connection's monitor, the same lock internal_close holds for
            // closeQuery; the finally block releases it if fetch throws.
            Monitor.Enter(physicalconnection1 = physicalconnection);
            try
            {
                statement.fetch();
            }
            finally
            {
                Monitor.Exit(physicalconnection1);
            }
            // A fetch that yields no rows means the data ended exactly at a batch boundary, so the
            // set closes and next reports false.
            if (statement.validRows == 0)
            {
                internal_close(false);
                return false;
            }
            // Resets only the in-batch index, so the first row of the new batch is row 0;
            // totalRowsVisited keeps running across batches.
            statement.currentRow = 0;
            // The statement checks the new validRows only after a non-empty fetch has been
            // accepted.
            statement.checkValidRowsStatus();
            return true;
        }

        /// <summary>
        /// True when internal_close latched m_emptyRset, or when the statement has its last batch
        /// with zero valid rows. Trace: with m_emptyRset false, gotLastBatch true and validRows 0,
        /// the inner test is false or false or false, so the early return is skipped and true comes
        /// back. With validRows 5 instead, the inner test is true and false is returned.
        /// </summary>
        [LineNumberTable(1935)]
        internal virtual bool isEmptyResultSet()
        {
            if (!m_emptyRset && (m_emptyRset || !statement.gotLastBatch || statement.validRows != 0))
                return false;
            return true;
        }

        /// <summary>
        /// Returns the statement's running count from next, not currentRow, which restarts at 0 for
        /// each batch; for example the third row of a second 10-row batch has currentRow 2 but row
        /// number 13.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(367)]
        public override int getRow()
        {
            return statement.totalRowsVisited;
        }

        /// <summary>
        /// Shared getter sequence. The column number must lie between 1 and
        /// numberOfDefinePositions, the set must not be closed, and currentRow must be 0 or more,
        /// meaning next has placed the cursor on a row. The column is then recorded as lastIndex,
        /// pending streams go through closeUsedStreams, and accessor listIndex - 1 reads the
        /// current row. For example, column 1 reads accessors[0], and the result is cast to BFILE.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            164, 184, 114, 134, 104, 135, 140,
            100, 135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override BFILE getBFILE(int listIndex)
        {
            // Column 0, a negative number or any number above the column count fails here, before
            // any statement state is touched.
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            // currentRow is negative before the first next, so a read without a positioned cursor
            // is rejected here.
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            // lastIndex is written before the accessor call, so it changes even if that read then
            // fails.
            statement.lastIndex = listIndex;
            // Stream tracking exists only while streamList is non-null; closeUsedStreams receives
            // the column about to be read.
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return (BFILE)statement.accessors[listIndex - 1].getBFILE(
                currentRow);
        }

        /// <summary>
        /// Same checks and stream handling as getBFILE, with the accessor's result cast to REF;
        /// getRef forwards here.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            164, 34, 114, 134, 104, 135, 140,
            100, 135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override REF getREF(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return (REF)statement.accessors[listIndex - 1].getREF(currentRow);
        }

        /// <summary>
        /// Same checked read as getBFILE, with the result cast to BLOB; getBlob forwards here, and
        /// because both hold this object's monitor the nested call simply re-enters the lock.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            164, 124, 114, 134, 104, 135, 140,
            100, 135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override BLOB getBLOB(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return (BLOB)statement.accessors[listIndex - 1].getBLOB(
                currentRow);
        }

        /// <summary>
        /// Same checked read as getBFILE, with the result cast to CLOB; getClob forwards here.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            164, 154, 114, 134, 104, 135, 140,
            100, 135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override CLOB getCLOB(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return (CLOB)statement.accessors[listIndex - 1].getCLOB(
                currentRow);
        }

        /// <summary>
        /// Same checked read as getBFILE, with the result cast to ARRAY; getArray forwards here.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            163, 200, 114, 134, 104, 135, 140,
            100, 135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override ARRAY getARRAY(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return (ARRAY)statement.accessors[listIndex - 1].getARRAY(
                currentRow);
        }

        /// <summary>
        /// Starts open, not explicitly closed and not known to be empty. close_statement_on_close,
        /// which comes from BaseResultSet, starts false, so close() leaves the statement open
        /// unless that flag is changed elsewhere.
        /// </summary>
        [LineNumberTable(new byte[]
        {
            10, 232, 69, 103, 103, 103, 103, 103,
            103
        })]
        [ThrowsAttribute(typeof(SQLException))]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal OracleResultSetImpl(PhysicalConnection connection,
            OracleStatement statement)
        {
            this.connection = connection;
            this.statement = statement;
            close_statement_on_close = false;
            closed = false;
            explicitly_closed = false;
            m_emptyRset = false;
        }

        /// <summary>
        /// Ends the cursor through internal_close, closes the owning statement only when
        /// close_statement_on_close is set, and sets explicitly_closed last. An SQLException from
        /// statement.close is discarded, so the flag is still set. A second call finds
        /// internal_close already done, but it tries statement.close again when the flag is set.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            36, 167, 232, 71, 246, 70, 226, 60,
            225, 71, 103
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override void close()
        {
            internal_close(false);
            if (close_statement_on_close)
                try
                {
                    statement.close();
                }
                catch (SQLException _)
                {
                }
            explicitly_closed = true;
        }

        /// <summary>
        /// Answers from statement state only; the one piece of column tracking done in this class
        /// is the lastIndex update each getter makes before it reads.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(114)]
        [MethodImpl(MethodImplOptions.NoInlining |
            MethodImplOptions.Synchronized)]
        public override bool wasNull()
        {
            return statement.wasNullValue();
        }

        /// <summary>
        /// Checks in order: this set explicitly closed (code 10), statement closed (code 9),
        /// statement not open (code 144). A set that has merely run out of rows still yields
        /// metadata. Each call builds a new OracleResultSetMetaData over the same connection and
        /// statement.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            73, 104, 172, 109, 236, 70, 109, 175
        })]
        [MethodImpl(MethodImplOptions.NoInlining |
            MethodImplOptions.Synchronized)]
        public override ResultSetMetaData getMetaData()
        {
            if (explicitly_closed)
                DatabaseError.throwSqlException(10, "getMetaData");
            if (statement.closed)
                DatabaseError.throwSqlException(9, "getMetaData");
            if (!statement.isOpen)
                DatabaseError.throwSqlException(144, "getMetaData");
            return new OracleResultSetMetaData(connection, statement);
        }

        /// <summary>
        /// Returns the owning statement without any closed check, so it still answers after
        /// close().
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [MethodImpl(MethodImplOptions.Synchronized)]
        public override Statement getStatement()
        {
            return statement;
        }

        /// <summary>
        /// Moves the cursor forward one row. After the guard checks, a set that is closed but not
        /// explicitly closed returns false without error. Otherwise currentRow and totalRowsVisited
        /// both increase, maxRows may close the set, and stepping past the buffered batch triggers
        /// close_or_fetch_from_next. Example with maxRows 2: the third call raises totalRowsVisited
        /// to 3, which exceeds 2, so the set closes and false is returned.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            119, 162, 140, 104, 236, 69, 108,
            235, 69, 109, 172, 158, 239, 70, 104,
            130, 115, 147, 191, 6, 135, 162, 120,
            136, 107, 139
        })]
        [MethodImpl(MethodImplOptions.NoInlining |
            MethodImplOptions.Synchronized)]
        public override bool next()
        {
            // num holds the answer as 1 or 0 and stays 1 unless a fetch is needed and fails to
            // deliver a row.
            int num = 1;
            PhysicalConnection physicalconnection = statement.connection;
            // An explicit close() is reported as error 10, unlike exhaustion, which only makes
            // next return false further down.
            if (explicitly_closed)
                DatabaseError.throwSqlException(10, "next");
            // A null connection, or any lifecycle value other than 1, is rejected before the
            // cursor is touched.
            if (physicalconnection == null || physicalconnection.lifecycle
                != 1)
                DatabaseError.throwSqlException(8, "next");
            if (statement.closed)
                DatabaseError.throwSqlException(9, "next");
            // Statements whose sqlKind is 1 or 4 are refused with code 166.
            if (statement.sqlKind == 1 || statement.sqlKind == 4)
                DatabaseError.throwSqlException(166, "next");
            // Checked after the error guards: a set closed by exhaustion or by maxRows keeps
            // answering false without moving either counter.
            if (closed)
                return false;
            // Both counters move before the limit test, so totalRowsVisited already counts the row
            // being attempted.
            statement.currentRow++;
            statement.totalRowsVisited++;
            // A maxRows of 0 disables the limit; any positive value closes the set on the first
            // call that would pass it.
            if (statement.maxRows != 0 && statement.totalRowsVisited
                > statement.maxRows)
            {
                internal_close(false);
                return false;
            }
            // currentRow equal to validRows means the buffered batch is used up; for example
            // validRows 10 and currentRow 10 on the eleventh call.
            if (statement.currentRow >= statement.validRows)
                num = close_or_fetch_from_next(false) ? 1 : 0;
            // Streams are reopened only when a row is available and the connection has
            // useFetchSizeWithLongColumn set.
            if (num != 0 && physicalconnection.useFetchSizeWithLongColumn)
                statement.reopenStreams();
            return num != 0;
        }

        /// <summary>
        /// True only for a non-empty, unclosed set whose currentRow is still -1, the position
        /// before the first next; an empty result set answers false even before next is called.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(327)]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public override bool isBeforeFirst()
        {
            if (!isEmptyResultSet() && statement.currentRow == -1 && !closed)
                return true;
            return false;
        }

        /// <summary>
        /// True for any closed set that was not empty, whether it was closed by close(), by maxRows
        /// or by running out of rows; empty sets answer false.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(337)]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public override bool isAfterLast()
        {
            if (!isEmptyResultSet() && closed)
                return true;
            return false;
        }

        /// <summary>
        /// Compares the running total from getRow with 1, so it is true on the first row of the
        /// first batch and not on row 0 of later batches.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(346)]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public override bool isFirst()
        {
            return getRow() == 1;
        }

        /// <summary>
        /// Calls throwSqlException with code 75 and the name isLast on every call; the false return
        /// only gives the bool method a value to end with.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            160, 241, 172
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public override bool isLast()
        {
            DatabaseError.throwSqlException(75, "isLast");
            return false;
        }

        /// <summary>
        /// Same checked read as getBFILE, with the accessor's result cast to string.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            161, 14, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining |
            MethodImplOptions.Synchronized)]
        public override string getString(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return (string)statement.accessors[listIndex - 1].
                getString(currentRow);
        }

        /// <summary>
        /// Same guard sequence; turning the column value into a bool is left to the column's
        /// accessor.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            161, 46, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining |
            MethodImplOptions.Synchronized)]
        public override bool getBoolean(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return statement.accessors[listIndex - 1].getBoolean(currentRow);
        }

        /// <summary>
        /// Same guard sequence, with the accessor's result cast to byte.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            161, 75, 114, 134, 104, 135, 140,
            100, 135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override byte getByte(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return (byte)statement.accessors[listIndex - 1].getByte(currentRow);
        }

        /// <summary>
        /// Same guard sequence; any numeric conversion or range handling for short belongs to the
        /// accessor.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            161, 104, 114, 134, 104, 135, 140,
            100, 135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override short getShort(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return statement.accessors[listIndex - 1].getShort(currentRow);
        }

        /// <summary>
        /// Same guard sequence; the int conversion is done by the column's accessor for the current
        /// row.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            161, 138, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override int getInt(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return statement.accessors[listIndex - 1].getInt(currentRow);
        }

        /// <summary>
        /// Same guard sequence; the long conversion is done by the column's accessor for the
        /// current row.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            161, 169, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override long getLong(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return statement.accessors[listIndex - 1].getLong(currentRow);
        }

        /// <summary>
        /// Same guard sequence; the float conversion is done by the column's accessor.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            161, 198, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override float getFloat(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return statement.accessors[listIndex - 1].getFloat(currentRow);
        }

        /// <summary>
        /// Same guard sequence; the double conversion is done by the column's accessor.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            161, 227, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override double getDouble(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return statement.accessors[listIndex - 1].getDouble(currentRow);
        }

        /// <summary>
        /// Same guard sequence, but the accessor receives statement.currentRow, read again after
        /// closeUsedStreams, rather than the local copy, and the caller's scale is passed on
        /// unchanged.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            162, 1, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override BigDecimal getBigDecimal(int listIndex, int scale)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return statement.accessors[listIndex - 1].getBigDecimal(
                statement.currentRow, scale);
        }

        /// <summary>
        /// Internal counterpart of getBytes with identical checks, calling the accessor's
        /// privateGetBytes for the current row.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            162, 40, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        internal virtual byte[] privateGetBytes(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return statement.accessors[listIndex - 1].privateGetBytes(
                currentRow);
        }

        /// <summary>
        /// Same guard sequence; the byte array comes straight from the column's accessor.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            162, 69, 114, 134, 104, 135, 140,
            100, 135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override byte[] getBytes(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return statement.accessors[listIndex - 1].getBytes(currentRow);
        }

        /// <summary>
        /// Same guard sequence with no Calendar; the two-argument overload further down passes one
        /// to the accessor.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            162, 98, 114, 134, 104, 135, 140,
            100, 135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override java.sql.Date getDate(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return statement.accessors[listIndex - 1].getDate(currentRow);
        }

        /// <summary>
        /// Same guard sequence with no Calendar; getTime(int, Calendar) is the variant that passes
        /// one through.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            162, 127, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override Time getTime(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return statement.accessors[listIndex - 1].getTime(currentRow);
        }

        /// <summary>
        /// Same guard sequence with no Calendar; getTimestamp(int, Calendar) passes one through.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            162, 157, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override Timestamp getTimestamp(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return statement.accessors[listIndex - 1].getTimestamp(
                currentRow);
        }

        /// <summary>
        /// Same guard sequence; the stream returned is whatever the column's accessor builds for
        /// the current row.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            162, 187, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override InputStream getAsciiStream(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return statement.accessors[listIndex - 1].getAsciiStream(
                currentRow);
        }

        /// <summary>
        /// Same guard sequence; the accessor supplies the stream for the current row.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            162, 217, 114, 134, 104, 135, 140,
            100, 135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override InputStream getUnicodeStream(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return statement.accessors[listIndex - 1].getUnicodeStream(
                currentRow);
        }

        /// <summary>
        /// Same guard sequence; the accessor supplies the binary stream for the current row.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            162, 247, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override InputStream getBinaryStream(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return statement.accessors[listIndex - 1].getBinaryStream(
                currentRow);
        }

        /// <summary>
        /// Same guard sequence; the accessor for the column's type picks the object returned, with
        /// no type map involved.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            163, 20, 114, 134, 104, 135, 140,
            100, 135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override object getObject(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return statement.accessors[listIndex - 1].getObject(currentRow);
        }

        /// <summary>
        /// Same guard sequence; the accessor builds the returned ResultSet from the current row's
        /// value.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            163, 50, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override ResultSet getCursor(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return statement.accessors[listIndex - 1].getCursor(currentRow);
        }

        /// <summary>
        /// Same guard sequence; returns the accessor's Datum form of the current row's value.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            163, 80, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override Datum getOracleObject(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return statement.accessors[listIndex - 1].getOracleObject(
                currentRow);
        }

        /// <summary>
        /// Same guard sequence; returns the accessor's ROWID for the current row.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            163, 110, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override ROWID getROWID(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return statement.accessors[listIndex - 1].getROWID(currentRow);
        }

        /// <summary>
        /// Same guard sequence; returns the accessor's NUMBER for the current row.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            163, 140, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override NUMBER getNUMBER(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return statement.accessors[listIndex - 1].getNUMBER(currentRow);
        }

        /// <summary>
        /// Same guard sequence; returns the accessor's DATE for the current row.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            163, 170, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override DATE getDATE(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return statement.accessors[listIndex - 1].getDATE(currentRow);
        }

        /// <summary>
        /// Same guard sequence; returns the accessor's STRUCT for the current row.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            163, 230, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override STRUCT getSTRUCT(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return statement.accessors[listIndex - 1].getSTRUCT(currentRow);
        }

        /// <summary>
        /// Same guard sequence; returns the accessor's OPAQUE for the current row.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            164, 4, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override OPAQUE getOPAQUE(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return statement.accessors[listIndex - 1].getOPAQUE(currentRow);
        }

        /// <summary>
        /// Same guard sequence; returns the accessor's CHAR for the current row.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            164, 64, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override CHAR getCHAR(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return statement.accessors[listIndex - 1].getCHAR(currentRow);
        }

        /// <summary>
        /// Same guard sequence; returns the accessor's RAW for the current row.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            164, 94, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override RAW getRAW(int listIndex)
        {
            if (listIndex > statement.numberOfDefinePositions || listIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = listIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(listIndex);
            return statement.accessors[listIndex - 1].getRAW(currentRow);
        }

        /// <summary>
        /// Forwards to getBFILE, which does all the checks; both hold this object's monitor, and
        /// .NET monitors are re-entrant, so the nested call does not block.
        /// </summary>
        [LineNumberTable(1352)]
        [ThrowsAttribute(typeof(SQLException))]
        [MethodImpl(MethodImplOptions.NoInlining |
            MethodImplOptions.Synchronized)]
        public override BFILE getBfile(int columnIndex)
        {
            return getBFILE(columnIndex);
        }

        /// <summary>
        /// Here columnIndex is the column and the parameter named listIndex is the factory; the
        /// factory goes to the accessor together with statement.currentRow.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            164, 226, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining |
            MethodImplOptions.Synchronized)]
        public override CustomDatum getCustomDatum(int columnIndex,
            CustomDatumFactory listIndex)
        {
            if (columnIndex > statement.numberOfDefinePositions ||
                columnIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = columnIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(columnIndex);
            return statement.accessors[columnIndex - 1].getCustomDatum(
                statement.currentRow, listIndex);
        }

        /// <summary>
        /// Same layout as getCustomDatum: columnIndex selects the column, and the parameter named
        /// listIndex is the ORADataFactory handed to the accessor.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            165, 1, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining |
            MethodImplOptions.Synchronized)]
        public override ORAData getORAData(int columnIndex, ORADataFactory listIndex)
        {
            if (columnIndex > statement.numberOfDefinePositions ||
                columnIndex <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = columnIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(columnIndex);
            return statement.accessors[columnIndex - 1].getORAData(
                statement.currentRow, listIndex);
        }

        /// <summary>
        /// Same checks as getObject(int), but the Map parameter, named listIndex, is passed to the
        /// accessor with statement.currentRow.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            165, 33, 114, 134, 104, 135, 140,
            100, 135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override object getObject(int columnIndex, Map listIndex)
        {
            if (columnIndex > statement.numberOfDefinePositions || columnIndex
                <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = columnIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(columnIndex);
            return statement.accessors[columnIndex - 1].getObject(
                statement.currentRow, listIndex);
        }

        /// <summary>
        /// Forwards to getREF and returns its REF result through the Ref type.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(1457)]
        [MethodImpl(MethodImplOptions.NoInlining |
            MethodImplOptions.Synchronized)]
        public override Ref getRef(int columnIndex)
        {
            return getREF(columnIndex);
        }

        /// <summary>
        /// Forwards to getBLOB and returns its result through the Blob type.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining |
            MethodImplOptions.Synchronized)]
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(1467)]
        public override Blob getBlob(int columnIndex)
        {
            return getBLOB(columnIndex);
        }

        /// <summary>
        /// Forwards to getCLOB and returns its result through the Clob type.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining |
            MethodImplOptions.Synchronized)]
        [LineNumberTable(1477)]
        [ThrowsAttribute(typeof(SQLException))]
        public override Clob getClob(int columnIndex)
        {
            return getCLOB(columnIndex);
        }

        /// <summary>
        /// Forwards to getARRAY and returns its result through java.sql.Array.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [MethodImpl(MethodImplOptions.NoInlining |
            MethodImplOptions.Synchronized)]
        [LineNumberTable(1488)]
        public override java.sql.Array getArray(int columnIndex)
        {
            return getARRAY(columnIndex);
        }

        /// <summary>
        /// Same guard sequence; the accessor supplies the Reader for the current row.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            165, 106, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining |
            MethodImplOptions.Synchronized)]
        public override Reader getCharacterStream(int columnIndex)
        {
            if (columnIndex > statement.numberOfDefinePositions || columnIndex
                <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = columnIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(columnIndex);
            return statement.accessors[columnIndex - 1].getCharacterStream(
                currentRow);
        }

        /// <summary>
        /// Same guard sequence as getBigDecimal(int, int), but this overload is not marked
        /// Synchronized and passes no scale to the accessor.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            165, 136, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public override BigDecimal getBigDecimal(int columnIndex)
        {
            if (columnIndex > statement.numberOfDefinePositions || columnIndex
                <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = columnIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(columnIndex);
            return statement.accessors[columnIndex - 1].getBigDecimal(
                currentRow);
        }

        /// <summary>
        /// Same guard sequence; the calendar goes to the accessor with statement.currentRow. Like
        /// the other Calendar overloads, this method is not marked Synchronized.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            165, 167, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public override java.sql.Date getDate(int columnIndex, Calendar calendar)
        {
            if (columnIndex > statement.numberOfDefinePositions || columnIndex
                <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = columnIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(columnIndex);
            return statement.accessors[columnIndex - 1].getDate(
                statement.currentRow, calendar);
        }

        /// <summary>
        /// Same as getDate(int, Calendar), but it calls the accessor's getTime.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            165, 199, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public override Time getTime(int columnIndex, Calendar calendar)
        {
            if (columnIndex > statement.numberOfDefinePositions || columnIndex
                <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = columnIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(columnIndex);
            return statement.accessors[columnIndex - 1].getTime(statement.currentRow,
                calendar);
        }

        /// <summary>
        /// Same as getDate(int, Calendar), but it calls the accessor's getTimestamp.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            165, 231, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public override Timestamp getTimestamp(int columnIndex,
            Calendar calendar)
        {
            if (columnIndex > statement.numberOfDefinePositions || columnIndex
                <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = columnIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(columnIndex);
            return statement.accessors[columnIndex - 1].getTimestamp(
                statement.currentRow, calendar);
        }

        /// <summary>
        /// Same guard sequence, not marked Synchronized; returns the accessor's INTERVALYM for the
        /// current row.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            166, 6, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public override INTERVALYM getINTERVALYM(int columnIndex)
        {
            if (columnIndex > statement.numberOfDefinePositions || columnIndex
                <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = columnIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(columnIndex);
            return statement.accessors[columnIndex - 1].getINTERVALYM(
                currentRow);
        }

        /// <summary>
        /// Same guard sequence, not marked Synchronized; returns the accessor's INTERVALDS.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            166, 47, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public override INTERVALDS getINTERVALDS(int columnIndex)
        {
            if (columnIndex > statement.numberOfDefinePositions || columnIndex
                <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = columnIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(columnIndex);
            return statement.accessors[columnIndex - 1].getINTERVALDS(
                currentRow);
        }

        /// <summary>
        /// Same guard sequence, not marked Synchronized; returns the accessor's TIMESTAMP.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            166, 77, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public override TIMESTAMP getTIMESTAMP(int columnIndex)
        {
            if (columnIndex > statement.numberOfDefinePositions || columnIndex
                <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = columnIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(columnIndex);
            return statement.accessors[columnIndex - 1].getTIMESTAMP(
                currentRow);
        }

        /// <summary>
        /// Same guard sequence, not marked Synchronized; returns the accessor's TIMESTAMPTZ.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            166, 106, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public override TIMESTAMPTZ getTIMESTAMPTZ(int columnIndex)
        {
            if (columnIndex > statement.numberOfDefinePositions || columnIndex
                <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = columnIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(columnIndex);
            return statement.accessors[columnIndex - 1].getTIMESTAMPTZ(
                currentRow);
        }

        /// <summary>
        /// Same guard sequence, not marked Synchronized; returns the accessor's TIMESTAMPLTZ.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            166, 135, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public override TIMESTAMPLTZ getTIMESTAMPLTZ(int columnIndex)
        {
            if (columnIndex > statement.numberOfDefinePositions || columnIndex
                <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = columnIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(columnIndex);
            return statement.accessors[columnIndex - 1].getTIMESTAMPLTZ(
                currentRow);
        }

        /// <summary>
        /// Same guard sequence, Synchronized like the earlier getters; returns the accessor's URL
        /// for the current row.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            166, 165, 114, 134, 104, 135, 140, 100,
            135, 140, 141, 204
        })]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override URL getURL(int columnIndex)
        {
            if (columnIndex > statement.numberOfDefinePositions || columnIndex
                <= 0)
                DatabaseError.throwSqlException(3);
            if (closed)
                DatabaseError.throwSqlException(11);
            int currentRow = statement.currentRow;
            if (currentRow < 0)
                DatabaseError.throwSqlException(14);
            statement.lastIndex = columnIndex;
            if (statement.streamList != null)
                statement.closeUsedStreams(columnIndex);
            return statement.accessors[columnIndex - 1].getURL(currentRow);
        }

        /// <summary>
        /// Passes the requested size to the statement's prefetch setting with both extra arguments
        /// false; no closed or range check is made here.
        /// </summary>
        [ThrowsAttribute(typeof(SQLException))]
        [LineNumberTable(new byte[]
        {
            166, 198, 110
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public override void setFetchSize(int listIndex)
        {
            statement.setPrefetchInternal(listIndex, false, false);
        }

        /// <summary>
        /// Reads the statement's prefetch value with a false argument, the counterpart of
        /// setFetchSize.
        /// </summary>
        [LineNumberTable(1858)]
        [ThrowsAttribute(typeof(SQLException))]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public override int getFetchSize()
        {
            return statement.getPrefetchInternal(false);
        }

        /// <summary>
        /// The name-to-index lookup is left entirely to statement.getColumnIndex, with no closed
        /// check here.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining |
            MethodImplOptions.Synchronized)]
        [LineNumberTable(1926)]
        [ThrowsAttribute(typeof(SQLException))]
        public override int findColumn(string columnIndex)
        {
            return statement.getColumnIndex(columnIndex);
        }

        /// <summary>
        /// Number of rows in the batch currently buffered on the statement, not the total for the
        /// query.
        /// </summary>
        [LineNumberTable(1946)]
        internal virtual int getValidRows()
        {
            return statement.validRows;
        }

        /// <summary>
        /// Each member from here to the end of the class raises AbstractMethodError, naming the
        /// matching OracleResultSet member and its signature, so callers get a java.lang Error
        /// rather than an SQLException.
        /// </summary>
        [HideFromJava]
        public override object unwrap(Class iface)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.unwrap(Ljava.lang.Class;)Ljava.lang.Object;");
        }

        [HideFromJava]
        public override bool isWrapperFor(Class iface)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.isWrapperFor(Ljava.lang.Class;)Z");
        }

        /// <summary>
        /// Both getRowId overloads raise AbstractMethodError; getROWID above is the path that reads
        /// a row id through an accessor.
        /// </summary>
        [HideFromJava]
        public override RowId getRowId(int columnIndex)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.getRowId(I)Ljava.sql.RowId;");
        }

        [HideFromJava]
        public override RowId getRowId(string columnLabel)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.getRowId(Ljava.lang.String;)Ljava.sql.RowId;");
        }

        [HideFromJava]
        public override void updateRowId(int columnIndex, RowId value)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateRowId(ILjava.sql.RowId;)V");
        }

        [HideFromJava]
        public override void updateRowId(string columnLabel, RowId value)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateRowId(Ljava.lang.String;Ljava.sql.RowId;)V");
        }

        /// <summary>
        /// Raises AbstractMethodError instead of returning a holdability value.
        /// </summary>
        [HideFromJava]
        public override int getHoldability()
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.getHoldability()I");
        }

        /// <summary>
        /// Raises AbstractMethodError instead of reading closed or explicitly_closed.
        /// </summary>
        [HideFromJava]
        public override bool isClosed()
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.isClosed()Z");
        }

        [HideFromJava]
        public override void updateNString(int columnIndex, string value)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateNString(ILjava.lang.String;)V");
        }

        [HideFromJava]
        public override void updateNString(string columnLabel, string value)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateNString(Ljava.lang.String;Ljava.lang.String;)V");
        }

        [HideFromJava]
        public override void updateNClob(int columnIndex, NClob value)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateNClob(ILjava.sql.NClob;)V");
        }

        [HideFromJava]
        public override void updateNClob(string columnLabel, NClob value)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateNClob(Ljava.lang.String;Ljava.sql.NClob;)V");
        }

        /// <summary>
        /// The NClob, SQLXML and NString getters below raise AbstractMethodError, whether the
        /// column is given by number or by label.
        /// </summary>
        [HideFromJava]
        public override NClob getNClob(int columnIndex)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.getNClob(I)Ljava.sql.NClob;");
        }

        [HideFromJava]
        public override NClob getNClob(string columnLabel)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.getNClob(Ljava.lang.String;)Ljava.sql.NClob;");
        }

        [HideFromJava]
        public override SQLXML getSQLXML(int columnIndex)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.getSQLXML(I)Ljava.sql.SQLXML;");
        }

        [HideFromJava]
        public override SQLXML getSQLXML(string columnLabel)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.getSQLXML(Ljava.lang.String;)Ljava.sql.SQLXML;");
        }

        [HideFromJava]
        public override void updateSQLXML(int columnIndex, SQLXML value)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateSQLXML(ILjava.sql.SQLXML;)V");
        }

        [HideFromJava]
        public override void updateSQLXML(string columnLabel, SQLXML value)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateSQLXML(Ljava.lang.String;Ljava.sql.SQLXML;)V");
        }

        [HideFromJava]
        public override string getNString(int columnIndex)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.getNString(I)Ljava.lang.String;");
        }

        [HideFromJava]
        public override string getNString(string columnLabel)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.getNString(Ljava.lang.String;)Ljava.lang.String;");
        }

        [HideFromJava]
        public override Reader getNCharacterStream(int columnIndex)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.getNCharacterStream(I)Ljava.io.Reader;");
        }

        [HideFromJava]
        public override Reader getNCharacterStream(string columnLabel)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.getNCharacterStream(Ljava.lang.String;)Ljava.io.Reader;");
        }

        /// <summary>
        /// The update overloads from here on, with or without a length, raise AbstractMethodError.
        /// </summary>
        [HideFromJava]
        public override void updateNCharacterStream(int columnIndex, Reader value, long length)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateNCharacterStream(ILjava.io.Reader;J)V");
        }

        [HideFromJava]
        public override void updateNCharacterStream(string columnLabel, Reader value, long length)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateNCharacterStream(Ljava.lang.String;Ljava.io.Reader;J)V");
        }

        [HideFromJava]
        public override void updateAsciiStream(int columnIndex, InputStream value, long length)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateAsciiStream(ILjava.io.InputStream;J)V");
        }

        [HideFromJava]
        public override void updateBinaryStream(int columnIndex, InputStream value, long length)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateBinaryStream(ILjava.io.InputStream;J)V");
        }

        [HideFromJava]
        public override void updateCharacterStream(int columnIndex, Reader value, long length)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateCharacterStream(ILjava.io.Reader;J)V");
        }

        [HideFromJava]
        public override void updateAsciiStream(string columnLabel, InputStream value, long length)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateAsciiStream(Ljava.lang.String;Ljava.io.InputStream;J)V");
        }

        [HideFromJava]
        public override void updateBinaryStream(string columnLabel, InputStream value, long length)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateBinaryStream(Ljava.lang.String;Ljava.io.InputStream;J)V");
        }

        [HideFromJava]
        public override void updateCharacterStream(string columnLabel, Reader value, long length)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateCharacterStream(Ljava.lang.String;Ljava.io.Reader;J)V");
        }

        [HideFromJava]
        public override void updateBlob(int columnIndex, InputStream value, long length)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateBlob(ILjava.io.InputStream;J)V");
        }

        [HideFromJava]
        public override void updateBlob(string columnLabel, InputStream value, long length)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateBlob(Ljava.lang.String;Ljava.io.InputStream;J)V");
        }

        [HideFromJava]
        public override void updateClob(int columnIndex, Reader value, long length)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateClob(ILjava.io.Reader;J)V");
        }

        [HideFromJava]
        public override void updateClob(string columnLabel, Reader value, long length)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateClob(Ljava.lang.String;Ljava.io.Reader;J)V");
        }

        [HideFromJava]
        public override void updateNClob(int columnIndex, Reader value, long length)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateNClob(ILjava.io.Reader;J)V");
        }

        [HideFromJava]
        public override void updateNClob(string columnLabel, Reader value, long length)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateNClob(Ljava.lang.String;Ljava.io.Reader;J)V");
        }

        [HideFromJava]
        public override void updateNCharacterStream(int columnIndex, Reader value)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateNCharacterStream(ILjava.io.Reader;)V");
        }

        [HideFromJava]
        public override void updateNCharacterStream(string columnLabel, Reader value)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateNCharacterStream(Ljava.lang.String;Ljava.io.Reader;)V");
        }

        [HideFromJava]
        public override void updateAsciiStream(int columnIndex, InputStream value)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateAsciiStream(ILjava.io.InputStream;)V");
        }

        [HideFromJava]
        public override void updateBinaryStream(int columnIndex, InputStream value)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateBinaryStream(ILjava.io.InputStream;)V");
        }

        [HideFromJava]
        public override void updateCharacterStream(int columnIndex, Reader value)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateCharacterStream(ILjava.io.Reader;)V");
        }

        [HideFromJava]
        public override void updateAsciiStream(string columnLabel, InputStream value)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateAsciiStream(Ljava.lang.String;Ljava.io.InputStream;)V");
        }

        [HideFromJava]
        public override void updateBinaryStream(string columnLabel, InputStream value)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateBinaryStream(Ljava.lang.String;Ljava.io.InputStream;)V");
        }

        [HideFromJava]
        public override void updateCharacterStream(string columnLabel, Reader value)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateCharacterStream(Ljava.lang.String;Ljava.io.Reader;)V");
        }

        [HideFromJava]
        public override void updateBlob(int columnIndex, InputStream value)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateBlob(ILjava.io.InputStream;)V");
        }

        [HideFromJava]
        public override void updateBlob(string columnLabel, InputStream value)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateBlob(Ljava.lang.String;Ljava.io.InputStream;)V");
        }

        [HideFromJava]
        public override void updateClob(int columnIndex, Reader value)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateClob(ILjava.io.Reader;)V");
        }

        [HideFromJava]
        public override void updateClob(string columnLabel, Reader value)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateClob(Ljava.lang.String;Ljava.io.Reader;)V");
        }

        [HideFromJava]
        public override void updateNClob(int columnIndex, Reader value)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateNClob(ILjava.io.Reader;)V");
        }

        [HideFromJava]
        public override void updateNClob(string columnLabel, Reader value)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.updateNClob(Ljava.lang.String;Ljava.io.Reader;)V");
        }

        /// <summary>
        /// Both type-targeted getObject overloads raise AbstractMethodError; only getObject(int)
        /// and getObject(int, Map) read through accessors.
        /// </summary>
        [HideFromJava]
        public override object getObject(int columnIndex, Class type)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.getObject(ILjava.lang.Class;)Ljava.lang.Object;");
        }

        [HideFromJava]
        public override object getObject(string columnLabel, Class type)
        {
            throw new AbstractMethodError(
                "oracle.jdbc.driver.OracleResultSet.getObject(Ljava.lang.String;Ljava.lang.Class;)Ljava.lang.Object;");
        }
    }
}
