/*
 * Supplies default behaviour for a result set that is forward-only and read-only. Every scrolling,
 * positioning, update, insert, delete and row-movement call reports an error through
 * DatabaseError.throwSqlException instead of acting. Positioning calls use code 0x4b, the update
 * family uses 0x4c, and getCursorName and refreshRow use 0x17. The only state is three internal
 * fields: a pending warning read by getWarnings and cleared by clearWarnings, an auto-refetch flag
 * kept by setAutoRefetch, and a close-statement flag that closeStatementOnClose turns on. The
 * type, concurrency and fetch direction queries return fixed forward-only, read-only values, and
 * derived classes override the members they do support.
 */
namespace oracle.jdbc.driver
{
    using System;
    using System.Runtime.CompilerServices;
    using IKVM.Attributes;
    using IKVM.Runtime;
    using java.io;
    using java.lang;
    using java.math;
    using java.sql;
    using oracle.sql;

    /// <summary>
    /// Abstract base whose constructor is internal, so only types in the same assembly can derive
    /// from it; each derived class inherits the refusals below unless it overrides them.
    /// </summary>
    public abstract class BaseResultSet : OracleResultSet
    {
        /// <summary>
        /// Both trace flags are the constant false, so any branch guarded by either of them can
        /// never run.
        /// </summary>
        public const bool TRACE = false;
        public const bool PRIVATE_TRACE = false;
        /// <summary>
        /// Public string constant; nothing in this class reads it.
        /// </summary>
        public const string BUILD_DATE = "Sat_Feb__2_11:39:35_PST_2008";

        /// <summary>
        /// Sets the starting state that every derived result set inherits: no pending warning,
        /// automatic refetch on, and the statement left open when the result set closes.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        [LineNumberTable(new byte[] { 159, 164, 136, 0x67, 0xc7 })]
        internal BaseResultSet()
        {
            this.sqlWarning = null;
            this.autoRefetch = true;
            this.close_statement_on_close = false;
        }

        /// <summary>
        /// Synchronized takes the instance lock for the call. Cursor names are not offered here, so
        /// the request reports code 0x17, the same code refreshRow uses. The null return only gives
        /// the method a value in case throwSqlException returns normally.
        /// </summary>
        [ThrowsAttribute(new string[] { "java.sql.SQLException" })]
        [MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
        [LineNumberTable(new byte[] { 159, 179, 0xac })]
        public override string getCursorName()
        {
            DatabaseError.throwSqlException(0x17, "getCursorName");
            return null;
        }

        /// <summary>
        /// Moving before the first row needs a scrollable cursor, so this default reports code 0x4b
        /// with the method name. setFetchDirection uses the same code for the reverse and unknown
        /// directions.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 12, 140 }), ThrowsAttribute(new string[] { "java.sql.SQLException" })]
        public override void beforeFirst()
        {
            DatabaseError.throwSqlException(0x4b, "beforeFirst");
        }

        /// <summary>
        /// Same refusal as beforeFirst; the error's name argument is what tells the two apart.
        /// </summary>
        [ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 0x12, 140 })]
        public override void afterLast()
        {
            DatabaseError.throwSqlException(0x4b, "afterLast");
        }

        /// <summary>
        /// Like the other positioning calls, first reports 0x4b. The false that follows is only the
        /// fallback value the bool signature requires.
        /// </summary>
        [ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 0x18, 0xac })]
        public override bool first()
        {
            DatabaseError.throwSqlException(0x4b, "first");
            return false;
        }

        /// <summary>
        /// Reports 0x4b under the name "last"; no row state is read or changed.
        /// </summary>
        [LineNumberTable(new byte[] { 0x20, 0xac }), ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining)]
        public override bool last()
        {
            DatabaseError.throwSqlException(0x4b, "last");
            return false;
        }

        /// <summary>
        /// The target row number a is never examined, so positive, negative and zero values all get
        /// the same 0x4b error.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 40, 0xac }), ThrowsAttribute(new string[] { "java.sql.SQLException" })]
        public override bool absolute(int a)
        {
            DatabaseError.throwSqlException(0x4b, "absolute");
            return false;
        }

        /// <summary>
        /// The offset a is ignored just as in absolute. Even relative(0), which would not move the
        /// cursor, is refused.
        /// </summary>
        [LineNumberTable(new byte[] { 0x30, 0xac }), ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining)]
        public override bool relative(int a)
        {
            DatabaseError.throwSqlException(0x4b, "relative");
            return false;
        }

        /// <summary>
        /// Backward movement is refused like the other positioning calls, which fits
        /// getFetchDirection always reporting forward.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 0x38, 0xac }), ThrowsAttribute(new string[] { "java.sql.SQLException" })]
        public override bool previous()
        {
            DatabaseError.throwSqlException(0x4b, "previous");
            return false;
        }

        /// <summary>
        /// Only FETCH_FORWARD is accepted, and accepting it changes nothing because no field
        /// records the direction. The two named non-forward directions get 0x4b, and any other
        /// integer gets a separate code, 0x44. For example, a = FETCH_REVERSE reaches the inner
        /// branch and reports 0x4b with a message naming both constants, while a = 12345 fails both
        /// tests and reports 0x44.
        /// </summary>
        [LineNumberTable(new byte[] { 72, 0x68, 0x61, 0x70, 0xae, 140 }), MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute(new string[] { "java.sql.SQLException" })]
        public override void setFetchDirection(int a)
        {
            // FETCH_FORWARD skips both branches and the method returns with no state change.
            if (a != FETCH_FORWARD)
            {
                if ((a == FETCH_REVERSE) || (a == FETCH_UNKNOWN))
                {
                    DatabaseError.throwSqlException(0x4b, "setFetchDirection(FETCH_REVERSE, FETCH_UNKNOWN)");
                }
                else
                {
                    // Values that are not any of the three fetch constants end up here.
                    DatabaseError.throwSqlException(0x44, "setFetchDirection");
                }
            }
        }

        /// <summary>
        /// Returns a constant rather than stored state, which agrees with setFetchDirection
        /// accepting FETCH_FORWARD alone.
        /// </summary>
        [ThrowsAttribute(new string[] { "java.sql.SQLException" })]
        public override int getFetchDirection()
        {
            return FETCH_FORWARD;
        }

        /// <summary>
        /// Fixed at forward-only. A derived class that supports scrolling would need to override
        /// this together with the positioning methods above.
        /// </summary>
        [ThrowsAttribute(new string[] { "java.sql.SQLException" })]
        public override int getType()
        {
            return TYPE_FORWARD_ONLY;
        }

        /// <summary>
        /// Fixed at read-only, which matches the update family below refusing every change.
        /// </summary>
        [ThrowsAttribute(new string[] { "java.sql.SQLException" })]
        public override int getConcurrency()
        {
            return CONCUR_READ_ONLY;
        }

        /// <summary>
        /// Returns whatever warning is held in sqlWarning, or null when none is pending. The field
        /// is internal, so other code in the assembly can set it.
        /// </summary>
        [ThrowsAttribute(new string[] { "java.sql.SQLException" })]
        public override SQLWarning getWarnings()
        {
            return this.sqlWarning;
        }

        /// <summary>
        /// Dropping the reference clears the pending warning. getWarnings then returns null until
        /// something assigns the field again.
        /// </summary>
        [ThrowsAttribute(new string[] { "java.sql.SQLException" })]
        public override void clearWarnings()
        {
            this.sqlWarning = null;
        }

        /// <summary>
        /// This result set never applies changes, so rowUpdated, rowInserted and rowDeleted all
        /// report false without looking at the current row.
        /// </summary>
        [ThrowsAttribute(new string[] { "java.sql.SQLException" })]
        public override bool rowUpdated()
        {
            return false;
        }

        /// <summary>
        /// Always false; insertRow below refuses inserts, so no row can have been inserted.
        /// </summary>
        [ThrowsAttribute(new string[] { "java.sql.SQLException" })]
        public override bool rowInserted()
        {
            return false;
        }

        /// <summary>
        /// Always false; deleteRow refuses deletes.
        /// </summary>
        [ThrowsAttribute(new string[] { "java.sql.SQLException" })]
        public override bool rowDeleted()
        {
            return false;
        }

        /// <summary>
        /// First of the update family. Each updateX method ignores its column index and value and
        /// reports code 0x4c with its own name as the second argument.
        /// </summary>
        [LineNumberTable(new byte[] { 0xa0, 100, 140 }), ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining)]
        public override void updateNull(int a)
        {
            DatabaseError.throwSqlException(0x4c, "updateNull");
        }

        /// <summary>
        /// The column index a is not checked, so an index outside the row's range still gets 0x4c
        /// and no range error.
        /// </summary>
        [ThrowsAttribute(new string[] { "java.sql.SQLException" }), LineNumberTable(new byte[] { 0xa0, 0x6a, 140 }), MethodImpl(MethodImplOptions.NoInlining)]
        public override void updateBoolean(int a, bool b)
        {
            DatabaseError.throwSqlException(0x4c, "updateBoolean");
        }

        [LineNumberTable(new byte[] { 0xa0, 0x70, 140 }), ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining)]
        public override void updateByte(int a, byte b)
        {
            DatabaseError.throwSqlException(0x4c, "updateByte");
        }

        [MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute(new string[] { "java.sql.SQLException" }), LineNumberTable(new byte[] { 0xa0, 0x76, 140 })]
        public override void updateShort(int a, short b)
        {
            DatabaseError.throwSqlException(0x4c, "updateShort");
        }

        [LineNumberTable(new byte[] { 0xa0, 0x7c, 140 }), ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining)]
        public override void updateInt(int a, int b)
        {
            DatabaseError.throwSqlException(0x4c, "updateInt");
        }

        [LineNumberTable(new byte[] { 0xa0, 130, 140 }), ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining)]
        public override void updateLong(int a, long b)
        {
            DatabaseError.throwSqlException(0x4c, "updateLong");
        }

        [ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 0xa0, 0x88, 140 })]
        public override void updateFloat(int a, float b)
        {
            DatabaseError.throwSqlException(0x4c, "updateFloat");
        }

        [LineNumberTable(new byte[] { 0xa0, 0x8e, 140 }), MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute(new string[] { "java.sql.SQLException" })]
        public override void updateDouble(int a, double b)
        {
            DatabaseError.throwSqlException(0x4c, "updateDouble");
        }

        [MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute(new string[] { "java.sql.SQLException" }), LineNumberTable(new byte[] { 0xa0, 0x95, 140 })]
        public override void updateBigDecimal(int a, BigDecimal b)
        {
            DatabaseError.throwSqlException(0x4c, "updateBigDecimal");
        }

        /// <summary>
        /// A null string b is not treated as a special case; the call reports 0x4c like every other
        /// value.
        /// </summary>
        [ThrowsAttribute(new string[] { "java.sql.SQLException" }), LineNumberTable(new byte[] { 0xa0, 0x9b, 140 }), MethodImpl(MethodImplOptions.NoInlining)]
        public override void updateString(int a, string b)
        {
            DatabaseError.throwSqlException(0x4c, "updateString");
        }

        [ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 0xa0, 0xa1, 140 })]
        public override void updateBytes(int a, byte[] b)
        {
            DatabaseError.throwSqlException(0x4c, "updateBytes");
        }

        [LineNumberTable(new byte[] { 0xa0, 0xa7, 140 }), ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining)]
        public override void updateDate(int a, Date b)
        {
            DatabaseError.throwSqlException(0x4c, "updateDate");
        }

        [ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 0xa0, 0xad, 140 })]
        public override void updateTime(int a, Time b)
        {
            DatabaseError.throwSqlException(0x4c, "updateTime");
        }

        [LineNumberTable(new byte[] { 0xa0, 180, 140 }), ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining)]
        public override void updateTimestamp(int a, Timestamp b)
        {
            DatabaseError.throwSqlException(0x4c, "updateTimestamp");
        }

        /// <summary>
        /// Neither the stream b nor the length c is used, so no bytes are read from the stream
        /// before the error is raised.
        /// </summary>
        [ThrowsAttribute(new string[] { "java.sql.SQLException" }), LineNumberTable(new byte[] { 160, 0xbb, 140 }), MethodImpl(MethodImplOptions.NoInlining)]
        public override void updateAsciiStream(int a, InputStream b, int c)
        {
            DatabaseError.throwSqlException(0x4c, "updateAsciiStream");
        }

        /// <summary>
        /// Same as updateAsciiStream: the binary stream is left untouched.
        /// </summary>
        [ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 0xa0, 0xc3, 140 })]
        public override void updateBinaryStream(int a, InputStream b, int c)
        {
            DatabaseError.throwSqlException(0x4c, "updateBinaryStream");
        }

        /// <summary>
        /// The Reader b is not read or closed here.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 0xa0, 0xca, 140 }), ThrowsAttribute(new string[] { "java.sql.SQLException" })]
        public override void updateCharacterStream(int a, Reader b, int c)
        {
            DatabaseError.throwSqlException(0x4c, "updateCharacterStream");
        }

        /// <summary>
        /// Both updateObject overloads pass the same name, so the error cannot tell which overload
        /// was called; the scale argument c is ignored.
        /// </summary>
        [ThrowsAttribute(new string[] { "java.sql.SQLException" }), LineNumberTable(new byte[] { 0xa0, 0xd1, 140 }), MethodImpl(MethodImplOptions.NoInlining)]
        public override void updateObject(int a, object b, int c)
        {
            DatabaseError.throwSqlException(0x4c, "updateObject");
        }

        [ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 0xa0, 0xd7, 140 })]
        public override void updateObject(int a, object b)
        {
            DatabaseError.throwSqlException(0x4c, "updateObject");
        }

        /// <summary>
        /// The Oracle-specific setters from oracle.sql follow the same rule as the java.sql ones
        /// and report code 0x4c.
        /// </summary>
        [ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 0xa0, 0xdd, 140 })]
        public override void updateOracleObject(int a, Datum b)
        {
            DatabaseError.throwSqlException(0x4c, "updateOracleObject");
        }

        [ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 0xa0, 0xe3, 140 })]
        public override void updateROWID(int a, ROWID b)
        {
            DatabaseError.throwSqlException(0x4c, "updateROWID");
        }

        [MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute(new string[] { "java.sql.SQLException" }), LineNumberTable(new byte[] { 0xa0, 0xe9, 140 })]
        public override void updateNUMBER(int a, NUMBER b)
        {
            DatabaseError.throwSqlException(0x4c, "updateNUMBER");
        }

        /// <summary>
        /// updateDATE and updateDate earlier take different parameter types, and the case of the
        /// name passed to the error is what separates them.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute(new string[] { "java.sql.SQLException" }), LineNumberTable(new byte[] { 0xa0, 0xef, 140 })]
        public override void updateDATE(int a, DATE b)
        {
            DatabaseError.throwSqlException(0x4c, "updateDATE");
        }

        [LineNumberTable(new byte[] { 0xa0, 0xf5, 140 }), MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute(new string[] { "java.sql.SQLException" })]
        public override void updateARRAY(int a, ARRAY b)
        {
            DatabaseError.throwSqlException(0x4c, "updateARRAY");
        }

        [LineNumberTable(new byte[] { 160, 0xfb, 140 }), ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining)]
        public override void updateSTRUCT(int a, STRUCT b)
        {
            DatabaseError.throwSqlException(0x4c, "updateSTRUCT");
        }

        [LineNumberTable(new byte[] { 0xa1, 1, 140 }), MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute(new string[] { "java.sql.SQLException" })]
        public override void updateOPAQUE(int a, OPAQUE b)
        {
            DatabaseError.throwSqlException(0x4c, "updateOPAQUE");
        }

        /// <summary>
        /// updateREF takes the oracle.sql type, while updateRef further down takes java.sql Ref;
        /// both refuse with 0x4c.
        /// </summary>
        [ThrowsAttribute(new string[] { "java.sql.SQLException" }), LineNumberTable(new byte[] { 0xa1, 7, 140 }), MethodImpl(MethodImplOptions.NoInlining)]
        public override void updateREF(int a, oracle.sql.REF b)
        {
            DatabaseError.throwSqlException(0x4c, "updateREF");
        }

        [ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 0xa1, 13, 140 })]
        public override void updateCHAR(int a, CHAR b)
        {
            DatabaseError.throwSqlException(0x4c, "updateCHAR");
        }

        [ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 0xa1, 0x13, 140 })]
        public override void updateRAW(int a, RAW b)
        {
            DatabaseError.throwSqlException(0x4c, "updateRAW");
        }

        [MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 0xa1, 0x19, 140 }), ThrowsAttribute(new string[] { "java.sql.SQLException" })]
        public override void updateBLOB(int a, BLOB b)
        {
            DatabaseError.throwSqlException(0x4c, "updateBLOB");
        }

        [ThrowsAttribute(new string[] { "java.sql.SQLException" }), LineNumberTable(new byte[] { 0xa1, 0x1f, 140 }), MethodImpl(MethodImplOptions.NoInlining)]
        public override void updateCLOB(int a, CLOB b)
        {
            DatabaseError.throwSqlException(0x4c, "updateCLOB");
        }

        /// <summary>
        /// updateBFILE and updateBfile below both take a BFILE and differ only in the name they
        /// report.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute(new string[] { "java.sql.SQLException" }), LineNumberTable(new byte[] { 0xa1, 0x25, 140 })]
        public override void updateBFILE(int a, BFILE b)
        {
            DatabaseError.throwSqlException(0x4c, "updateBFILE");
        }

        [LineNumberTable(new byte[] { 0xa1, 0x2c, 140 }), ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining)]
        public override void updateINTERVALYM(int a, INTERVALYM b)
        {
            DatabaseError.throwSqlException(0x4c, "updateINTERVALYM");
        }

        [LineNumberTable(new byte[] { 0xa1, 0x33, 140 }), MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute(new string[] { "java.sql.SQLException" })]
        public override void updateINTERVALDS(int a, INTERVALDS b)
        {
            DatabaseError.throwSqlException(0x4c, "updateINTERVALDS");
        }

        [ThrowsAttribute(new string[] { "java.sql.SQLException" }), LineNumberTable(new byte[] { 0xa1, 0x39, 140 }), MethodImpl(MethodImplOptions.NoInlining)]
        public override void updateTIMESTAMP(int a, TIMESTAMP b)
        {
            DatabaseError.throwSqlException(0x4c, "updateTIMESTAMP");
        }

        [ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 0xa1, 0x40, 140 })]
        public override void updateTIMESTAMPTZ(int a, oracle.sql.TIMESTAMPTZ b)
        {
            DatabaseError.throwSqlException(0x4c, "updateTIMESTAMPTZ");
        }

        [ThrowsAttribute(new string[] { "java.sql.SQLException" }), LineNumberTable(new byte[] { 0xa1, 0x47, 140 }), MethodImpl(MethodImplOptions.NoInlining)]
        public override void updateTIMESTAMPLTZ(int a, oracle.sql.TIMESTAMPLTZ b)
        {
            DatabaseError.throwSqlException(0x4c, "updateTIMESTAMPLTZ");
        }

        /// <summary>
        /// Same parameter type as updateBFILE; only the error name differs in case.
        /// </summary>
        [ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 0xa1, 0x4d, 140 })]
        public override void updateBfile(int a, BFILE b)
        {
            DatabaseError.throwSqlException(0x4c, "updateBfile");
        }

        /// <summary>
        /// updateCustomDatum and updateORAData refuse their values with 0x4c in the same way.
        /// </summary>
        [ThrowsAttribute(new string[] { "java.sql.SQLException" }), LineNumberTable(new byte[] { 0xa1, 0x54, 140 }), MethodImpl(MethodImplOptions.NoInlining)]
        public override void updateCustomDatum(int a, CustomDatum b)
        {
            DatabaseError.throwSqlException(0x4c, "updateCustomDatum");
        }

        [LineNumberTable(new byte[] { 0xa1, 90, 140 }), ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining)]
        public override void updateORAData(int a, ORAData b)
        {
            DatabaseError.throwSqlException(0x4c, "updateORAData");
        }

        [ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 0xa1, 0x60, 140 })]
        public override void updateRef(int a, Ref b)
        {
            DatabaseError.throwSqlException(0x4c, "updateRef");
        }

        /// <summary>
        /// The java.sql interface setters for Blob, Clob and Array give the same refusal as their
        /// Oracle-typed counterparts.
        /// </summary>
        [LineNumberTable(new byte[] { 0xa1, 0x66, 140 }), ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining)]
        public override void updateBlob(int a, java.sql.Blob b)
        {
            DatabaseError.throwSqlException(0x4c, "updateBlob");
        }

        [ThrowsAttribute(new string[] { "java.sql.SQLException" }), LineNumberTable(new byte[] { 0xa1, 0x6c, 140 }), MethodImpl(MethodImplOptions.NoInlining)]
        public override void updateClob(int a, java.sql.Clob b)
        {
            DatabaseError.throwSqlException(0x4c, "updateClob");
        }

        [LineNumberTable(new byte[] { 0xa1, 0x72, 140 }), ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining)]
        public override void updateArray(int a, java.sql.Array b)
        {
            DatabaseError.throwSqlException(0x4c, "updateArray");
        }

        /// <summary>
        /// Inserting is refused, which is why rowInserted can always answer false.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute(new string[] { "java.sql.SQLException" }), LineNumberTable(new byte[] { 0xa1, 0x79, 140 })]
        public override void insertRow()
        {
            DatabaseError.throwSqlException(0x4c, "insertRow");
        }

        /// <summary>
        /// updateRow is refused, so the updateX calls above have nothing they could write back.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 0xa1, 0x7f, 140 }), ThrowsAttribute(new string[] { "java.sql.SQLException" })]
        public override void updateRow()
        {
            DatabaseError.throwSqlException(0x4c, "updateRow");
        }

        /// <summary>
        /// deleteRow is refused, which keeps rowDeleted at false.
        /// </summary>
        [ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 0xa1, 0x85, 140 })]
        public override void deleteRow()
        {
            DatabaseError.throwSqlException(0x4c, "deleteRow");
        }

        /// <summary>
        /// Unlike its neighbours, refreshRow reports code 0x17 and passes null where the others
        /// pass the method name.
        /// </summary>
        [LineNumberTable(new byte[] { 0xa1, 0x8b, 0x88 }), MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute(new string[] { "java.sql.SQLException" })]
        public override void refreshRow()
        {
            DatabaseError.throwSqlException(0x17, null);
        }

        /// <summary>
        /// There are never pending row updates to cancel, and the call reports 0x4c like the rest
        /// of the update family.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 0xa1, 0x91, 140 }), ThrowsAttribute(new string[] { "java.sql.SQLException" })]
        public override void cancelRowUpdates()
        {
            DatabaseError.throwSqlException(0x4c, "cancelRowUpdates");
        }

        /// <summary>
        /// The insert row is unavailable, consistent with insertRow refusing.
        /// </summary>
        [LineNumberTable(new byte[] { 0xa1, 0x97, 140 }), ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining)]
        public override void moveToInsertRow()
        {
            DatabaseError.throwSqlException(0x4c, "moveToInsertRow");
        }

        /// <summary>
        /// Also refused with 0x4c, even though moveToInsertRow has never succeeded.
        /// </summary>
        [ThrowsAttribute(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 0xa1, 0x9d, 140 })]
        public override void moveToCurrentRow()
        {
            DatabaseError.throwSqlException(0x4c, "moveToCurrentRow");
        }

        /// <summary>
        /// The round trip from bool to int and back leaves the value unchanged. True becomes 1 and
        /// 1 != 0 gives true; false becomes 0 and gives false. The flag is only stored here, and
        /// getAutoRefetch reads it back.
        /// </summary>
        [ThrowsAttribute(new string[] { "java.sql.SQLException" })]
        public override void setAutoRefetch(bool a)
        {
            int num = a ? 1 : 0;
            this.autoRefetch = num != 0;
        }

        /// <summary>
        /// Returns true unless setAutoRefetch(false) has been called, because the constructor turns
        /// the flag on.
        /// </summary>
        [ThrowsAttribute(new string[] { "java.sql.SQLException" })]
        public override bool getAutoRefetch()
        {
            return this.autoRefetch;
        }

        /// <summary>
        /// One-way switch. It only ever sets the flag to true, and nothing in this class sets it
        /// back, so a second call has the same effect as the first.
        /// </summary>
        public override void closeStatementOnClose()
        {
            this.close_statement_on_close = true;
        }

        /// <summary>
        /// Pending warning for this result set. Null means no warning, and clearWarnings resets it
        /// to null.
        /// </summary>
        internal SQLWarning sqlWarning;

        /// <summary>
        /// Refetch setting, true from construction. It changes only through setAutoRefetch here,
        /// though the field is internal and visible to the rest of the assembly.
        /// </summary>
        internal bool autoRefetch;

        /// <summary>
        /// Starts false and becomes true only through closeStatementOnClose.
        /// </summary>
        internal bool close_statement_on_close;
    }
}
