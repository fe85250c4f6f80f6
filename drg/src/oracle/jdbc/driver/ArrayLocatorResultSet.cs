/*
 * Presents the elements of a database collection, identified by a locator byte array, as a
 * two-column result set of row number and element value. The constructor wraps the locator in an
 * ARRAY, binds it to a prepared query that unnests the collection with TABLE(CAST(...)), runs the
 * query and stores the statement in the inherited statement field. next() then walks the base
 * cursor: it first skips forward to row beginIndex, and afterwards stops once count rows have been
 * produced, unless count is COUNT_UNLIMITED. The fields beginIndex, count and currentIndex are the
 * state that the constructor sets and next() reads. findColumn maps the names index and value onto
 * the two query columns, getObject(int) applies the type map given at construction, and most other
 * members forward straight to the base class.
 */
namespace oracle.jdbc.driver {
    using global::java.lang;
    using global::java.sql;
    using global::java.util;
    using global::oracle.sql;
    
    /// <summary>
    /// Column 1 of every row is ROWNUM and column 2 is the collection element. Callers can read
    /// them by position or by the two names that findColumn accepts.
    /// </summary>
    public class ArrayLocatorResultSet : OracleResultSetImpl {
        public const bool TRACE = false;

        public const bool PRIVATE_TRACE = false;

        /// <summary>
        /// Type map captured at construction. getObject(int) passes it on, so element conversions
        /// use it without the caller giving a map on each call. Whatever the caller passed,
        /// including null, is forwarded as is.
        /// </summary>
        internal Map map;

        /// <summary>
        /// Row number, counted from 1, of the first row that next() yields. The skip loop in next()
        /// advances the base cursor until currentIndex reaches this value. Zero, which the
        /// four-argument constructor passes, means there is no skip.
        /// </summary>
        internal long beginIndex;

        /// <summary>
        /// Limit on the rows that next() yields, or COUNT_UNLIMITED for no limit. With beginIndex
        /// b, the window ends when currentIndex reaches b + count - 1.
        /// </summary>
        internal int count;

        /// <summary>
        /// Sentinel that next() compares by value. The short constructor passes it to mean read
        /// every row.
        /// </summary>
        internal static int COUNT_UNLIMITED = -1;

        /// <summary>
        /// Number of times next() has advanced the base cursor. It is incremented before each
        /// base.next call in the skip loop and in the window branch. It starts at 0, and none of
        /// the scrolling or update methods below reset or change it.
        /// </summary>
        internal long currentIndex;

        public const string BUILD_DATE = "Sat_Feb__2_11:39:35_PST_2008";

        [global::IKVM.Attributes.ModifiersAttribute(global::IKVM.Attributes.Modifiers.Private | global::IKVM.Attributes.Modifiers.Static | global::IKVM.Attributes.Modifiers.Final)]
        private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
        
        /// <summary>
        /// Takes the connection, the array descriptor (which supplies the element base type and the
        /// SQL type name), the locator bytes, the start row l, the row limit i and the type map m.
        /// The base constructor gets a null statement; the real statement is prepared and executed
        /// here, and is stored only at the very end.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
                    15, 244, 69, 102, 235, 69, 135, 104, 104, 136, 136, 
                    162, 142, 167, 250, 70, 255, 24, 73, 255, 22, 69, 
                    104, 135, 103
                })]
        [global::IKVM.Attributes.ThrowsAttribute("java.sql.SQLException")]
        public ArrayLocatorResultSet(OracleConnection oc, ArrayDescriptor ad, byte[] barr, long l, int i, Map m) : 
                base((global::oracle.jdbc.driver.PhysicalConnection)oc, (global::oracle.jdbc.driver.OracleStatement)null) {
            // Both values are dereferenced below: the descriptor for its base type and name, the
            // connection for prepareStatement. A missing one is therefore reported as SQL error
            // code 1 before any field of this class is assigned.
            if ((ad == null) || (oc == null)) {
                global::oracle.jdbc.driver.DatabaseError.throwSqlException(1, "Invalid arguments");
            }
            // Inherited flag. The statement prepared below is created here and held only in
            // this.statement, so this object is the one responsible for closing it.
            this.close_statement_on_close = true;
            this.count = i;
            // Must start at 0 so that the skip loop in next() advances exactly beginIndex rows.
            // For example, with beginIndex 3 it makes three base.next calls.
            this.currentIndex = 0L;
            this.beginIndex = l;
            this.map = m;
            // No element data is supplied here, only null. The locator set on the next line is
            // what identifies the collection the query will read.
            oracle.sql.ARRAY array = new ARRAY(ad, (Connection)oc, (object)null);
            array.setLocator(barr);
            oracle.jdbc.driver.OraclePreparedStatement preparedStatement;
            // Two base type codes select the row-object column SYS_NC_ROWINFO$ as the element
            // column; every other base type uses COLUMN_VALUE. In both forms column 1 is ROWNUM
            // and column 2 is the element, and findColumn relies on that layout.
            if ((ad.getBaseType() == 2002) || (ad.getBaseType() == 2008)) {
                // The descriptor's name is concatenated into the SQL text. For a type named N the
                // statement reads SELECT ROWNUM, SYS_NC_ROWINFO$ FROM TABLE( CAST(:1 AS N) ).
                preparedStatement = (global::oracle.jdbc.driver.OraclePreparedStatement)oc.prepareStatement(
                          new StringBuffer().append("SELECT ROWNUM, SYS_NC_ROWINFO$ FROM TABLE( CAST(:1 AS ").append(
                              ad.getName()).append(
                              ") )").toString());
            }
            else {
                preparedStatement = (global::oracle.jdbc.driver.OraclePreparedStatement)oc.prepareStatement(
                          new StringBuffer().append("SELECT ROWNUM, COLUMN_VALUE FROM TABLE( CAST(:1 AS ").append(
                              ad.getName()).append(
                              ") )").toString());
            }
            // Binds the locator-backed array to :1, which is the only placeholder in either query
            // form.
            preparedStatement.setArray(1, array);
            // Runs the query now, so the rows exist before the first next(). The result set that
            // executeQuery returns is not kept.
            preparedStatement.executeQuery();
            // Until this line the inherited statement field still holds the null given to the base
            // constructor. getStatement forwards to the base class, which sees the value stored
            // here.
            this.statement = (global::java.sql.Statement)preparedStatement;
        }
        
        /// <summary>
        /// Synchronized pass-through. getObject(int) calls this overload with the stored map, so
        /// both forms take this object's lock.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override object getObject(int a, Map b) {
            return base.getObject(a, b);
        }
        
        /// <summary>
        /// Reads the whole collection. beginIndex 0 disables the skip loop in next() and
        /// COUNT_UNLIMITED disables the row limit, so every row of the unnest query is returned.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
                    159, 186, 210
                })]
        [global::IKVM.Attributes.ThrowsAttribute("java.sql.SQLException")]
        public ArrayLocatorResultSet(OracleConnection oc, ArrayDescriptor ad, byte[] barr, 
                                     Map m) : 
                this(oc, ad, barr, 0L, global::oracle.jdbc.driver.ArrayLocatorResultSet.COUNT_UNLIMITED, 
                     m) {
        }
        
        /// <summary>
        /// Synchronized, so currentIndex and the base cursor advance together under this object's
        /// lock. Example with beginIndex 3 and count 2: the first call advances through rows 1 to 3
        /// and returns true on row 3 with currentIndex 3. The second call sees 3 &lt; 3 + 2 - 1 =
        /// 4, so it moves to row 4 and sets currentIndex to 4. The third call sees 4 &lt; 4 is
        /// false and returns false without touching the base cursor.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining | global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
                    77, 142, 142, 143, 104, 162, 194, 141, 137, 153, 143, 
                    201
                })]
        [global::IKVM.Attributes.ThrowsAttribute("java.sql.SQLException")]
        public override bool next() {
            // Skip phase. It is entered only while fewer than beginIndex rows have been consumed.
            // It ends on the beginIndex-th row and returns true there without checking count.
            if (this.currentIndex < this.beginIndex) {
                while (this.currentIndex < this.beginIndex) {
                    this.currentIndex++;
                    // The collection has fewer than beginIndex elements, so this reports the end.
                    // currentIndex was already incremented for the failed attempt, so it can equal
                    // beginIndex even though that row was never reached. For example, with
                    // beginIndex 3 and two elements it ends at 3, and a later call then skips this
                    // branch and goes to the window checks.
                    if (!base.next()) {
                        return false;
                    }
                }
                return true;
            }
            // No limit: after the skip, every call goes straight to the base cursor and
            // currentIndex is left unchanged.
            if (this.count == COUNT_UNLIMITED) {
                return base.next();
            }
            else if (this.currentIndex < this.beginIndex + this.count - 1L) {
                // Window branch. The bound beginIndex + count - 1 is the row number of the last
                // row in the window, because the skip phase already returned the row at
                // beginIndex. With beginIndex 0, where there is no skip phase, and count 2, the
                // bound is 1, so this branch advances only once.
                this.currentIndex++;
                return base.next();
            }
            else {
                // Past the window. Returns false without calling base.next, so the base cursor
                // stays on the last row of the window.
                return false;
            }
        }
        
        /// <summary>
        /// Routes through the two-argument form with the stored map, so a caller of the plain form
        /// still gets the type map supplied at construction. The column index is passed unchanged:
        /// 1 for ROWNUM, 2 for the element.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining | global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.LineNumberTable(165)]
        [global::IKVM.Attributes.ThrowsAttribute("java.sql.SQLException")]
        public override object getObject(int i) {
            return this.getObject(i, this.map);
        }
        
        /// <summary>
        /// Recognises only the two logical names, ignoring case, so index or INDEX gives 1 (ROWNUM)
        /// and Value gives 2 (the element). Any other string, including the SQL column names
        /// COLUMN_VALUE and SYS_NC_ROWINFO$, goes to the error path.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining | global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
                    127, 109, 98, 109, 130, 203
                })]
        [global::IKVM.Attributes.ThrowsAttribute("java.sql.SQLException")]
        public override int findColumn(string str) {
            if (String.instancehelper_equalsIgnoreCase(str, "index")) {
                return 1;
            }
            else if (String.instancehelper_equalsIgnoreCase(str, "value")) {
                return 2;
            }
            // Reports SQL error 6, naming get_column_index. The return after it is reached only if
            // that call returns normally.
            global::oracle.jdbc.driver.DatabaseError.throwSqlException(6, "get_column_index");
            return 0;
        }
        
        /// <summary>
        /// Closing is left to the base class, which sees the close_statement_on_close flag set in
        /// the constructor.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override void close() {
            base.close();
        }
        
        /// <summary>
        /// Reports on the most recent column read, and every getter below forwards to the base
        /// class.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override bool wasNull() {
            return base.wasNull();
        }
        
        /// <summary>
        /// The metadata is whatever the base class builds. The names index and value that
        /// findColumn accepts are not fed into it here.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override ResultSetMetaData getMetaData() {
            return base.getMetaData();
        }
        
        /// <summary>
        /// Forwards to the base class; the constructor stored the prepared unnest statement in the
        /// inherited statement field.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override Statement getStatement() {
            return base.getStatement();
        }
        
        /// <summary>
        /// The position checks from here through getRow are not synchronized, unlike next(). They
        /// answer from the base cursor and never consult currentIndex or beginIndex.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflection]
        public override bool isBeforeFirst() {
            return base.isBeforeFirst();
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override bool isAfterLast() {
            return base.isAfterLast();
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override bool isFirst() {
            return base.isFirst();
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override bool isLast() {
            return base.isLast();
        }
        
        /// <summary>
        /// Returns the base class's value with no adjustment for beginIndex.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflection]
        public override int getRow() {
            return base.getRow();
        }
        
        /// <summary>
        /// The typed getters from here to getCharacterStream are synchronized pass-throughs. Column
        /// 1 is ROWNUM, so the numeric getters suit it, while the element's type decides which
        /// getter fits column 2.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override string getString(int a) {
            return base.getString(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override bool getBoolean(int a) {
            return base.getBoolean(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override byte getByte(int a) {
            return base.getByte(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override short getShort(int a) {
            return base.getShort(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override int getInt(int a) {
            return base.getInt(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override long getLong(int a) {
            return base.getLong(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override float getFloat(int a) {
            return base.getFloat(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override double getDouble(int a) {
            return base.getDouble(a);
        }
        
        /// <summary>
        /// The scaled form forwards both arguments. The unscaled overload further down is not
        /// synchronized.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::java.math.BigDecimal getBigDecimal(int a, int b) {
            return base.getBigDecimal(a, b);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override byte[] getBytes(int a) {
            return base.getBytes(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::java.sql.Date getDate(int a) {
            return base.getDate(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::java.sql.Time getTime(int a) {
            return base.getTime(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::java.sql.Timestamp getTimestamp(int a) {
            return base.getTimestamp(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::java.io.InputStream getAsciiStream(int a) {
            return base.getAsciiStream(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::java.io.InputStream getUnicodeStream(int a) {
            return base.getUnicodeStream(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::java.io.InputStream getBinaryStream(int a) {
            return base.getBinaryStream(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::java.sql.ResultSet getCursor(int a) {
            return base.getCursor(a);
        }
        
        /// <summary>
        /// Does not use the stored type map; of the getters here, only getObject(int) applies it.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::oracle.sql.Datum getOracleObject(int a) {
            return base.getOracleObject(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::oracle.sql.ROWID getROWID(int a) {
            return base.getROWID(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::oracle.sql.NUMBER getNUMBER(int a) {
            return base.getNUMBER(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::oracle.sql.DATE getDATE(int a) {
            return base.getDATE(a);
        }
        
        /// <summary>
        /// Nested collection values come back from the base class unchanged. The row window in
        /// next() applies only to the outer rows.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::oracle.sql.ARRAY getARRAY(int a) {
            return base.getARRAY(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::oracle.sql.STRUCT getSTRUCT(int a) {
            return base.getSTRUCT(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::oracle.sql.OPAQUE getOPAQUE(int a) {
            return base.getOPAQUE(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::oracle.sql.REF getREF(int a) {
            return base.getREF(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::oracle.sql.CHAR getCHAR(int a) {
            return base.getCHAR(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::oracle.sql.RAW getRAW(int a) {
            return base.getRAW(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::oracle.sql.BLOB getBLOB(int a) {
            return base.getBLOB(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::oracle.sql.CLOB getCLOB(int a) {
            return base.getCLOB(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::oracle.sql.BFILE getBFILE(int a) {
            return base.getBFILE(a);
        }
        
        /// <summary>
        /// Mixed-case twin of getBFILE. It is forwarded separately because each one overrides its
        /// own base member.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::oracle.sql.BFILE getBfile(int a) {
            return base.getBfile(a);
        }
        
        /// <summary>
        /// The caller's factory is passed through, and the stored map plays no part.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::oracle.sql.CustomDatum getCustomDatum(int a, CustomDatumFactory b) {
            return base.getCustomDatum(a, b);
        }
        
        /// <summary>
        /// As with getCustomDatum, the caller's factory alone drives the conversion here.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::oracle.sql.ORAData getORAData(int a, ORADataFactory b) {
            return base.getORAData(a, b);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::java.sql.Ref getRef(int a) {
            return base.getRef(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::java.sql.Blob getBlob(int a) {
            return base.getBlob(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::java.sql.Clob getClob(int a) {
            return base.getClob(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::java.sql.Array getArray(int a) {
            return base.getArray(a);
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::java.io.Reader getCharacterStream(int a) {
            return base.getCharacterStream(a);
        }
        
        /// <summary>
        /// Many pass-throughs from here on lack the Synchronized option, so they do not take the
        /// lock that next() and the typed getters above hold.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflection]
        public override global::java.math.BigDecimal getBigDecimal(int a) {
            return base.getBigDecimal(a);
        }
        
        /// <summary>
        /// The Calendar-taking forms forward the calendar unchanged to the base class for its date
        /// and time conversion.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflection]
        public override global::java.sql.Date getDate(int a, Calendar b) {
            return base.getDate(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override global::java.sql.Time getTime(int a, Calendar b) {
            return base.getTime(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override global::java.sql.Timestamp getTimestamp(int a, Calendar b) {
            return base.getTimestamp(a, b);
        }
        
        /// <summary>
        /// The interval and timestamp getters that follow are unsynchronized pass-throughs.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflection]
        public override global::oracle.sql.INTERVALYM getINTERVALYM(int a) {
            return base.getINTERVALYM(a);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override global::oracle.sql.INTERVALDS getINTERVALDS(int a) {
            return base.getINTERVALDS(a);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override global::oracle.sql.TIMESTAMP getTIMESTAMP(int a) {
            return base.getTIMESTAMP(a);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override global::oracle.sql.TIMESTAMPTZ getTIMESTAMPTZ(int a) {
            return base.getTIMESTAMPTZ(a);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override global::oracle.sql.TIMESTAMPLTZ getTIMESTAMPLTZ(int a) {
            return base.getTIMESTAMPLTZ(a);
        }
        
        /// <summary>
        /// Synchronized again, like the earlier typed getters.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override global::java.net.URL getURL(int a) {
            return base.getURL(a);
        }
        
        /// <summary>
        /// Fetch hints go to the base class. They do not alter count, which limits rows only inside
        /// next().
        /// </summary>
        [global::IKVM.Attributes.HideFromReflection]
        public override void setFetchSize(int a) {
            base.setFetchSize(a);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override int getFetchSize() {
            return base.getFetchSize();
        }
        
        /// <summary>
        /// Synchronized pass-through; this class gives no cursor name of its own.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        [global::IKVM.Attributes.HideFromReflection]
        public override string getCursorName() {
            return base.getCursorName();
        }
        
        /// <summary>
        /// Forwarded, although the constructor already set close_statement_on_close directly.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflection]
        public override void closeStatementOnClose() {
            base.closeStatementOnClose();
        }
        
        /// <summary>
        /// The scrolling methods from here through previous move only the base cursor. currentIndex
        /// is neither reset nor updated, so a later next() still compares its old value against
        /// beginIndex and count.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflection]
        public override void beforeFirst() {
            base.beforeFirst();
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void afterLast() {
            base.afterLast();
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override bool first() {
            return base.first();
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override bool last() {
            return base.last();
        }
        
        /// <summary>
        /// Row numbers given here go to the base class unchanged and are not offset by beginIndex,
        /// and the same holds for the offset in relative.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflection]
        public override bool absolute(int a) {
            return base.absolute(a);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override bool relative(int a) {
            return base.relative(a);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override bool previous() {
            return base.previous();
        }
        
        /// <summary>
        /// The direction hint goes to the base class; next() here always moves forward.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflection]
        public override void setFetchDirection(int a) {
            base.setFetchDirection(a);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override int getFetchDirection() {
            return base.getFetchDirection();
        }
        
        /// <summary>
        /// Type and concurrency are those the base class reports; this class sets neither.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflection]
        public override int getType() {
            return base.getType();
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override int getConcurrency() {
            return base.getConcurrency();
        }
        
        /// <summary>
        /// Returns the warnings the base class holds; none are added in this class.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflection]
        public override global::java.sql.SQLWarning getWarnings() {
            return base.getWarnings();
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void clearWarnings() {
            base.clearWarnings();
        }
        
        /// <summary>
        /// The row-state checks are forwarded as is; this class keeps no per-row flags.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflection]
        public override bool rowUpdated() {
            return base.rowUpdated();
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override bool rowInserted() {
            return base.rowInserted();
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override bool rowDeleted() {
            return base.rowDeleted();
        }
        
        /// <summary>
        /// The update methods from here to updateArray forward the column index and value
        /// unchanged. Whether an update is accepted is up to the base class, and nothing in this
        /// class writes back through the collection locator.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateNull(int a) {
            base.updateNull(a);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateBoolean(int a, bool b) {
            base.updateBoolean(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateByte(int a, byte b) {
            base.updateByte(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateShort(int a, short b) {
            base.updateShort(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateInt(int a, int b) {
            base.updateInt(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateLong(int a, long b) {
            base.updateLong(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateFloat(int a, float b) {
            base.updateFloat(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateDouble(int a, double b) {
            base.updateDouble(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateBigDecimal(int a, global::java.math.BigDecimal b) {
            base.updateBigDecimal(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateString(int a, string b) {
            base.updateString(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateBytes(int a, byte[] b) {
            base.updateBytes(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateDate(int a, global::java.sql.Date b) {
            base.updateDate(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateTime(int a, global::java.sql.Time b) {
            base.updateTime(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateTimestamp(int a, global::java.sql.Timestamp b) {
            base.updateTimestamp(a, b);
        }
        
        /// <summary>
        /// The third argument is the stream length, and it is passed on unchanged.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateAsciiStream(int a, global::java.io.InputStream b, int c) {
            base.updateAsciiStream(a, b, c);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateBinaryStream(int a, global::java.io.InputStream b, int c) {
            base.updateBinaryStream(a, b, c);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateCharacterStream(int a, global::java.io.Reader b, int c) {
            base.updateCharacterStream(a, b, c);
        }
        
        /// <summary>
        /// The third argument is the scale or length for the value, and it is forwarded as is.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateObject(int a, object b, int c) {
            base.updateObject(a, b, c);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateObject(int a, object b) {
            base.updateObject(a, b);
        }
        
        /// <summary>
        /// The update methods for the driver's own value types that follow are plain pass-throughs.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateOracleObject(int a, global::oracle.sql.Datum b) {
            base.updateOracleObject(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateROWID(int a, global::oracle.sql.ROWID b) {
            base.updateROWID(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateNUMBER(int a, global::oracle.sql.NUMBER b) {
            base.updateNUMBER(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateDATE(int a, global::oracle.sql.DATE b) {
            base.updateDATE(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateARRAY(int a, global::oracle.sql.ARRAY b) {
            base.updateARRAY(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateSTRUCT(int a, global::oracle.sql.STRUCT b) {
            base.updateSTRUCT(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateOPAQUE(int a, global::oracle.sql.OPAQUE b) {
            base.updateOPAQUE(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateREF(int a, global::oracle.sql.REF b) {
            base.updateREF(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateCHAR(int a, global::oracle.sql.CHAR b) {
            base.updateCHAR(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateRAW(int a, global::oracle.sql.RAW b) {
            base.updateRAW(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateBLOB(int a, global::oracle.sql.BLOB b) {
            base.updateBLOB(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateCLOB(int a, global::oracle.sql.CLOB b) {
            base.updateCLOB(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateBFILE(int a, global::oracle.sql.BFILE b) {
            base.updateBFILE(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateINTERVALYM(int a, global::oracle.sql.INTERVALYM b) {
            base.updateINTERVALYM(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateINTERVALDS(int a, global::oracle.sql.INTERVALDS b) {
            base.updateINTERVALDS(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateTIMESTAMP(int a, global::oracle.sql.TIMESTAMP b) {
            base.updateTIMESTAMP(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateTIMESTAMPTZ(int a, global::oracle.sql.TIMESTAMPTZ b) {
            base.updateTIMESTAMPTZ(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateTIMESTAMPLTZ(int a, global::oracle.sql.TIMESTAMPLTZ b) {
            base.updateTIMESTAMPLTZ(a, b);
        }
        
        /// <summary>
        /// Mixed-case twin of updateBFILE, forwarded separately for the same reason as getBfile.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateBfile(int a, global::oracle.sql.BFILE b) {
            base.updateBfile(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateCustomDatum(int a, global::oracle.sql.CustomDatum b) {
            base.updateCustomDatum(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateORAData(int a, global::oracle.sql.ORAData b) {
            base.updateORAData(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateRef(int a, Ref b) {
            base.updateRef(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateBlob(int a, Blob b) {
            base.updateBlob(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateClob(int a, Clob b) {
            base.updateClob(a, b);
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateArray(int a, global::java.sql.Array b) {
            base.updateArray(a, b);
        }
        
        /// <summary>
        /// The row-changing operations from here through moveToCurrentRow are forwarded without
        /// touching currentIndex, so they do not affect the window that next() enforces.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflection]
        public override void insertRow() {
            base.insertRow();
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void updateRow() {
            base.updateRow();
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void deleteRow() {
            base.deleteRow();
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void refreshRow() {
            base.refreshRow();
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void cancelRowUpdates() {
            base.cancelRowUpdates();
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void moveToInsertRow() {
            base.moveToInsertRow();
        }
        
        [global::IKVM.Attributes.HideFromReflection]
        public override void moveToCurrentRow() {
            base.moveToCurrentRow();
        }
        
        /// <summary>
        /// The base class holds the auto-refetch setting; this class keeps no copy of it.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflection]
        public override void setAutoRefetch(bool a) {
            base.setAutoRefetch(a);
        }
        
        /// <summary>
        /// Returns the base class's setting unchanged.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflection]
        public override bool getAutoRefetch() {
            return base.getAutoRefetch();
        }
    }
}
