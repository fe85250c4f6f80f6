/*
 * Declares Java-facing JDBC contracts for an Oracle driver as .NET interfaces. They cover a result
 * set with Oracle-typed getters and updaters, its metadata and cache, statements, savepoints,
 * close callbacks, client-data storage, and an internal connection with character-set,
 * descriptor-cache and pooling hooks. No member has a body, so all behaviour lives in implementing
 * classes. The types connect through their signatures: OracleStatement.setResultSetCache accepts
 * the OracleResultSetCache that ScrollRsetStatement.getResultSetCache returns, StructMetaData
 * builds on OracleResultSetMetaData, and the internal OracleConnection returns its public
 * counterpart through getWrapper. Constants are declared twice, once on the interface and once in
 * a nested __Fields class, and both copies must hold equal values.
 */
namespace oracle.jdbc
{
	/// <summary>
	/// The Implements attribute lists the Java interface names this type answers to, here
	/// java.sql.ResultSet, which is also one of the .NET base interfaces below.
	/// </summary>
	[global::IKVM.Attributes.Implements(new string[] { "java.sql.ResultSet" })]
	public interface OracleResultSet : global::java.sql.ResultSet, global::java.sql.Wrapper, global::java.lang.AutoCloseable
	{
		// Matches java.sql.ResultSet.HOLD_CURSORS_OVER_COMMIT (1), and CLOSE_CURSORS_AT_COMMIT
		// below matches the standard value 2, so these two holdability values stay distinct and
		// line up with the JDBC ones.
		public const int HOLD_CURSORS_OVER_COMMIT = 1;

		public const int CLOSE_CURSORS_AT_COMMIT = 2;

		// The Throws attribute records java.sql.SQLException as the checked exception Java callers
		// see. C# does not enforce it, so .NET callers get no compile-time prompt to handle it.
		// Every getter and updater in this interface carries the same attribute.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.ARRAY getARRAY(int i);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.ARRAY getARRAY(string str);

		// getBfile and getBFILE differ only in letter case, and C# treats them as separate
		// members. An implementation must therefore supply all four BFILE getters, and the same
		// holds for updateBfile and updateBFILE.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.BFILE getBfile(int i);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.BFILE getBFILE(int i);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.BFILE getBfile(string str);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.BFILE getBFILE(string str);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.BLOB getBLOB(int i);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.BLOB getBLOB(string str);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.CHAR getCHAR(int i);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.CHAR getCHAR(string str);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.CLOB getCLOB(int i);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.CLOB getCLOB(string str);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.OPAQUE getOPAQUE(int i);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.OPAQUE getOPAQUE(string str);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.INTERVALYM getINTERVALYM(int i);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.INTERVALYM getINTERVALYM(string str);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.INTERVALDS getINTERVALDS(int i);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.INTERVALDS getINTERVALDS(string str);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.TIMESTAMP getTIMESTAMP(int i);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.TIMESTAMP getTIMESTAMP(string str);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.TIMESTAMPTZ getTIMESTAMPTZ(int i);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.TIMESTAMPTZ getTIMESTAMPTZ(string str);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.TIMESTAMPLTZ getTIMESTAMPLTZ(int i);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.TIMESTAMPLTZ getTIMESTAMPLTZ(string str);

		// getCursor is typed as a plain java.sql.ResultSet, not OracleResultSet, so reaching the
		// Oracle getters on the returned rows takes a cast.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::java.sql.ResultSet getCursor(int i);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::java.sql.ResultSet getCursor(string str);

		// System.Obsolete makes every call site of this overload raise a compiler warning.
		// getORAData beside it has the same parameter positions, with ORADataFactory and ORAData
		// in place of the CustomDatum types.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Obsolete]
		global::oracle.sql.CustomDatum getCustomDatum(int i, global::oracle.sql.CustomDatumFactory cdf);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.ORAData getORAData(int i, global::oracle.sql.ORADataFactory oradf);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Obsolete]
		global::oracle.sql.CustomDatum getCustomDatum(string str, global::oracle.sql.CustomDatumFactory cdf);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.ORAData getORAData(string str, global::oracle.sql.ORADataFactory oradf);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.DATE getDATE(int i);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.DATE getDATE(string str);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.NUMBER getNUMBER(int i);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.NUMBER getNUMBER(string str);

		// Returns oracle.sql.Datum, the same type updateOracleObject accepts, so a value read here
		// can be handed to that updater without conversion.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.Datum getOracleObject(int i);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.Datum getOracleObject(string str);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.RAW getRAW(int i);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.RAW getRAW(string str);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.REF getREF(int i);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.REF getREF(string str);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.ROWID getROWID(int i);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.ROWID getROWID(string str);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.STRUCT getSTRUCT(int i);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.STRUCT getSTRUCT(string str);

		// Updaters mirror the getters with an int and a string overload each, take the value as
		// the second argument and return nothing, so failures surface only as SQLException.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateARRAY(int i, global::oracle.sql.ARRAY array);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateARRAY(string str, global::oracle.sql.ARRAY array);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateBfile(int i, global::oracle.sql.BFILE bfile);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateBFILE(int i, global::oracle.sql.BFILE bfile);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateBfile(string str, global::oracle.sql.BFILE bfile);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateBFILE(string str, global::oracle.sql.BFILE bfile);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateBLOB(int i, global::oracle.sql.BLOB blob);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateBLOB(string str, global::oracle.sql.BLOB blob);

		// The @ escapes the C# keyword so the parameter can keep this name; @ref and @struct below
		// do the same.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateCHAR(int i, global::oracle.sql.CHAR @char);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateCHAR(string str, global::oracle.sql.CHAR @char);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateCLOB(int i, global::oracle.sql.CLOB clob);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateCLOB(string str, global::oracle.sql.CLOB clob);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Obsolete]
		void updateCustomDatum(int i, global::oracle.sql.CustomDatum cd);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateORAData(int i, global::oracle.sql.ORAData orad);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Obsolete]
		void updateCustomDatum(string str, global::oracle.sql.CustomDatum cd);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateORAData(string str, global::oracle.sql.ORAData orad);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateDATE(int i, global::oracle.sql.DATE date);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateDATE(string str, global::oracle.sql.DATE date);

		// Only an int overload exists for the INTERVALYM, INTERVALDS, TIMESTAMP, TIMESTAMPTZ and
		// TIMESTAMPLTZ updaters, so code addressing columns by string has no form for these five
		// types here.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateINTERVALYM(int i, global::oracle.sql.INTERVALYM intervalym);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateINTERVALDS(int i, global::oracle.sql.INTERVALDS intervalds);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateTIMESTAMP(int i, global::oracle.sql.TIMESTAMP timestamp);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateTIMESTAMPTZ(int i, global::oracle.sql.TIMESTAMPTZ timestamptz);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateTIMESTAMPLTZ(int i, global::oracle.sql.TIMESTAMPLTZ timestampltz);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateNUMBER(int i, global::oracle.sql.NUMBER number);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateNUMBER(string str, global::oracle.sql.NUMBER number);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateOracleObject(int i, global::oracle.sql.Datum d);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateOracleObject(string str, global::oracle.sql.Datum d);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateRAW(int i, global::oracle.sql.RAW raw);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateRAW(string str, global::oracle.sql.RAW raw);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateREF(int i, global::oracle.sql.REF @ref);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateREF(string str, global::oracle.sql.REF @ref);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateROWID(int i, global::oracle.sql.ROWID rowid);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateROWID(string str, global::oracle.sql.ROWID rowid);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateSTRUCT(int i, global::oracle.sql.STRUCT @struct);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void updateSTRUCT(string str, global::oracle.sql.STRUCT @struct);

		// HideFromJava keeps this nested class out of the Java view, and it repeats the interface
		// constants under a static class that .NET code can read them from. Its values must equal
		// those declared at the top of the interface, since nothing links the two copies.
		[global::IKVM.Attributes.HideFromJava]
		public static class __Fields
		{
			public const int HOLD_CURSORS_OVER_COMMIT = 1;

			public const int CLOSE_CURSORS_AT_COMMIT = 2;
		}
	}
}
namespace oracle.jdbc
{
	/// <summary>
	/// Storage keyed by int arguments, with put, get, two remove forms, clear and close. It is the
	/// only interface here whose members declare java.io.IOException instead of SQLException.
	/// </summary>
	public interface OracleResultSetCache
	{
		[global::IKVM.Attributes.Throws(new string[] { "java.io.IOException" })]
		void close();

		/// <summary>
		/// put takes two int keys and a value; get takes two ints and returns object, so callers
		/// cast the result.
		/// </summary>
		[global::IKVM.Attributes.Throws(new string[] { "java.io.IOException" })]
		void put(int i1, int i2, object obj);

		/// <summary>
		/// The @ prefixes on get and remove keep the Java method names exactly as written in C#.
		/// </summary>
		[global::IKVM.Attributes.Throws(new string[] { "java.io.IOException" })]
		object @get(int i1, int i2);

		[global::IKVM.Attributes.Throws(new string[] { "java.io.IOException" })]
		void @remove(int i);

		[global::IKVM.Attributes.Throws(new string[] { "java.io.IOException" })]
		void @remove(int i1, int i2);

		[global::IKVM.Attributes.Throws(new string[] { "java.io.IOException" })]
		void clear();
	}
}
namespace oracle.jdbc
{
	/// <summary>
	/// Adds isNCHAR to java.sql.ResultSetMetaData. OracleStatement declares an isNCHAR with the
	/// same int signature, so a class implementing both satisfies them with one public method.
	/// </summary>
	[global::IKVM.Attributes.Implements(new string[] { "java.sql.ResultSetMetaData" })]
	public interface OracleResultSetMetaData : global::java.sql.Wrapper, global::java.sql.ResultSetMetaData
	{
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		bool isNCHAR(int i);
	}
}
namespace oracle.jdbc
{
	/// <summary>
	/// Extends java.sql.Savepoint with a name getter and an id getter, both declaring SQLException.
	/// </summary>
	[global::IKVM.Attributes.Implements(new string[] { "java.sql.Savepoint" })]
	public interface OracleSavepoint : global::java.sql.Savepoint
	{
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		string getSavepointName();

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		int getSavepointId();
	}
}
namespace oracle.jdbc
{
	/// <summary>
	/// Extends java.sql.Statement with column-type definitions, row prefetch, a result-set cache
	/// and a keyed close.
	/// </summary>
	[global::IKVM.Attributes.Implements(new string[] { "java.sql.Statement" })]
	public interface OracleStatement : global::java.sql.Statement, global::java.sql.Wrapper, global::java.lang.AutoCloseable
	{
		// NEW, IMPLICIT and EXPLICIT take the values 0, 1 and 2 and are repeated in __Fields
		// below, where they must stay equal.
		public const int NEW = 0;

		public const int IMPLICIT = 1;

		public const int EXPLICIT = 2;

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void clearDefines();

		// defineColumnType is overloaded by parameter list: two ints, three ints, three ints plus
		// a short, and two ints plus a string. defineColumnTypeBytes and defineColumnTypeChars
		// share the three-int shape, so they need separate names because C# could not tell them
		// apart by parameters alone.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void defineColumnType(int i1, int i2);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void defineColumnType(int i1, int i2, int i3);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void defineColumnType(int i1, int i2, int i3, short s);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void defineColumnTypeBytes(int i1, int i2, int i3);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void defineColumnTypeChars(int i1, int i2, int i3);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void defineColumnType(int i1, int i2, string str);

		// getRowPrefetch declares no Throws while setRowPrefetch does, so only the setter
		// advertises a checked SQLException to Java callers.
		int getRowPrefetch();

		// Takes the OracleResultSetCache interface, so any implementation of it can be supplied
		// rather than one fixed class.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void setResultSetCache(global::oracle.jdbc.OracleResultSetCache orsc);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void setRowPrefetch(int i);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void closeWithKey(string str);

		// Obsolete, so every call raises a compiler warning; the state comes back as a plain int.
		[global::System.Obsolete]
		int creationState();

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		bool isNCHAR(int i);

		// Repeats NEW, IMPLICIT and EXPLICIT with the same three values; a constant added above
		// needs a matching entry here.
		[global::IKVM.Attributes.HideFromJava]
		public static class __Fields
		{
			public const int NEW = 0;

			public const int IMPLICIT = 1;

			public const int EXPLICIT = 2;
		}
	}
}
namespace oracle.jdbc
{
	/// <summary>
	/// Lists OracleResultSetMetaData both as a base and in Implements, so it inherits isNCHAR and
	/// the standard metadata calls and adds queries of its own.
	/// </summary>
	[global::IKVM.Attributes.Implements(new string[] { "oracle.jdbc.OracleResultSetMetaData" })]
	public interface StructMetaData : global::java.sql.Wrapper, global::java.sql.ResultSetMetaData, global::oracle.jdbc.OracleResultSetMetaData
	{
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		string getAttributeJavaName(int i);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		string getOracleColumnClassName(int i);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		bool isInherited(int i);

		// Unlike the three members above, which each take an int, this one takes no argument and
		// returns a single count.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		int getLocalColumnCount();
	}
}
namespace oracle.jdbc.driver
{
	/// <summary>
	/// One method maps a string and an object to a string. It declares no checked exceptions, so
	/// Java implementations cannot throw checked ones from it.
	/// </summary>
	public interface Message
	{
		string msg(string str, object obj);
	}
}
namespace oracle.jdbc.driver
{
	/// <summary>
	/// Only beforeClose is passed the internal OracleConnection, alongside an object; afterClose
	/// receives just the object.
	/// </summary>
	public interface OracleCloseCallback
	{
		void beforeClose(global::oracle.jdbc.@internal.OracleConnection oc, object obj);

		void afterClose(object obj);
	}
}
namespace oracle.jdbc.driver
{
	/// <summary>
	/// Does not extend java.sql.Statement, yet repeats its getConnection and getMaxFieldSize
	/// signatures, so a class implementing both satisfies each with a single method.
	/// </summary>
	public interface ScrollRsetStatement
	{
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::java.sql.Connection getConnection();

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void notifyCloseRset();

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		int copyBinds(global::java.sql.Statement statement, int i);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		string getOriginalSql();

		/// <summary>
		/// Returns the same OracleResultSetCache type that OracleStatement.setResultSetCache
		/// accepts.
		/// </summary>
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.jdbc.OracleResultSetCache getResultSetCache();

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void setAutoRefetch(bool b);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		bool getAutoRefetch();

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		int getMaxFieldSize();
	}
}
namespace oracle.jdbc.@internal
{
	/// <summary>
	/// Stores object values under object keys through get, set and remove. None of these declares a
	/// checked exception, and all three return object, leaving the caller to cast whatever comes
	/// back.
	/// </summary>
	public interface ClientDataSupport
	{
		object getClientData(object obj);

		object setClientData(object obj, object obj2);

		object removeClientData(object obj);
	}
}
namespace oracle.jdbc.@internal
{
	/// <summary>
	/// Every base type is written with global:: because oracle.jdbc and oracle.jdbc.@internal both
	/// declare OracleStatement, OraclePreparedStatement and OracleCallableStatement, and a bare
	/// name inside this namespace would bind to the internal one. The Implements attribute names
	/// the public OracleCallableStatement and the internal OraclePreparedStatement.
	/// </summary>
	[global::IKVM.Attributes.Implements(new string[] { "oracle.jdbc.OracleCallableStatement", "oracle.jdbc.internal.OraclePreparedStatement" })]
	public interface OracleCallableStatement : global::java.sql.Statement, global::java.sql.PreparedStatement, global::java.sql.Wrapper, global::java.lang.AutoCloseable, global::java.sql.CallableStatement, global::oracle.jdbc.OracleStatement, global::oracle.jdbc.@internal.OracleStatement, global::oracle.jdbc.OraclePreparedStatement, global::oracle.jdbc.@internal.OraclePreparedStatement, global::oracle.jdbc.OracleCallableStatement
	{
		// The only member this interface adds to those it inherits: it returns a byte array for an
		// int argument.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		byte[] privateGetBytes(int i);
	}
}
namespace oracle.jdbc.@internal
{
	/// <summary>
	/// Extends the public oracle.jdbc.OracleConnection, which has the same simple name, so every
	/// reference is written with global::. getWrapper returns the public type and
	/// getPhysicalConnection the internal one.
	/// </summary>
	[global::IKVM.Attributes.Implements(new string[] { "oracle.jdbc.OracleConnection" })]
	public interface OracleConnection : global::java.sql.Connection, global::java.sql.Wrapper, global::java.lang.AutoCloseable, global::oracle.jdbc.OracleConnection
	{
		// CHAR_TO_ASCII through CHAR_TO_JAVACHAR are ten distinct values from 0 to 9, with NONE at
		// 6 in the middle of the range rather than at either end.
		public const int CHAR_TO_ASCII = 0;

		public const int CHAR_TO_UNICODE = 1;

		public const int RAW_TO_ASCII = 2;

		public const int RAW_TO_UNICODE = 3;

		public const int UNICODE_TO_CHAR = 4;

		public const int ASCII_TO_CHAR = 5;

		public const int NONE = 6;

		public const int JAVACHAR_TO_CHAR = 7;

		public const int RAW_TO_JAVACHAR = 8;

		public const int CHAR_TO_JAVACHAR = 9;

		// GLOBAL_TXN and NO_GLOBAL_TXN reuse 1 and 0, values the conversion constants above also
		// hold, so a bare int does not show which group it came from. setTxnMode and getTxnMode
		// also work with a plain int.
		public const int GLOBAL_TXN = 1;

		public const int NO_GLOBAL_TXN = 0;

		// getJavaObjectTypeMap and setJavaObjectTypeMap declare no exceptions, unlike getTypeMap
		// and setTypeMap further down, which declare SQLException.
		global::java.util.Map getJavaObjectTypeMap();

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		short getVersionNumber();

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		short getStructAttrNCsId();

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::java.util.Map getTypeMap();

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::java.util.Properties getDBAccessProperties();

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::java.util.Properties getOCIHandles();

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		string getDatabaseProductVersion();

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void cancel();

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		string getURL();

		void setJavaObjectTypeMap(global::java.util.Map m);

		// The three create...DBAccess methods return separate access types from oracle.sql for
		// BFILE, BLOB and CLOB values.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.BfileDBAccess createBfileDBAccess();

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.BlobDBAccess createBlobDBAccess();

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.ClobDBAccess createClobDBAccess();

		void setDefaultFixedString(bool b);

		bool getDefaultFixedString();

		global::oracle.jdbc.OracleConnection getWrapper();

		// The only member of this interface declaring java.lang.ClassNotFoundException instead of
		// SQLException, so Java callers handle a different checked exception here.
		[global::IKVM.Attributes.Throws(new string[] { "java.lang.ClassNotFoundException" })]
		global::java.lang.Class classForNameAndSchema(string str1, string str2);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void setFDO(byte[] barr);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		byte[] getFDO(bool b);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		bool getBigEndian();

		// Starts the descriptor-store group: getDescriptor, putDescriptor, removeDescriptor,
		// removeAllDescriptor, numberOfDescriptorCacheEntries and descriptorCacheKeys. get and put
		// use a byte array key with an object value, while removeDescriptor takes a string. Only
		// putDescriptor declares SQLException.
		object getDescriptor(byte[] barr);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void putDescriptor(byte[] barr, object obj);

		global::oracle.jdbc.@internal.OracleConnection getPhysicalConnection();

		void removeDescriptor(string str);

		void removeAllDescriptor();

		int numberOfDescriptorCacheEntries();

		global::java.util.Enumeration descriptorCacheKeys();

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		long getTdoCState(string str1, string str2);

		// Accepts oracle.sql.CustomDatum, the type behind OracleResultSet's obsolete
		// getCustomDatum and updateCustomDatum, but carries no Obsolete attribute itself.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.Datum toDatum(global::oracle.sql.CustomDatum cd);

		// getDbCsId and getJdbcCsId return short ids and declare SQLException, while getNCharSet
		// and getDriverCharSet also return short but declare nothing.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		short getDbCsId();

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		short getJdbcCsId();

		short getNCharSet();

		// The two overloads differ only in the first argument, a Datum array or an ARRAY, and
		// share the trailing long, int and Map. newArrayLocatorResultSet puts a descriptor and a
		// byte array before the same trailing three.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::java.sql.ResultSet newArrayDataResultSet(global::oracle.sql.Datum[] darr, long l, int i, global::java.util.Map m);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::java.sql.ResultSet newArrayDataResultSet(global::oracle.sql.ARRAY array, long l, int i, global::java.util.Map m);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::java.sql.ResultSet newArrayLocatorResultSet(global::oracle.sql.ArrayDescriptor ad, byte[] barr, long l, int i, global::java.util.Map m);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::java.sql.ResultSetMetaData newStructMetaData(global::oracle.sql.StructDescriptor sd);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void getForm(global::oracle.jdbc.oracore.OracleTypeADT otadt, global::oracle.jdbc.oracore.OracleTypeCLOB otclob, int i);

		// CHARBytesToJavaChars and NCHARBytesToJavaChars take a byte source, an int and a char
		// destination and return an int. javaCharsToCHARBytes and javaCharsToNCHARBytes below have
		// the reverse shape, so each of CHAR and NCHAR has a matching pair.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		int CHARBytesToJavaChars(byte[] barr, int i, char[] charr);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		int NCHARBytesToJavaChars(byte[] barr, int i, char[] charr);

		// Starts with a capital letter, unlike its neighbours, and both Java and C# match names
		// case-sensitively, so callers must spell it exactly as declared.
		bool IsNCharFixedWith();

		short getDriverCharSet();

		int getC2SNlsRatio();

		// Declares SQLException, while getMaxCharbyteSize and getMaxNCharbyteSize below declare
		// none.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		int getMaxCharSize();

		int getMaxCharbyteSize();

		int getMaxNCharbyteSize();

		// Takes a short, the type the character-set getters above return, so their results can be
		// passed in directly.
		bool isCharSetMultibyte(short s);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		int javaCharsToCHARBytes(char[] charr, int i, byte[] barr);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		int javaCharsToNCHARBytes(char[] charr, int i, byte[] barr);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void setStartTime(long l);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		long getStartTime();

		bool isStatementCacheInitialized();

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void getPropertyForPooledConnection(global::oracle.jdbc.pool.OraclePooledConnection opc);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void setTypeMap(global::java.util.Map m);

		string getProtocolType();

		// Takes an OraclePooledConnection and a flag and returns a plain java.sql.Connection;
		// getPropertyForPooledConnection above takes the same pooled type.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::java.sql.Connection getLogicalConnection(global::oracle.jdbc.pool.OraclePooledConnection opc, bool b);

		void setTxnMode(int i);

		int getTxnMode();

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		int getHeapAllocSize();

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		int getOCIEnvHeapAllocSize();

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void setAbandonedTimeoutEnabled(bool b);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		int getHeartbeatNoChangeCount();

		// closeInternal and cleanupAndClose each take one boolean and declare SQLException,
		// alongside the close inherited from java.sql.Connection.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void closeInternal(bool b);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void cleanupAndClose(bool b);

		// The three getConnectionCacheCallback members return an OracleConnectionCacheCallback, a
		// plain object and an int flag, and each declares SQLException.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.jdbc.pool.OracleConnectionCacheCallback getConnectionCacheCallbackObj();

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		object getConnectionCacheCallbackPrivObj();

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		int getConnectionCacheCallbackFlag();

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::java.util.Properties getServerSessionInfo();

		// createClob is overloaded with and without a short after the byte array; createBlob and
		// createBfile take only the byte array.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.CLOB createClob(byte[] barr);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.CLOB createClob(byte[] barr, short s);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.BLOB createBlob(byte[] barr);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.sql.BFILE createBfile(byte[] barr);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		bool isDescriptorSharable(global::oracle.jdbc.@internal.OracleConnection oc);

		// Maps an int to the internal OracleStatement type rather than the public one, so
		// Oracle-specific internal members stay reachable without a cast.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::oracle.jdbc.@internal.OracleStatement refCursorCursorToStatement(int i);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		global::javax.transaction.xa.XAResource getXAResource();

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void abort();

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void setApplicationContext(string str1, string str2, string str3);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		void clearAllApplicationContext(string str);

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		bool isV8Compatible();

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		string getDefaultSchemaNameForNamedTypes();

		// Repeats all twelve constants of this interface with identical values, including the 0
		// and 1 shared by the two groups; a constant added above needs a matching entry here.
		[global::IKVM.Attributes.HideFromJava]
		public static class __Fields
		{
			public const int CHAR_TO_ASCII = 0;

			public const int CHAR_TO_UNICODE = 1;

			public const int RAW_TO_ASCII = 2;

			public const int RAW_TO_UNICODE = 3;

			public const int UNICODE_TO_CHAR = 4;

			public const int ASCII_TO_CHAR = 5;

			public const int NONE = 6;

			public const int JAVACHAR_TO_CHAR = 7;

			public const int RAW_TO_JAVACHAR = 8;

			public const int CHAR_TO_JAVACHAR = 9;

			public const int GLOBAL_TXN = 1;

			public const int NO_GLOBAL_TXN = 0;
		}
	}
}
