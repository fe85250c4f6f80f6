/*
 * Defines an abstract result-set base class that meets the JDBC ResultSet contract and the Oracle
 * result-set interfaces, while subclasses do almost all of the real work. Nearly every column
 * reader and updater comes in two forms. The index form is abstract. The name form resolves the
 * label with findColumn and forwards to the index form, so a subclass that implements lookup and
 * the index methods gets the name methods without extra code. The datetime and interval getters
 * are the only concrete index-based readers, and they raise a SQL exception unless a subclass
 * overrides them. Dispose forwards to close, and the class declares no instance fields.
 */
using System;

namespace oracle.jdbc.driver {
	/// <summary>
	/// The attribute tells IKVM that, seen from Java, this class implements the internal
	/// OracleResultSet interface, which the C# base list also names. The class is abstract, so only
	/// subclasses are created, and each one must supply findColumn and every index-based member
	/// marked abstract below.
	/// </summary>
	[global::IKVM.Attributes.Implements(new string[] {
		"oracle.jdbc.internal.OracleResultSet"})]
	public abstract class OracleResultSet : global::java.lang.Object, global::java.sql.ResultSet, global::java.sql.Wrapper, global::java.lang.AutoCloseable, global::oracle.jdbc.OracleResultSet, global::oracle.jdbc.@internal.OracleResultSet {
		// The constructor is empty because this class has no instance fields; subclasses hold all
		// cursor, row and column state.
		public OracleResultSet() {
		}
		
		// By default this raises a SQL exception with error code 23 through DatabaseError and
		// reads nothing, so a subclass that supports this type must override it. The null return
		// exists only because the compiler cannot tell whether throwSqlException returns; if it
		// ever did return, the caller would get null.
		public virtual global::oracle.sql.TIMESTAMP getTIMESTAMP(int i) {
			DatabaseError.throwSqlException(23);
			return null;
		}
		
		// This has the same default as getTIMESTAMP(int). The name form below reaches it through
		// findColumn, so one override here covers both the index and the label access paths.
		public virtual global::oracle.sql.TIMESTAMPTZ getTIMESTAMPTZ(int i) {
			DatabaseError.throwSqlException(23);
			return null;
		}
		
		// The index argument is never read before the exception, so a valid column and an
		// out-of-range column produce the same error here. Any range check belongs in the
		// override.
		public virtual global::oracle.sql.TIMESTAMPLTZ getTIMESTAMPLTZ(int i) {
			DatabaseError.throwSqlException(23);
			return null;
		}
		
		// The year-month interval default is the same: error code 23 until a subclass replaces it.
		public virtual global::oracle.sql.INTERVALYM getINTERVALYM(int i) {
			DatabaseError.throwSqlException(23);
			return null;
		}
		
		// The day-second interval default also throws error code 23. It is the last of the five
		// concrete readers that fail by default.
		public virtual global::oracle.sql.INTERVALDS getINTERVALDS(int i) {
			DatabaseError.throwSqlException(23);
			return null;
		}
		
		// findColumn maps the label to an index, and this forwards to getTIMESTAMP(int). If
		// findColumn throws for an unknown label, the getter never runs. If it succeeds, the base
		// getter still throws error 23, so a name lookup alone never returns data from this class.
		public virtual global::oracle.sql.TIMESTAMP getTIMESTAMP(string str) {
			return getTIMESTAMP(findColumn(str));
		}
		
		public virtual global::oracle.sql.TIMESTAMPTZ getTIMESTAMPTZ(string str) {
			return getTIMESTAMPTZ(findColumn(str));
		}
		
		public virtual global::oracle.sql.TIMESTAMPLTZ getTIMESTAMPLTZ(string str) {
			return getTIMESTAMPLTZ(findColumn(str));
		}
		
		public virtual global::oracle.sql.INTERVALYM getINTERVALYM(string str) {
			return getINTERVALYM(findColumn(str));
		}
		
		public virtual global::oracle.sql.INTERVALDS getINTERVALDS(string str) {
			return getINTERVALDS(findColumn(str));
		}
		
		// Returns 0 unless an internal subclass overrides it. No member of this class calls it, so
		// the name-based methods never add it to the index returned by findColumn.
		internal virtual int getFirstUserColumnIndex() {
			return 0;
		}
		
		// Every concrete name-based overload in this class depends on this method. Its result goes
		// unchanged to the index methods, so it must use the same numbering base as the subclass's
		// index methods. A wrong mapping would read or write the wrong column in every name-based
		// call at once.
		public abstract int findColumn(string str);
		
		// Reads a column that holds a nested cursor and returns it as a ResultSet. The label form
		// below only adds name resolution.
		public abstract global::java.sql.ResultSet getCursor(int i);
		
		public virtual global::java.sql.ResultSet getCursor(string str) {
			return getCursor(findColumn(str));
		}
		
		public abstract global::oracle.sql.ROWID getROWID(int i);
		
		public virtual global::oracle.sql.ROWID getROWID(string str) {
			return getROWID(findColumn(str));
		}
		
		public abstract global::oracle.sql.NUMBER getNUMBER(int i);
		
		public virtual global::oracle.sql.NUMBER getNUMBER(string str) {
			return getNUMBER(findColumn(str));
		}
		
		public abstract global::oracle.sql.DATE getDATE(int i);
		
		public virtual global::oracle.sql.DATE getDATE(string str) {
			return getDATE(findColumn(str));
		}
		
		public abstract global::oracle.sql.Datum getOracleObject(int i);
		
		public virtual global::oracle.sql.Datum getOracleObject(string str) {
			return getOracleObject(findColumn(str));
		}
		
		public abstract global::oracle.sql.ARRAY getARRAY(int i);
		
		public virtual global::oracle.sql.ARRAY getARRAY(string str) {
			return getARRAY(findColumn(str));
		}
		
		public abstract global::oracle.sql.STRUCT getSTRUCT(int i);
		
		public virtual global::oracle.sql.STRUCT getSTRUCT(string str) {
			return getSTRUCT(findColumn(str));
		}
		
		public abstract global::oracle.sql.OPAQUE getOPAQUE(int i);
		
		public virtual global::oracle.sql.OPAQUE getOPAQUE(string str) {
			return getOPAQUE(findColumn(str));
		}
		
		public abstract global::oracle.sql.REF getREF(int i);
		
		public virtual global::oracle.sql.REF getREF(string str) {
			return getREF(findColumn(str));
		}
		
		public abstract global::oracle.sql.CHAR getCHAR(int i);
		
		public virtual global::oracle.sql.CHAR getCHAR(string str) {
			return getCHAR(findColumn(str));
		}
		
		public abstract global::oracle.sql.RAW getRAW(int i);
		
		public virtual global::oracle.sql.RAW getRAW(string str) {
			return getRAW(findColumn(str));
		}
		
		public abstract global::oracle.sql.BLOB getBLOB(int i);
		
		public virtual global::oracle.sql.BLOB getBLOB(string str) {
			return getBLOB(findColumn(str));
		}
		
		public abstract global::oracle.sql.CLOB getCLOB(int i);
		
		public virtual global::oracle.sql.CLOB getCLOB(string str) {
			return getCLOB(findColumn(str));
		}
		
		public abstract global::oracle.sql.BFILE getBFILE(int i);
		
		public virtual global::oracle.sql.BFILE getBFILE(string str) {
			return getBFILE(findColumn(str));
		}
		
		// getBfile and getBFILE are separate abstract methods with the same return type. Each name
		// form forwards only to its own index form, so overriding one leaves the other unchanged.
		public abstract global::oracle.sql.BFILE getBfile(int i);
		
		public virtual global::oracle.sql.BFILE getBfile(string str) {
			return getBfile(findColumn(str));
		}
		
		// The Obsolete attribute makes callers compile with a warning, but subclasses must still
		// implement this member. The name form passes the factory through without checking it.
		[global::System.Obsolete]
		public abstract global::oracle.sql.CustomDatum getCustomDatum(int i, global::oracle.sql.CustomDatumFactory cdf);
		
		[global::System.Obsolete]
		public virtual global::oracle.sql.CustomDatum getCustomDatum(string str, global::oracle.sql.CustomDatumFactory cdf) {
			return getCustomDatum(findColumn(str), cdf);
		}
		
		// The name form passes oradf through exactly as given, including null. Any check on the
		// factory happens in the index override.
		public abstract global::oracle.sql.ORAData getORAData(int i, global::oracle.sql.ORADataFactory oradf);
		
		public virtual global::oracle.sql.ORAData getORAData(string str, global::oracle.sql.ORADataFactory oradf) {
			return getORAData(findColumn(str), oradf);
		}
		
		// The updaters mirror the getters: the index form is abstract, and the name form resolves
		// the label and forwards. Nothing here buffers values or checks whether the result set is
		// updatable, so CONCUR_UPDATABLE rules rest entirely with the subclass.
		public abstract void updateROWID(int i, global::oracle.sql.ROWID rowid);
		
		public virtual void updateROWID(string str, global::oracle.sql.ROWID rowid) {
			updateROWID(findColumn(str), rowid);
		}
		
		public abstract void updateNUMBER(int i, global::oracle.sql.NUMBER number);
		
		public virtual void updateNUMBER(string str, global::oracle.sql.NUMBER number) {
			updateNUMBER(findColumn(str), number);
		}
		
		public abstract void updateDATE(int i, global::oracle.sql.DATE date);
		
		public virtual void updateDATE(string str, global::oracle.sql.DATE date) {
			updateDATE(findColumn(str), date);
		}
		
		// This accepts any Datum. The actual column type conversion happens in the subclass, not
		// in this forwarding pair.
		public abstract void updateOracleObject(int i, global::oracle.sql.Datum d);
		
		public virtual void updateOracleObject(string str, global::oracle.sql.Datum d) {
			updateOracleObject(findColumn(str), d);
		}
		
		public abstract void updateARRAY(int i, global::oracle.sql.ARRAY array);
		
		public virtual void updateARRAY(string str, global::oracle.sql.ARRAY array) {
			updateARRAY(findColumn(str), array);
		}
		
		public abstract void updateSTRUCT(int i, global::oracle.sql.STRUCT @struct);
		
		public virtual void updateSTRUCT(string str, global::oracle.sql.STRUCT @struct) {
			updateSTRUCT(findColumn(str), @struct);
		}
		
		public abstract void updateOPAQUE(int i, global::oracle.sql.OPAQUE opaque);
		
		public virtual void updateOPAQUE(string str, global::oracle.sql.OPAQUE opaque) {
			updateOPAQUE(findColumn(str), opaque);
		}
		
		public abstract void updateREF(int i, global::oracle.sql.REF @ref);
		
		public virtual void updateREF(string str, global::oracle.sql.REF @ref) {
			updateREF(findColumn(str), @ref);
		}
		
		public abstract void updateCHAR(int i, global::oracle.sql.CHAR @char);
		
		public virtual void updateCHAR(string str, global::oracle.sql.CHAR @char) {
			updateCHAR(findColumn(str), @char);
		}
		
		public abstract void updateRAW(int i, global::oracle.sql.RAW raw);
		
		public virtual void updateRAW(string str, global::oracle.sql.RAW raw) {
			updateRAW(findColumn(str), raw);
		}
		
		public abstract void updateBLOB(int i, global::oracle.sql.BLOB blob);
		
		public virtual void updateBLOB(string str, global::oracle.sql.BLOB blob) {
			updateBLOB(findColumn(str), blob);
		}
		
		public abstract void updateCLOB(int i, global::oracle.sql.CLOB clob);
		
		public virtual void updateCLOB(string str, global::oracle.sql.CLOB clob) {
			updateCLOB(findColumn(str), clob);
		}
		
		public abstract void updateBFILE(int i, global::oracle.sql.BFILE bfile);
		
		public virtual void updateBFILE(string str, global::oracle.sql.BFILE bfile) {
			updateBFILE(findColumn(str), bfile);
		}
		
		// updateBfile and updateBFILE are independent in the same way as the getter pair; each
		// name form reaches only its own index form.
		public abstract void updateBfile(int i, global::oracle.sql.BFILE bfile);
		
		public virtual void updateBfile(string str, global::oracle.sql.BFILE bfile) {
			updateBfile(findColumn(str), bfile);
		}
		
		[global::System.Obsolete]
		public abstract void updateCustomDatum(int i, global::oracle.sql.CustomDatum cd);
		
		[global::System.Obsolete]
		public virtual void updateCustomDatum(string str, global::oracle.sql.CustomDatum cd) {
			updateCustomDatum(findColumn(str), cd);
		}
		
		public abstract void updateORAData(int i, global::oracle.sql.ORAData orad);
		
		public virtual void updateORAData(string str, global::oracle.sql.ORAData orad) {
			updateORAData(findColumn(str), orad);
		}
		
		// The JDBC-typed updaters (Ref, Blob, Clob, Array) sit next to the Oracle-typed ones such
		// as updateREF and updateBLOB. Each name form forwards only to the index method with the
		// same name, never across the two families.
		public abstract void updateRef(int i, global::java.sql.Ref r);
		
		public virtual void updateRef(string str, global::java.sql.Ref r) {
			updateRef(findColumn(str), r);
		}
		
		public abstract void updateBlob(int i, global::java.sql.Blob b);
		
		public virtual void updateBlob(string str, global::java.sql.Blob b) {
			updateBlob(findColumn(str), b);
		}
		
		public abstract void updateClob(int i, global::java.sql.Clob c);
		
		public virtual void updateClob(string str, global::java.sql.Clob c) {
			updateClob(findColumn(str), c);
		}
		
		public abstract void updateArray(int i, global::java.sql.Array a);
		
		public virtual void updateArray(string str, global::java.sql.Array a) {
			updateArray(findColumn(str), a);
		}
		
		// This reads without a type map. The two-argument overload further down takes a Map and
		// forwards separately.
		public abstract object getObject(int i);
		
		public virtual object getObject(string str) {
			return getObject(findColumn(str));
		}
		
		public abstract string getString(int i);
		
		public virtual string getString(string str) {
			return getString(findColumn(str));
		}
		
		public abstract bool getBoolean(int i);
		
		public virtual bool getBoolean(string str) {
			return getBoolean(findColumn(str));
		}
		
		public abstract byte getByte(int i);
		
		public virtual byte getByte(string str) {
			return getByte(findColumn(str));
		}
		
		public abstract short getShort(int i);
		
		public virtual short getShort(string str) {
			return getShort(findColumn(str));
		}
		
		public abstract int getInt(int i);
		
		public virtual int getInt(string str) {
			return getInt(findColumn(str));
		}
		
		public abstract long getLong(int i);
		
		public virtual long getLong(string str) {
			return getLong(findColumn(str));
		}
		
		public abstract float getFloat(int i);
		
		public virtual float getFloat(string str) {
			return getFloat(findColumn(str));
		}
		
		public abstract double getDouble(int i);
		
		public virtual double getDouble(string str) {
			return getDouble(findColumn(str));
		}
		
		public abstract global::java.math.BigDecimal getBigDecimal(int i);
		
		// The second int is a scale, passed through unchanged to the two-int getBigDecimal
		// declared near the end, not to the single-argument getBigDecimal(int).
		public virtual global::java.math.BigDecimal getBigDecimal(string str, int i) {
			return getBigDecimal(findColumn(str), i);
		}
		
		public abstract byte[] getBytes(int i);
		
		public virtual byte[] getBytes(string str) {
			return getBytes(findColumn(str));
		}
		
		public abstract global::java.sql.Date getDate(int i);
		
		public virtual global::java.sql.Date getDate(string str) {
			return getDate(findColumn(str));
		}
		
		public abstract global::java.sql.Time getTime(int i);
		
		public virtual global::java.sql.Time getTime(string str) {
			return getTime(findColumn(str));
		}
		
		public abstract global::java.sql.Timestamp getTimestamp(int i);
		
		public virtual global::java.sql.Timestamp getTimestamp(string str) {
			return getTimestamp(findColumn(str));
		}
		
		public abstract global::java.io.InputStream getAsciiStream(int i);
		
		public virtual global::java.io.InputStream getAsciiStream(string str) {
			return getAsciiStream(findColumn(str));
		}
		
		public abstract global::java.io.InputStream getUnicodeStream(int i);
		
		public virtual global::java.io.InputStream getUnicodeStream(string str) {
			return getUnicodeStream(findColumn(str));
		}
		
		public abstract global::java.io.InputStream getBinaryStream(int i);
		
		public virtual global::java.io.InputStream getBinaryStream(string str) {
			return getBinaryStream(findColumn(str));
		}
		
		public abstract object getObject(int i, global::java.util.Map m);
		
		public virtual object getObject(string str, global::java.util.Map m) {
			return getObject(findColumn(str), m);
		}
		
		public abstract global::java.sql.Ref getRef(int i);
		
		public virtual global::java.sql.Ref getRef(string str) {
			return getRef(findColumn(str));
		}
		
		public abstract global::java.sql.Blob getBlob(int i);
		
		public virtual global::java.sql.Blob getBlob(string str) {
			return getBlob(findColumn(str));
		}
		
		public abstract global::java.sql.Clob getClob(int i);
		
		public virtual global::java.sql.Clob getClob(string str) {
			return getClob(findColumn(str));
		}
		
		public abstract global::java.io.Reader getCharacterStream(int i);
		
		public virtual global::java.io.Reader getCharacterStream(string str) {
			return getCharacterStream(findColumn(str));
		}
		
		// Resolves the label and calls the Oracle-typed getARRAY(int), not getArray(int), then
		// returns the ARRAY as java.sql.Array. A subclass that overrides only getArray(int) does
		// not change what this name form returns.
		public virtual global::java.sql.Array getArray(string str) {
			return getARRAY(findColumn(str));
		}
		
		// The Calendar-taking date, time and timestamp forms are abstract like the rest. Their
		// name forms pass the Calendar through unchanged, so any time-zone handling belongs to the
		// subclass.
		public abstract global::java.sql.Date getDate(int i, global::java.util.Calendar c);
		
		// With no scale, this forwards to the one-argument getBigDecimal(int), unlike the
		// two-argument name form above.
		public virtual global::java.math.BigDecimal getBigDecimal(string str) {
			return getBigDecimal(findColumn(str));
		}
		
		public virtual global::java.sql.Date getDate(string str, global::java.util.Calendar c) {
			return getDate(findColumn(str), c);
		}
		
		public abstract global::java.sql.Time getTime(int i, global::java.util.Calendar c);
		
		public virtual global::java.sql.Time getTime(string str, global::java.util.Calendar c) {
			return getTime(findColumn(str), c);
		}
		
		public abstract global::java.sql.Timestamp getTimestamp(int i, global::java.util.Calendar c);
		
		public virtual global::java.sql.Timestamp getTimestamp(string str, global::java.util.Calendar c) {
			return getTimestamp(findColumn(str), c);
		}
		
		// updateNull takes only the column. Whether the column accepts null is decided by the
		// subclass or the database, not here.
		public abstract void updateNull(int i);
		
		public virtual void updateNull(string str) {
			updateNull(findColumn(str));
		}
		
		public abstract void updateBoolean(int i, bool b);
		
		public virtual void updateBoolean(string str, bool b) {
			updateBoolean(findColumn(str), b);
		}
		
		public abstract void updateByte(int i, byte b);
		
		public virtual void updateByte(string str, byte b) {
			updateByte(findColumn(str), b);
		}
		
		public abstract void updateShort(int i, short s);
		
		public virtual void updateShort(string str, short s) {
			updateShort(findColumn(str), s);
		}
		
		// i1 is the column and i2 is the value. For example, updateInt("AGE", 42) calls
		// findColumn("AGE"); if that returns 3, the result is updateInt(3, 42).
		public abstract void updateInt(int i1, int i2);
		
		public virtual void updateInt(string str, int i) {
			updateInt(findColumn(str), i);
		}
		
		public abstract void updateLong(int i, long l);
		
		public virtual void updateLong(string str, long l) {
			updateLong(findColumn(str), l);
		}
		
		public abstract void updateFloat(int i, float f);
		
		public virtual void updateFloat(string str, float f) {
			updateFloat(findColumn(str), f);
		}
		
		public abstract void updateDouble(int i, double d);
		
		public virtual void updateDouble(string str, double d) {
			updateDouble(findColumn(str), d);
		}
		
		public abstract void updateBigDecimal(int i, global::java.math.BigDecimal bd);
		
		public virtual void updateBigDecimal(string str, global::java.math.BigDecimal bd) {
			updateBigDecimal(findColumn(str), bd);
		}
		
		public abstract void updateString(int i, string str);
		
		// str1 is the column label and str2 is the new value. Swapping them would look up the
		// value as a label and either fail or update the wrong column.
		public virtual void updateString(string str1, string str2) {
			updateString(findColumn(str1), str2);
		}
		
		public abstract void updateBytes(int i, byte[] barr);
		
		public virtual void updateBytes(string str, byte[] barr) {
			updateBytes(findColumn(str), barr);
		}
		
		public abstract void updateDate(int i, global::java.sql.Date d);
		
		public virtual void updateDate(string str, global::java.sql.Date d) {
			updateDate(findColumn(str), d);
		}
		
		public abstract void updateTime(int i, global::java.sql.Time t);
		
		public virtual void updateTime(string str, global::java.sql.Time t) {
			updateTime(findColumn(str), t);
		}
		
		public abstract void updateTimestamp(int i, global::java.sql.Timestamp t);
		
		public virtual void updateTimestamp(string str, global::java.sql.Timestamp t) {
			updateTimestamp(findColumn(str), t);
		}
		
		// The last int is the stream length. Overloads taking a long length, or no length, appear
		// further down as separate abstract methods.
		public abstract void updateAsciiStream(int i1, global::java.io.InputStream @is, int i2);
		
		public virtual void updateAsciiStream(string str, global::java.io.InputStream @is, int i) {
			updateAsciiStream(findColumn(str), @is, i);
		}
		
		public abstract void updateBinaryStream(int i1, global::java.io.InputStream @is, int i2);
		
		public virtual void updateBinaryStream(string str, global::java.io.InputStream @is, int i) {
			updateBinaryStream(findColumn(str), @is, i);
		}
		
		public abstract void updateCharacterStream(int i1, global::java.io.Reader r, int i2);
		
		public virtual void updateCharacterStream(string str, global::java.io.Reader r, int i) {
			updateCharacterStream(findColumn(str), r, i);
		}
		
		// The trailing int passes through unchanged; under the JDBC contract it is the scale for
		// numeric values.
		public abstract void updateObject(int i1, object obj, int i2);
		
		public virtual void updateObject(string str, object obj, int i) {
			updateObject(findColumn(str), obj, i);
		}
		
		// The two-argument updateObject has no scale. It is a separate abstract method, so a
		// subclass must implement both overloads.
		public abstract void updateObject(int i, object obj);
		
		public virtual void updateObject(string str, object obj) {
			updateObject(findColumn(str), obj);
		}
		
		public abstract global::java.net.URL getURL(int i);
		
		public virtual global::java.net.URL getURL(string str) {
			return getURL(findColumn(str));
		}
		
		// This has no parameters and is abstract. Nothing in this class calls it, so neither close
		// nor Dispose invokes it.
		public abstract void closeStatementOnClose();
		
		public abstract void updateINTERVALYM(int i, global::oracle.sql.INTERVALYM intervalym);
		
		public abstract void updateINTERVALDS(int i, global::oracle.sql.INTERVALDS intervalds);
		
		public abstract void updateTIMESTAMP(int i, global::oracle.sql.TIMESTAMP timestamp);
		
		public abstract void updateTIMESTAMPTZ(int i, global::oracle.sql.TIMESTAMPTZ timestamptz);
		
		public abstract void updateTIMESTAMPLTZ(int i, global::oracle.sql.TIMESTAMPLTZ timestampltz);
		
		// The auto-refetch setting lives entirely in the subclass; this class stores no flag
		// behind setAutoRefetch and getAutoRefetch.
		public abstract void setAutoRefetch(bool b);
		
		public abstract bool getAutoRefetch();
		
		public abstract global::java.sql.SQLWarning getWarnings();
		
		public abstract void clearWarnings();
		
		public abstract string getCursorName();
		
		public abstract global::java.sql.ResultSetMetaData getMetaData();
		
		// Navigation is abstract and this class tracks no row position, so next, isFirst, getRow,
		// absolute and the rest all rely on the subclass's cursor state.
		public abstract bool next();
		
		public abstract void close();
		
		public abstract bool wasNull();
		
		// The two-int getBigDecimal is the target of getBigDecimal(string, int) above; the second
		// int is the scale.
		public abstract global::java.math.BigDecimal getBigDecimal(int i1, int i2);
		
		// getArray(string) does not use this method, because it goes through getARRAY instead.
		public abstract global::java.sql.Array getArray(int i);
		
		public abstract bool isBeforeFirst();
		
		public abstract bool isAfterLast();
		
		public abstract bool isFirst();
		
		public abstract bool isLast();
		
		public abstract void beforeFirst();

		public abstract void afterLast();
		
		public abstract bool first();
		
		public abstract bool last();

		public abstract int getRow();

		// absolute and relative take signed row numbers. Under JDBC, a negative absolute position
		// counts back from the last row, and these methods return whether the cursor lands on a
		// row.
		public abstract bool absolute(int i);
		
		public abstract bool relative(int i);
		
		public abstract bool previous();
		
		// This should receive one of the FETCH_ constants declared below. No value is checked
		// here.
		public abstract void setFetchDirection(int i);
		
		public abstract int getFetchDirection();
		
		public abstract void setFetchSize(int i);
		
		public abstract int getFetchSize();
		
		public abstract int getType();
		
		public abstract int getConcurrency();
		
		// The row-editing operations (insert, update, delete, refresh, and moving to or from the
		// insert row) are abstract. No pending row state is kept here.
		public abstract void insertRow();
		
		public abstract void updateRow();
		
		public abstract void deleteRow();
		
		public abstract void refreshRow();
		
		public abstract void moveToInsertRow();
		
		public abstract void cancelRowUpdates();
		
		public abstract void moveToCurrentRow();
		
		public abstract global::java.sql.Statement getStatement();
		
		public abstract bool rowUpdated();
		
		public abstract bool rowInserted();
		
		public abstract bool rowDeleted();
		
		// The explicit IDisposable implementation lets C# using blocks close the result set. It is
		// reachable only through an IDisposable reference, and HideFromJava keeps it out of the
		// Java view. Any exception from close propagates out of Dispose.
		[global::IKVM.Attributes.HideFromJava]
		void global::System.IDisposable.Dispose() {
			close();
		}
		
		// From here on, members carry HideFromReflection and every overload is abstract, including
		// the label forms. A subclass must implement getRowId(string), getNString(string) and the
		// others itself, calling findColumn if it wants the same lookup.
		[global::IKVM.Attributes.HideFromReflection]
		public abstract object unwrap(global::java.lang.Class p0);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract bool isWrapperFor(global::java.lang.Class p0);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract global::java.sql.RowId getRowId(int p0);
		
		// Unlike getROWID(string) above, this label form is not routed through findColumn in this
		// class.
		[global::IKVM.Attributes.HideFromReflection]
		public abstract global::java.sql.RowId getRowId(string p0);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateRowId(int p0, global::java.sql.RowId p1);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateRowId(string p0, global::java.sql.RowId p1);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract int getHoldability();
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract bool isClosed();
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateNString(int p0, string p1);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateNString(string p0, string p1);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateNClob(int p0, global::java.sql.NClob p1);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateNClob(string p0, global::java.sql.NClob p1);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract global::java.sql.NClob getNClob(int p0);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract global::java.sql.NClob getNClob(string p0);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract global::java.sql.SQLXML getSQLXML(int p0);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract global::java.sql.SQLXML getSQLXML(string p0);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateSQLXML(int p0, global::java.sql.SQLXML p1);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateSQLXML(string p0, global::java.sql.SQLXML p1);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract string getNString(int p0);

		[global::IKVM.Attributes.HideFromReflection]
		public abstract string getNString(string p0);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract global::java.io.Reader getNCharacterStream(int p0);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract global::java.io.Reader getNCharacterStream(string p0);
		
		// Overload resolution picks by the length's type. updateAsciiStream(1, s, 100) binds to
		// the int-length version, while 100L binds to this long-length family, which a subclass
		// may implement differently.
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateNCharacterStream(int p0, global::java.io.Reader p1, long p2);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateNCharacterStream(string p0, global::java.io.Reader p1, long p2);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateAsciiStream(int p0, global::java.io.InputStream p1, long p2);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateBinaryStream(int p0, global::java.io.InputStream p1, long p2);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateCharacterStream(int p0, global::java.io.Reader p1, long p2);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateAsciiStream(string p0, global::java.io.InputStream p1, long p2);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateBinaryStream(string p0, global::java.io.InputStream p1, long p2);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateCharacterStream(string p0, global::java.io.Reader p1, long p2);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateBlob(int p0, global::java.io.InputStream p1, long p2);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateBlob(string p0, global::java.io.InputStream p1, long p2);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateClob(int p0, global::java.io.Reader p1, long p2);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateClob(string p0, global::java.io.Reader p1, long p2);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateNClob(int p0, global::java.io.Reader p1, long p2);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateNClob(string p0, global::java.io.Reader p1, long p2);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateNCharacterStream(int p0, global::java.io.Reader p1);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateNCharacterStream(string p0, global::java.io.Reader p1);
		
		// The no-length stream updaters form a third overload family. Each one is abstract and
		// independent of the int and long length forms.
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateAsciiStream(int p0, global::java.io.InputStream p1);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateBinaryStream(int p0, global::java.io.InputStream p1);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateCharacterStream(int p0, global::java.io.Reader p1);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateAsciiStream(string p0, global::java.io.InputStream p1);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateBinaryStream(string p0, global::java.io.InputStream p1);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateCharacterStream(string p0, global::java.io.Reader p1);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateBlob(int p0, global::java.io.InputStream p1);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateBlob(string p0, global::java.io.InputStream p1);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateClob(int p0, global::java.io.Reader p1);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateClob(string p0, global::java.io.Reader p1);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateNClob(int p0, global::java.io.Reader p1);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract void updateNClob(string p0, global::java.io.Reader p1);
		
		// Typed retrieval by Class is abstract. Neither the index nor the label form is routed
		// through the other methods here.
		[global::IKVM.Attributes.HideFromReflection]
		public abstract object getObject(int p0, global::java.lang.Class p1);
		
		[global::IKVM.Attributes.HideFromReflection]
		public abstract object getObject(string p0, global::java.lang.Class p1);
		
		// DEBUG is a const false, so any check against it is fixed at compile time.
		internal const bool DEBUG = false;
		
		// The FETCH_ values 1000 to 1002 match the java.sql.ResultSet fetch-direction constants
		// used with setFetchDirection and getFetchDirection.
		public const int FETCH_FORWARD = 1000;
		
		public const int FETCH_REVERSE = 1001;
		
		public const int FETCH_UNKNOWN = 1002;
		
		// The TYPE_ values 1003 to 1005 are the scroll types that getType reports.
		public const int TYPE_FORWARD_ONLY = 1003;
		
		public const int TYPE_SCROLL_INSENSITIVE = 1004;
		
		public const int TYPE_SCROLL_SENSITIVE = 1005;
		
		// CONCUR_READ_ONLY and CONCUR_UPDATABLE are the values that getConcurrency reports. No
		// constant here takes 1006.
		public const int CONCUR_READ_ONLY = 1007;
		
		public const int CONCUR_UPDATABLE = 1008;
		
		// TRACE and PRIVATE_TRACE are const false, so they fix any check against them at compile
		// time.
		public const bool TRACE = false;
		
		public const bool PRIVATE_TRACE = false;
		
		// C# copies const string values into callers when they compile, so code in other
		// assemblies keeps the old text until it is rebuilt.
		public const string BUILD_DATE = "Sat_Feb__2_11:39:36_PST_2008";
		
		// ModifiersAttribute shows the field to Java as private static final. It starts as null
		// and no member of this class reads it.
		[global::IKVM.Attributes.ModifiersAttribute(global::IKVM.Attributes.Modifiers.Private | global::IKVM.Attributes.Modifiers.Static | global::IKVM.Attributes.Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
	}

}
