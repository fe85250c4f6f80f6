/*
 * An abstract connection type that the rest of the driver codes against. It adds the JDBC
 * Connection contract to OracleConnectionWrapper, along with the internal-connection and
 * client-data interfaces named in the Implements attribute. Every operation is left abstract for
 * subclasses to supply. The class also holds shared integer codes for stream kinds and character
 * conversions, a process-wide default row prefetch and a map lookup helper. A Dispose method
 * routes .NET disposal into close().
 */
using IKVM.Attributes;
using java.io;
using java.lang;
using java.math;
using java.sql;
using java.util;
using java.util.concurrent;
using java.util.zip;
using oracle.jdbc;
using oracle.jdbc.driver;
using oracle.jdbc.oracore;
using oracle.jdbc.pool;
using oracle.sql;
using System;
using System.Runtime.CompilerServices;

namespace oracle.jdbc.driver
{
	/// <summary>
	/// IKVM's Implements attribute lists the Java interface names this type reports implementing,
	/// so Java-side code treats it as both an internal connection and a client-data holder.
	/// </summary>
	[Implements(new string[] { "oracle.jdbc.internal.OracleConnection", "oracle.jdbc.internal.ClientDataSupport" })]
	public abstract class OracleConnection : OracleConnectionWrapper, IDisposable, Connection, Wrapper, AutoCloseable, oracle.jdbc.OracleConnection, oracle.jdbc.@internal.OracleConnection, oracle.jdbc.@internal.ClientDataSupport
	{
		// Prefix string shared by the driver. Because it is const, its value is compiled into
		// every caller, so changing it means rebuilding those callers.
		internal const string svptPrefix = "ORACLE_SVPT_";

		// Stream kind codes run from 0 to 2. They are plain ints, so code that switches on them
		// relies on the values staying distinct.
		internal const int BINARYSTREAM = 0;

		internal const int ASCIISTREAM = 1;

		internal const int UNICODESTREAM = 2;

		// The EOJ_ codes run from 0 to 6, with EOJ_NON as 0. An int field that was never assigned
		// therefore already reads as EOJ_NON.
		internal const int EOJ_NON = 0;

		internal const int EOJ_B_TO_A = 1;

		internal const int EOJ_B_TO_U = 2;

		internal const int EOJ_A_TO_U = 3;

		internal const int EOJ_8_TO_A = 4;

		internal const int EOJ_8_TO_U = 5;

		internal const int EOJ_U_TO_A = 6;

		// Two-value charset selector, 0 and 1, kept separate from the conversion codes below even
		// though the numbers overlap.
		internal const int ASCII_CHARSET = 0;

		internal const int NLS_CHARSET = 1;

		// Conversion codes run from 0 to 11. NONE sits at 6, between the byte-oriented codes and
		// the JAVACHAR_ codes, so a new code needs an unused number rather than a renumbering.
		internal const int CHAR_TO_ASCII = 0;

		internal const int CHAR_TO_UNICODE = 1;

		internal const int RAW_TO_ASCII = 2;

		internal const int RAW_TO_UNICODE = 3;

		internal const int UNICODE_TO_CHAR = 4;

		internal const int ASCII_TO_CHAR = 5;

		internal const int NONE = 6;

		internal const int JAVACHAR_TO_CHAR = 7;

		internal const int RAW_TO_JAVACHAR = 8;

		internal const int CHAR_TO_JAVACHAR = 9;

		internal const int JAVACHAR_TO_ASCII = 10;

		internal const int JAVACHAR_TO_UNICODE = 11;

		// This is static but neither const nor readonly. Assigning it changes the default for
		// every connection in the process, and each reader sees whatever value was last written.
		internal static int DEFAULT_ROW_PREFETCH = 10;

		// The new modifier hides an inherited member of the same name. Code that refers to it
		// through this class gets this value, while code going through the base type still sees
		// the base member.
		internal new const string RESOURCE_MANAGER_ID_DEFAULT = "0000";

		[LineNumberTable(24)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public OracleConnection()
		{
		}

		// The abstract members marked HideFromReflection are left out of Java reflection over this
		// type, but they can still be called and overridden from .NET.
		[HideFromReflection]
		public abstract Map getJavaObjectTypeMap();

		[HideFromReflection]
		public abstract short getVersionNumber();

		// The client-data calls take and return plain objects. The lookup rules, and what set and
		// remove return, are left to the subclass.
		public abstract object getClientData(object obj);

		public abstract object setClientData(object obj1, object obj2);

		public abstract object removeClientData(object obj);

		// Obsolete gives .NET callers a compiler warning. Throws records SQLException as a checked
		// exception for Java callers.
		[Obsolete]
		[Throws(new string[] { "java.sql.SQLException" })]
		public abstract void setClientIdentifier(string str);

		// Like setClientIdentifier, this is obsolete and declares SQLException. The pair is kept
		// so existing callers still compile.
		[Throws(new string[] { "java.sql.SQLException" })]
		[Obsolete]
		public abstract void clearClientIdentifier(string str);

		[HideFromReflection]
		public abstract object unwrap(Class p0);

		[HideFromReflection]
		public abstract bool isWrapperFor(Class p0);

		[HideFromReflection]
		public abstract Clob createClob();

		[HideFromReflection]
		public abstract Blob createBlob();

		[HideFromReflection]
		public abstract NClob createNClob();

		[HideFromReflection]
		public abstract SQLXML createSQLXML();

		[HideFromReflection]
		public abstract bool isValid(int p0);

		[HideFromReflection]
		public abstract void setClientInfo(string p0, string p1);

		[HideFromReflection]
		public abstract void setClientInfo(Properties p0);

		[HideFromReflection]
		public abstract string getClientInfo(string p0);

		[HideFromReflection]
		public abstract Properties getClientInfo();

		[HideFromReflection]
		public abstract java.sql.Array createArrayOf(string p0, object[] p1);

		[HideFromReflection]
		public abstract Struct createStruct(string p0, object[] p1);

		[HideFromReflection]
		public abstract void setSchema(string p0);

		[HideFromReflection]
		public abstract string getSchema();

		// One abort overload takes an Executor and one does not. Each is abstract, so a subclass
		// must provide both.
		[HideFromReflection]
		public abstract void abort(Executor p0);

		[HideFromReflection]
		public abstract void setNetworkTimeout(Executor p0, int p1);

		[HideFromReflection]
		public abstract int getNetworkTimeout();

		[HideFromReflection]
		public abstract short getStructAttrNCsId();

		[HideFromReflection]
		public abstract Properties getDBAccessProperties();

		[HideFromReflection]
		public abstract Properties getOCIHandles();

		[HideFromReflection]
		public abstract string getDatabaseProductVersion();

		[HideFromReflection]
		public abstract void cancel();

		[HideFromReflection]
		public abstract string getURL();

		[HideFromReflection]
		public abstract void setJavaObjectTypeMap(Map p0);

		[HideFromReflection]
		public abstract BfileDBAccess createBfileDBAccess();

		[HideFromReflection]
		public abstract BlobDBAccess createBlobDBAccess();

		[HideFromReflection]
		public abstract ClobDBAccess createClobDBAccess();

		[HideFromReflection]
		public abstract void setDefaultFixedString(bool p0);

		[HideFromReflection]
		public abstract bool getDefaultFixedString();

		[HideFromReflection]
		public abstract oracle.jdbc.OracleConnection getWrapper();

		[HideFromReflection]
		public abstract Class classForNameAndSchema(string p0, string p1);

		[HideFromReflection]
		public abstract void setFDO(byte[] p0);

		[HideFromReflection]
		public abstract byte[] getFDO(bool p0);

		[HideFromReflection]
		public abstract bool getBigEndian();

		[HideFromReflection]
		public abstract object getDescriptor(byte[] p0);

		[HideFromReflection]
		public abstract void putDescriptor(byte[] p0, object p1);

		[HideFromReflection]
		public abstract @internal.OracleConnection getPhysicalConnection();

		[HideFromReflection]
		public abstract void removeDescriptor(string p0);

		[HideFromReflection]
		public abstract void removeAllDescriptor();

		[HideFromReflection]
		public abstract int numberOfDescriptorCacheEntries();

		[HideFromReflection]
		public abstract Enumeration descriptorCacheKeys();

		[HideFromReflection]
		public abstract long getTdoCState(string p0, string p1);

		[HideFromReflection]
		public abstract Datum toDatum(CustomDatum p0);

		[HideFromReflection]
		public abstract short getDbCsId();

		[HideFromReflection]
		public abstract short getJdbcCsId();

		[HideFromReflection]
		public abstract short getNCharSet();

		[HideFromReflection]
		public abstract ResultSet newArrayDataResultSet(Datum[] p0, long p1, int p2, Map p3);

		[HideFromReflection]
		public abstract ResultSet newArrayDataResultSet(ARRAY p0, long p1, int p2, Map p3);

		[HideFromReflection]
		public abstract ResultSet newArrayLocatorResultSet(ArrayDescriptor p0, byte[] p1, long p2, int p3, Map p4);

		[HideFromReflection]
		public abstract ResultSetMetaData newStructMetaData(StructDescriptor p0);

		[HideFromReflection]
		public abstract void getForm(OracleTypeADT p0, OracleTypeCLOB p1, int p2);

		[HideFromReflection]
		public abstract int CHARBytesToJavaChars(byte[] p0, int p1, char[] p2);

		[HideFromReflection]
		public abstract int NCHARBytesToJavaChars(byte[] p0, int p1, char[] p2);

		[HideFromReflection]
		public abstract bool IsNCharFixedWith();

		[HideFromReflection]
		public abstract short getDriverCharSet();

		[HideFromReflection]
		public abstract int getC2SNlsRatio();

		[HideFromReflection]
		public abstract int getMaxCharSize();

		[HideFromReflection]
		public abstract int getMaxCharbyteSize();

		[HideFromReflection]
		public abstract int getMaxNCharbyteSize();

		[HideFromReflection]
		public abstract bool isCharSetMultibyte(short p0);

		[HideFromReflection]
		public abstract int javaCharsToCHARBytes(char[] p0, int p1, byte[] p2);

		[HideFromReflection]
		public abstract int javaCharsToNCHARBytes(char[] p0, int p1, byte[] p2);

		[HideFromReflection]
		public abstract void setStartTime(long p0);

		[HideFromReflection]
		public abstract long getStartTime();

		[HideFromReflection]
		public abstract bool isStatementCacheInitialized();

		[HideFromReflection]
		public abstract void getPropertyForPooledConnection(OraclePooledConnection p0);

		[HideFromReflection]
		public abstract string getProtocolType();

		[HideFromReflection]
		public abstract Connection getLogicalConnection(OraclePooledConnection p0, bool p1);

		[HideFromReflection]
		public abstract void setTxnMode(int p0);

		[HideFromReflection]
		public abstract int getTxnMode();

		[HideFromReflection]
		public abstract int getHeapAllocSize();

		[HideFromReflection]
		public abstract int getOCIEnvHeapAllocSize();

		[HideFromReflection]
		public abstract void setAbandonedTimeoutEnabled(bool p0);

		[HideFromReflection]
		public abstract int getHeartbeatNoChangeCount();

		[HideFromReflection]
		public abstract void closeInternal(bool p0);

		[HideFromReflection]
		public abstract void cleanupAndClose(bool p0);

		[HideFromReflection]
		public abstract OracleConnectionCacheCallback getConnectionCacheCallbackObj();

		[HideFromReflection]
		public abstract object getConnectionCacheCallbackPrivObj();

		[HideFromReflection]
		public abstract int getConnectionCacheCallbackFlag();

		[HideFromReflection]
		public abstract Properties getServerSessionInfo();

		[HideFromReflection]
		public abstract CLOB createClob(byte[] p0);

		[HideFromReflection]
		public abstract CLOB createClob(byte[] p0, short p1);

		[HideFromReflection]
		public abstract BLOB createBlob(byte[] p0);

		[HideFromReflection]
		public abstract BFILE createBfile(byte[] p0);

		[HideFromReflection]
		public abstract bool isDescriptorSharable(@internal.OracleConnection p0);

		[HideFromReflection]
		public abstract @internal.OracleStatement refCursorCursorToStatement(int p0);

		[HideFromReflection]
		public abstract javax.transaction.xa.XAResource getXAResource();

		[HideFromReflection]
		public abstract void abort();

		[HideFromReflection]
		public abstract void setApplicationContext(string p0, string p1, string p2);

		[HideFromReflection]
		public abstract void clearAllApplicationContext(string p0);

		[HideFromReflection]
		public abstract bool isV8Compatible();

		[HideFromReflection]
		public abstract string getDefaultSchemaNameForNamedTypes();

		// A key counts as present only when the map's get returns non-null, so a key mapped to
		// null reads as absent. For example, a map holding k -> null gives false for k, while k ->
		// "x" gives true. A null map throws instead of returning false.
		[LineNumberTable(73)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static bool containsKey(Map a, object b) => (a.get(b) != null ? 1 : 0) != 0;

		// This explicit IDisposable implementation is reachable only through an IDisposable
		// reference, such as a using block. It forwards to close(), so disposing and closing share
		// one path and behave the same.
		[HideFromJava]
		void IDisposable.Dispose() => close();
	}
}
