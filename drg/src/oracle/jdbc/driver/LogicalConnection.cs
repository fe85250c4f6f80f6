/*
 * Presents one physical database connection, obtained through a pooled connection, as a separate
 * logical connection handle. Most JDBC and driver calls forward unchanged to internalConnection.
 * The close, cleanup and abort paths mark the handle closed, detach it, and swap
 * internalConnection and connection to one shared ClosedConnection, so any later forwarded call
 * reaches that object instead of the physical link. Heartbeat counters, close and cache callbacks,
 * and attribute bookkeeping on the pooled connection are kept alongside, and several methods
 * synchronize on the instance to keep this state consistent.
 */
using System;
using System.Runtime.CompilerServices;
using System.Threading;
using IKVM.Attributes;
using IKVM.Runtime;
using java.sql;
using java.util;

namespace oracle.jdbc.driver
{
	[Modifiers(Modifiers.Super)]
	internal sealed partial class LogicalConnection : OracleConnection, oracle.jdbc.@internal.ClientDataSupport, IDisposable
	{
		public static void dwd()
		{
		}

		[LineNumberTable(new byte[]
		{
			67, 200, 255, 4, 69, 226, 61, 129,
			167
		})]
		internal void registerHeartbeat()
		{
			// Counting is off until setAbandonedTimeoutEnabled runs, so by default heartbeats cost
			// nothing and the counters stay at zero.
			if (!isAbandonedTimeoutEnabled)
			{
				return;
			}
			// Each forwarded call that counts as activity bumps heartbeatCount, and
			// getHeartbeatNoChangeCount later compares it with the value it last saw.
			try
			{
				heartbeatCount++;
			}
			catch (System.Exception ex)
			{
				// Only a failure that maps to java.lang.ArithmeticException is absorbed; any other
				// exception is rethrown unchanged.
				if (ByteCodeHelper.MapException<java.lang.ArithmeticException>(ex, ByteCodeHelper.MapFlags.Unused) == null)
				{
					throw;
				}
				// Restarting at zero still registers as a change in getHeartbeatNoChangeCount
				// unless the last value seen was also zero.
				heartbeatCount = 0;
			}
		}

		[LineNumberTable(new byte[]
		{
			159, 121, 99, 232, 42, 103, 167, 200,
			103, 103, 103, 167, 103, 103, 103, 231,
			74, 103, 103, 140, 140, 135, 204
		})]
		internal LogicalConnection(oracle.jdbc.pool.OraclePooledConnection opc, PhysicalConnection ac, bool autoCommit)
		{
			// Every callback, timing and heartbeat field starts at its default, so a fresh handle
			// has no callbacks, no start time and abandoned-timeout tracking switched off.
			closeCallback = null;
			privateData = null;
			startTime = 0L;
			connectionCacheCallback = null;
			connectionCacheCallbackUserObj = null;
			callbackFlag = 0;
			releasePriority = 0;
			heartbeatCount = 0;
			heartbeatLastCount = 0;
			heartbeatNoChangeCount = 0;
			isAbandonedTimeoutEnabled = false;
			// internalConnection and connection start out pointing at the same physical
			// connection; the close paths later redirect both together.
			internalConnection = ac;
			pooledConnection = opc;
			connection = internalConnection;
			// Registering this handle as the wrapper means the physical connection hands back this
			// logical object wherever it exposes its wrapper, rather than itself.
			connection.setWrapper((OracleConnection)this);
			closed = false;
			// The caller's auto-commit choice is applied to the shared physical connection, so it
			// replaces whatever setting an earlier logical handle left on it.
			internalConnection.setAutoCommit(autoCommit);
		}

		[LineNumberTable(new byte[]
		{
			159, 86, 131, 104, 129, 104, 210, 171,
			136, 167, 107, 203, 107, 139, 104, 113
		})]
		public override void closeInternal(bool returnToPool)
		{
			// Closing twice is a no-op: the second call returns before any callback or pool work
			// runs.
			if (closed)
			{
				return;
			}
			if (closeCallback != null)
			{
				// beforeClose runs while internalConnection still points at the physical
				// connection, so the callback can still use it.
				closeCallback.beforeClose(this, privateData);
			}
			// The physical connection is told its logical handle is going away before the pool is
			// notified.
			internalConnection.closeLogicalConnection();
			startTime = 0L;
			closed = true;
			// When returnToPool is false, or there is no pooled connection, the pooled connection
			// is not given logicalClose; only this handle is closed.
			if (pooledConnection != null && returnToPool)
			{
				pooledConnection.logicalClose();
			}
			// From here every forwarded method, such as getURL or createBlob, calls into the
			// shared ClosedConnection instead of the physical connection.
			internalConnection = closedConnection;
			connection = closedConnection;
			if (closeCallback != null)
			{
				// afterClose gets only the private data, not this handle, because the handle is
				// already detached.
				closeCallback.afterClose(privateData);
			}
		}

		[LineNumberTable(new byte[]
		{
			160, 100, 103
		})]
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override void close()
		{
			// Closing through the public API always returns the connection to the pool; the
			// instance lock makes concurrent close calls run one after the other.
			closeInternal(true);
		}

		[LineNumberTable(new byte[]
		{
			89, 142, 208, 108, 167
		})]
		public override int getHeartbeatNoChangeCount()
		{
			// The returned count shows how many consecutive polls saw no new heartbeat. Example:
			// heartbeatLastCount is 5 and heartbeatCount stays 5 across three calls, which return
			// 1, 2 and 3; if heartbeatCount then becomes 6, the next call records 6 and returns 0.
			if (heartbeatCount == heartbeatLastCount)
			{
				heartbeatNoChangeCount++;
			}
			else
			{
				heartbeatLastCount = heartbeatCount;
				heartbeatNoChangeCount = 0;
			}
			return heartbeatNoChangeCount;
		}

		public override oracle.jdbc.@internal.OracleConnection physicalConnectionWithin()
		{
			// After a close or abort this returns the shared ClosedConnection, not the original
			// physical connection.
			return internalConnection;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public void registerCloseCallback(OracleCloseCallback ch, object privData)
		{
			// Only one close callback is kept; a second registration replaces both the handler and
			// its private data.
			closeCallback = ch;
			privateData = privData;
		}

		public override Connection _getPC()
		{
			return internalConnection;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public override bool isLogicalConnection()
		{
			// Always true, which lets callers tell this handle apart from the physical connection
			// it wraps.
			return true;
		}

		public override oracle.jdbc.@internal.OracleConnection getPhysicalConnection()
		{
			return internalConnection;
		}

		[LineNumberTable(new byte[]
		{
			160, 78, 138
		})]
		public override Connection getLogicalConnection(oracle.jdbc.pool.OraclePooledConnection opc, bool autoCommit)
		{
			// A logical handle cannot hand out another logical connection, so this reports driver
			// error 153 through DatabaseError.
			DatabaseError.throwSqlException(153);
			return null;
		}

		[LineNumberTable(new byte[]
		{
			160, 89, 106
		})]
		public override void getPropertyForPooledConnection(oracle.jdbc.pool.OraclePooledConnection opc)
		{
			// Pool property setup belongs to the physical connection, so on a logical handle this
			// also reports error 153.
			DatabaseError.throwSqlException(153);
		}

		[LineNumberTable(new byte[]
		{
			159, 77, 67, 104, 97, 135, 107, 104,
			103, 103, 111
		})]
		public override void cleanupAndClose(bool returnToPool)
		{
			// Unlike closeInternal, this checks closed without the instance lock, so two callers
			// can both pass this check.
			if (closed)
			{
				return;
			}
			// Setting closed before the physical cleanup makes close, abort and other cleanup
			// calls that arrive meanwhile return early instead of working on a connection being
			// torn down.
			closed = true;
			internalConnection.cleanupAndClose();
			object obj = this;
			Monitor.Enter(obj);
			try
			{
				// The flag is cleared again under the lock because closeInternal returns
				// immediately when closed is true; without this reset the callbacks, pool return
				// and swap to ClosedConnection would never run.
				closed = false;
				closeInternal(returnToPool);
			}
			finally
			{
				Monitor.Exit(obj);
			}
		}

		[LineNumberTable(new byte[]
		{
			160, 159, 104, 97, 107, 135, 107, 107
		})]
		public override void abort()
		{
			// Like the other close paths, abort on a closed handle does nothing.
			if (closed)
			{
				return;
			}
			// Abort skips the close callbacks and never calls logicalClose on the pooled
			// connection, so the pool is not given the connection back through this path.
			internalConnection.abort();
			closed = true;
			internalConnection = closedConnection;
			connection = closedConnection;
		}

		[LineNumberTable(new byte[]
		{
			160, 180, 136, 112, 177, 102
		})]
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override void close(Properties connAttr)
		{
			// The pooled connection's cached attributes are replaced wholesale: cleared first,
			// then filled from connAttr, so keys absent from connAttr are dropped.
			if (pooledConnection != null)
			{
				((Hashtable)pooledConnection.cachedConnectionAttributes).clear();
				((Hashtable)pooledConnection.cachedConnectionAttributes).putAll((Map)connAttr);
			}
			// The handle is closed through the normal path, so it returns to the pool after the
			// attributes are stored.
			close();
		}

		[LineNumberTable(new byte[]
		{
			160, 195, 201, 104, 140, 134, 163, 197,
			140
		})]
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override void close(int opt)
		{
			// Bit 0x1000 takes precedence over bit 1. Example: opt = 0x1001 stores 0x1001 as the
			// pooled connection's closeOption and closes this handle; bit 1 is never checked on
			// that path.
			if ((opt & 0x1000) != 0)
			{
				if (pooledConnection != null)
				{
					// The full option value is stored on the pooled connection before close, so it
					// is already in place when logicalClose runs.
					pooledConnection.closeOption = opt;
				}
				close();
				return;
			}
			// This path leaves the logical handle open and only passes close(1) to the physical
			// connection; any other bits are ignored.
			if ((opt & 1) != 0)
			{
				internalConnection.close(1);
			}
		}

		[LineNumberTable(new byte[]
		{
			160, 227, 104, 145
		})]
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override void applyConnectionAttributes(Properties copy)
		{
			// Unlike close(Properties), this merges: existing cached keys stay unless copy
			// overwrites them, and without a pooled connection nothing is stored.
			if (pooledConnection != null)
			{
				((Hashtable)pooledConnection.cachedConnectionAttributes).putAll((Map)copy);
			}
		}

		[LineNumberTable(new byte[]
		{
			160, 244, 104, 140
		})]
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override Properties getConnectionAttributes()
		{
			if (pooledConnection != null)
			{
				// The pooled connection's own Properties object is returned, so changes a caller
				// makes to it change the cached attributes.
				return pooledConnection.cachedConnectionAttributes;
			}
			return null;
		}

		[LineNumberTable(new byte[]
		{
			161, 5, 104, 140
		})]
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override Properties getUnMatchedConnectionAttributes()
		{
			// Null means there is no pooled connection, not that every attribute matched.
			if (pooledConnection != null)
			{
				return pooledConnection.unMatchedCachedConnAttr;
			}
			return null;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public override void setAbandonedTimeoutEnabled(bool flag)
		{
			// After this runs, registerHeartbeat starts counting activity for this handle.
			isAbandonedTimeoutEnabled = true;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public override void registerConnectionCacheCallback(oracle.jdbc.pool.OracleConnectionCacheCallback chcp, object chobj, int flag)
		{
			// One cache callback, its user object and its flag are stored as a set; a new
			// registration replaces all three.
			connectionCacheCallback = chcp;
			connectionCacheCallbackUserObj = chobj;
			callbackFlag = flag;
		}

		public override oracle.jdbc.pool.OracleConnectionCacheCallback getConnectionCacheCallbackObj()
		{
			// These getters do not take the instance lock, unlike the registration above.
			return connectionCacheCallback;
		}

		public override object getConnectionCacheCallbackPrivObj()
		{
			return connectionCacheCallbackUserObj;
		}

		public override int getConnectionCacheCallbackFlag()
		{
			return callbackFlag;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public override void setConnectionReleasePriority(int cp)
		{
			// The priority is only stored here; this class does not read it itself.
			releasePriority = cp;
		}

		public override int getConnectionReleasePriority()
		{
			return releasePriority;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public override bool isClosed()
		{
			return closed;
		}

		[LineNumberTable(new byte[]
		{
			161, 116, 133, 201, 135
		})]
		public override void setStartTime(long startTime)
		{
			// Zero or a negative time is refused with driver error 68 and the stored start time
			// stays as it was; closeInternal resets it to 0.
			if (startTime <= 0L)
			{
				DatabaseError.throwSqlException(68);
			}
			else
			{
				this.startTime = startTime;
			}
		}

		public override long getStartTime()
		{
			return startTime;
		}

		[LineNumberTable((ushort)517)]
		public override Properties getServerSessionInfo()
		{
			// The next group of methods hands each call straight to internalConnection, so after
			// close they all reach ClosedConnection.
			return internalConnection.getServerSessionInfo();
		}

		[LineNumberTable((ushort)522)]
		public override object getClientData(object key)
		{
			return internalConnection.getClientData(key);
		}

		[LineNumberTable((ushort)527)]
		public override object setClientData(object key, object value)
		{
			return internalConnection.setClientData(key, value);
		}

		[LineNumberTable((ushort)532)]
		public override object removeClientData(object key)
		{
			return internalConnection.removeClientData(key);
		}

		[LineNumberTable(new byte[]
		{
			161, 167, 108
		})]
		public override void setClientIdentifier(string s)
		{
			// Client identifiers are set on the physical connection, so they remain for the next
			// logical handle that gets that connection unless cleared.
			internalConnection.setClientIdentifier(s);
		}

		[LineNumberTable(new byte[]
		{
			161, 172, 108
		})]
		public override void clearClientIdentifier(string s)
		{
			internalConnection.clearClientIdentifier(s);
		}

		[LineNumberTable((ushort)547)]
		public override short getStructAttrNCsId()
		{
			return internalConnection.getStructAttrNCsId();
		}

		[LineNumberTable((ushort)552)]
		public override Map getTypeMap()
		{
			return internalConnection.getTypeMap();
		}

		[LineNumberTable((ushort)557)]
		public override Properties getDBAccessProperties()
		{
			return internalConnection.getDBAccessProperties();
		}

		[LineNumberTable((ushort)562)]
		public override Properties getOCIHandles()
		{
			return internalConnection.getOCIHandles();
		}

		[LineNumberTable((ushort)567)]
		public override string getDatabaseProductVersion()
		{
			return internalConnection.getDatabaseProductVersion();
		}

		[LineNumberTable(new byte[]
		{
			161, 206, 102, 107
		})]
		public override void cancel()
		{
			// Cancel counts as activity: the heartbeat is recorded before the cancel is forwarded,
			// even if the forwarded call then fails.
			registerHeartbeat();
			internalConnection.cancel();
		}

		[LineNumberTable((ushort)582)]
		public override string getURL()
		{
			return internalConnection.getURL();
		}

		[LineNumberTable((ushort)587)]
		public override bool getIncludeSynonyms()
		{
			return internalConnection.getIncludeSynonyms();
		}

		[LineNumberTable((ushort)592)]
		public override bool getRemarksReporting()
		{
			return internalConnection.getRemarksReporting();
		}

		[LineNumberTable((ushort)597)]
		public override bool getRestrictGetTables()
		{
			return internalConnection.getRestrictGetTables();
		}

		[LineNumberTable((ushort)602)]
		public override short getVersionNumber()
		{
			return internalConnection.getVersionNumber();
		}

		[LineNumberTable((ushort)607)]
		public override Map getJavaObjectTypeMap()
		{
			return internalConnection.getJavaObjectTypeMap();
		}

		[LineNumberTable(new byte[]
		{
			161, 242, 108
		})]
		public override void setJavaObjectTypeMap(Map ht)
		{
			// The type map is changed on the physical connection, so it outlives this logical
			// handle.
			internalConnection.setJavaObjectTypeMap(ht);
		}

		[LineNumberTable((ushort)617)]
		public override oracle.sql.BfileDBAccess createBfileDBAccess()
		{
			return internalConnection.createBfileDBAccess();
		}

		[LineNumberTable((ushort)622)]
		public override oracle.sql.BlobDBAccess createBlobDBAccess()
		{
			return internalConnection.createBlobDBAccess();
		}

		[LineNumberTable((ushort)627)]
		public override oracle.sql.ClobDBAccess createClobDBAccess()
		{
			return internalConnection.createClobDBAccess();
		}

		[LineNumberTable(new byte[]
		{
			158, 240, 67, 108
		})]
		public override void setDefaultFixedString(bool b)
		{
			internalConnection.setDefaultFixedString(b);
		}

		[LineNumberTable((ushort)637)]
		public override bool getDefaultFixedString()
		{
			return internalConnection.getDefaultFixedString();
		}

		public override oracle.jdbc.OracleConnection getWrapper()
		{
			// This handle is itself the outermost wrapper, matching the setWrapper call in the
			// constructor.
			return this;
		}

		[LineNumberTable((ushort)648)]
		public override java.lang.Class classForNameAndSchema(string name, string schemaName)
		{
			return internalConnection.classForNameAndSchema(name, schemaName);
		}

		[LineNumberTable(new byte[]
		{
			162, 27, 108
		})]
		public override void setFDO(byte[] fdo)
		{
			// FDO bytes, descriptors and character-set data below live on the physical connection;
			// this handle keeps none of them itself.
			internalConnection.setFDO(fdo);
		}

		[LineNumberTable((ushort)658)]
		public override byte[] getFDO(bool init)
		{
			return internalConnection.getFDO(init);
		}

		[LineNumberTable((ushort)663)]
		public override bool getBigEndian()
		{
			return internalConnection.getBigEndian();
		}

		[LineNumberTable((ushort)668)]
		public override object getDescriptor(byte[] toid)
		{
			return internalConnection.getDescriptor(toid);
		}

		[LineNumberTable(new byte[]
		{
			162, 47, 109
		})]
		public override void putDescriptor(byte[] toid, object desc)
		{
			// Descriptors are cached by the physical connection, so entries put here are visible
			// to later logical handles on the same connection.
			internalConnection.putDescriptor(toid, desc);
		}

		[LineNumberTable(new byte[]
		{
			162, 52, 108
		})]
		public override void removeDescriptor(string sqlName)
		{
			internalConnection.removeDescriptor(sqlName);
		}

		[LineNumberTable(new byte[]
		{
			162, 57, 107
		})]
		public override void removeAllDescriptor()
		{
			internalConnection.removeAllDescriptor();
		}

		[LineNumberTable((ushort)688)]
		public override int numberOfDescriptorCacheEntries()
		{
			return internalConnection.numberOfDescriptorCacheEntries();
		}

		[LineNumberTable((ushort)693)]
		public override Enumeration descriptorCacheKeys()
		{
			return internalConnection.descriptorCacheKeys();
		}

		[LineNumberTable(new byte[]
		{
			162, 73, 108
		})]
		public void getOracleTypeADT(oracle.jdbc.oracore.OracleTypeADT otype)
		{
			internalConnection.getOracleTypeADT(otype);
		}

		[LineNumberTable((ushort)704)]
		public override short getDbCsId()
		{
			return internalConnection.getDbCsId();
		}

		[LineNumberTable((ushort)709)]
		public override short getJdbcCsId()
		{
			return internalConnection.getJdbcCsId();
		}

		[LineNumberTable((ushort)714)]
		public override short getNCharSet()
		{
			return internalConnection.getNCharSet();
		}

		[LineNumberTable((ushort)720)]
		public override ResultSet newArrayDataResultSet(oracle.sql.Datum[] data, long index, int count, Map map)
		{
			// The two overloads forward the same index, count and map to the matching physical
			// method; only the data source differs.
			return internalConnection.newArrayDataResultSet(data, index, count, map);
		}

		[LineNumberTable((ushort)726)]
		public override ResultSet newArrayDataResultSet(oracle.sql.ARRAY array, long index, int count, Map map)
		{
			return internalConnection.newArrayDataResultSet(array, index, count, map);
		}

		[LineNumberTable((ushort)734)]
		public override ResultSet newArrayLocatorResultSet(oracle.sql.ArrayDescriptor descriptor, byte[] locator, long index, int count, Map map)
		{
			return internalConnection.newArrayLocatorResultSet(descriptor, locator, index, count, map);
		}

		[LineNumberTable((ushort)741)]
		public override ResultSetMetaData newStructMetaData(oracle.sql.StructDescriptor descriptor)
		{
			return internalConnection.newStructMetaData(descriptor);
		}

		[LineNumberTable(new byte[]
		{
			162, 122, 110
		})]
		public override void getForm(oracle.jdbc.oracore.OracleTypeADT otypeADT, oracle.jdbc.oracore.OracleTypeCLOB otype, int attrIndex)
		{
			// getForm fills in otype on the physical side and returns nothing itself.
			internalConnection.getForm(otypeADT, otype, attrIndex);
		}

		[LineNumberTable((ushort)754)]
		public override int CHARBytesToJavaChars(byte[] bytes, int byteLength, char[] chars)
		{
			// The returned int and the filled chars array both come from the physical connection's
			// character-set conversion.
			return internalConnection.CHARBytesToJavaChars(bytes, byteLength, chars);
		}

		[LineNumberTable((ushort)760)]
		public override int NCHARBytesToJavaChars(byte[] bytes, int byteLength, char[] chars)
		{
			return internalConnection.NCHARBytesToJavaChars(bytes, byteLength, chars);
		}

		[LineNumberTable((ushort)765)]
		public override bool IsNCharFixedWith()
		{
			return internalConnection.IsNCharFixedWith();
		}

		[LineNumberTable((ushort)770)]
		public override short getDriverCharSet()
		{
			return internalConnection.getDriverCharSet();
		}

		[LineNumberTable((ushort)775)]
		public override int getC2SNlsRatio()
		{
			return internalConnection.getC2SNlsRatio();
		}

		[LineNumberTable((ushort)780)]
		public override int getMaxCharSize()
		{
			return internalConnection.getMaxCharSize();
		}

		[LineNumberTable((ushort)785)]
		public override int getMaxCharbyteSize()
		{
			return internalConnection.getMaxCharbyteSize();
		}

		[LineNumberTable((ushort)790)]
		public override int getMaxNCharbyteSize()
		{
			return internalConnection.getMaxNCharbyteSize();
		}

		[LineNumberTable((ushort)795)]
		public override bool isCharSetMultibyte(short charset)
		{
			return internalConnection.isCharSetMultibyte(charset);
		}

		[LineNumberTable((ushort)801)]
		public override int javaCharsToCHARBytes(char[] chars, int charLength, byte[] bytes)
		{
			return internalConnection.javaCharsToCHARBytes(chars, charLength, bytes);
		}

		[LineNumberTable((ushort)807)]
		public override int javaCharsToNCHARBytes(char[] chars, int charLength, byte[] bytes)
		{
			return internalConnection.javaCharsToNCHARBytes(chars, charLength, bytes);
		}

		[LineNumberTable((ushort)812)]
		public override int getStmtCacheSize()
		{
			// Statement cache sizes and flags below belong to the physical connection, shared by
			// every logical handle that uses it.
			return internalConnection.getStmtCacheSize();
		}

		[LineNumberTable((ushort)817)]
		public override int getStatementCacheSize()
		{
			return internalConnection.getStatementCacheSize();
		}

		[LineNumberTable((ushort)822)]
		public override bool getImplicitCachingEnabled()
		{
			return internalConnection.getImplicitCachingEnabled();
		}

		[LineNumberTable((ushort)827)]
		public override bool getExplicitCachingEnabled()
		{
			return internalConnection.getExplicitCachingEnabled();
		}

		[LineNumberTable(new byte[]
		{
			162, 206, 107
		})]
		public override void purgeImplicitCache()
		{
			// Purging clears the physical connection's cache, not a per-handle cache.
			internalConnection.purgeImplicitCache();
		}

		[LineNumberTable(new byte[]
		{
			162, 211, 107
		})]
		public override void purgeExplicitCache()
		{
			internalConnection.purgeExplicitCache();
		}

		[LineNumberTable((ushort)843)]
		public override PreparedStatement getStatementWithKey(string key)
		{
			// Statements found by key come from the physical connection's cache, so they may have
			// been cached through an earlier logical handle.
			return internalConnection.getStatementWithKey(key);
		}

		[LineNumberTable((ushort)849)]
		public override CallableStatement getCallWithKey(string key)
		{
			return internalConnection.getCallWithKey(key);
		}

		[LineNumberTable((ushort)854)]
		public override bool isStatementCacheInitialized()
		{
			return internalConnection.isStatementCacheInitialized();
		}

		[LineNumberTable(new byte[]
		{
			162, 233, 108
		})]
		public override void setTypeMap(Map map)
		{
			internalConnection.setTypeMap(map);
		}

		[LineNumberTable((ushort)864)]
		public override string getProtocolType()
		{
			return internalConnection.getProtocolType();
		}

		[LineNumberTable(new byte[]
		{
			162, 245, 108
		})]
		public override void setTxnMode(int mode)
		{
			// The transaction mode is set on the physical connection and is not reset when this
			// handle closes.
			internalConnection.setTxnMode(mode);
		}

		[LineNumberTable((ushort)876)]
		public override int getTxnMode()
		{
			return internalConnection.getTxnMode();
		}

		[LineNumberTable((ushort)882)]
		public override int getHeapAllocSize()
		{
			return internalConnection.getHeapAllocSize();
		}

		[LineNumberTable((ushort)887)]
		public override int getOCIEnvHeapAllocSize()
		{
			return internalConnection.getOCIEnvHeapAllocSize();
		}

		[LineNumberTable(new byte[]
		{
			163, 14, 102
		})]
		public override oracle.sql.CLOB createClob(byte[] locator)
		{
			// Creating a LOB or BFILE from a locator counts as activity, so the heartbeat is
			// recorded before forwarding.
			registerHeartbeat();
			return internalConnection.createClob(locator);
		}

		[LineNumberTable(new byte[]
		{
			158, 172, 163, 102
		})]
		public override oracle.sql.CLOB createClob(byte[] locator, short csForm)
		{
			registerHeartbeat();
			return internalConnection.createClob(locator, csForm);
		}

		[LineNumberTable(new byte[]
		{
			163, 35, 102
		})]
		public override oracle.sql.BLOB createBlob(byte[] locator)
		{
			registerHeartbeat();
			return internalConnection.createBlob(locator);
		}

		[LineNumberTable(new byte[]
		{
			163, 45, 102
		})]
		public override oracle.sql.BFILE createBfile(byte[] locator)
		{
			registerHeartbeat();
			return internalConnection.createBfile(locator);
		}

		[LineNumberTable((ushort)934)]
		public override bool isDescriptorSharable(oracle.jdbc.@internal.OracleConnection conn)
		{
			// The physical connection decides descriptor sharing; this handle adds no check of its
			// own.
			return internalConnection.isDescriptorSharable(conn);
		}

		[LineNumberTable((ushort)940)]
		public override oracle.jdbc.@internal.OracleStatement refCursorCursorToStatement(int cursorNumber)
		{
			return internalConnection.refCursorCursorToStatement(cursorNumber);
		}

		[LineNumberTable((ushort)945)]
		public override long getTdoCState(string schemaName, string typeName)
		{
			return internalConnection.getTdoCState(schemaName, typeName);
		}

		[LineNumberTable((ushort)949)]
		public override oracle.sql.Datum toDatum(oracle.sql.CustomDatum customDatum)
		{
			return internalConnection.toDatum(customDatum);
		}

		[LineNumberTable((ushort)966)]
		public override javax.transaction.xa.XAResource getXAResource()
		{
			// The XA resource comes from the pooled connection, not from internalConnection, so it
			// does not change to ClosedConnection when this handle closes.
			return pooledConnection.getXAResource();
		}

		[LineNumberTable(new byte[]
		{
			163, 93, 142
		})]
		public override void setApplicationContext(string nameSpace, string attribute, string value)
		{
			// Application context values are set on the physical session and remain after this
			// handle is closed.
			internalConnection.setApplicationContext(nameSpace, attribute, value);
		}

		[LineNumberTable(new byte[]
		{
			163, 100, 108
		})]
		public override void clearAllApplicationContext(string nameSpace)
		{
			internalConnection.clearAllApplicationContext(nameSpace);
		}

		[LineNumberTable((ushort)996)]
		public override bool isV8Compatible()
		{
			return internalConnection.isV8Compatible();
		}

		[LineNumberTable((ushort)1002)]
		public override string getDefaultSchemaNameForNamedTypes()
		{
			return internalConnection.getDefaultSchemaNameForNamedTypes();
		}

		[LineNumberTable(new byte[]
		{
			3, 234, 163, 187
		})]
		static LogicalConnection()
		{
			// Every LogicalConnection shares this single ClosedConnection, which all close and
			// abort paths switch to.
			closedConnection = new ClosedConnection();
			_Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		}

		[HideFromJava]
		public override object unwrap(java.lang.Class iface)
		{
			// Each member from here on is not implemented by this class and throws
			// AbstractMethodError naming the missing method and its signature.
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.unwrap(Ljava.lang.Class;)Ljava.lang.Object;");
		}

		[HideFromJava]
		public override bool isWrapperFor(java.lang.Class iface)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.isWrapperFor(Ljava.lang.Class;)Z");
		}

		[HideFromJava]
		public override Clob createClob()
		{
			// The no-argument createClob throws; only the locator-based overloads above forward to
			// the physical connection.
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.createClob()Ljava.sql.Clob;");
		}

		[HideFromJava]
		public override Blob createBlob()
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.createBlob()Ljava.sql.Blob;");
		}

		[HideFromJava]
		public override NClob createNClob()
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.createNClob()Ljava.sql.NClob;");
		}

		[HideFromJava]
		public override SQLXML createSQLXML()
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.createSQLXML()Ljava.sql.SQLXML;");
		}

		[HideFromJava]
		public override bool isValid(int timeout)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.isValid(I)Z");
		}

		[HideFromJava]
		public override void setClientInfo(string name, string value)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.setClientInfo(Ljava.lang.String;Ljava.lang.String;)V");
		}

		[HideFromJava]
		public override void setClientInfo(Properties properties)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.setClientInfo(Ljava.util.Properties;)V");
		}

		[HideFromJava]
		public override string getClientInfo(string name)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.getClientInfo(Ljava.lang.String;)Ljava.lang.String;");
		}

		[HideFromJava]
		public override Properties getClientInfo()
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.getClientInfo()Ljava.util.Properties;");
		}

		[HideFromJava]
		public override java.sql.Array createArrayOf(string typeName, object[] elements)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.createArrayOf(Ljava.lang.String;[Ljava.lang.Object;)Ljava.sql.Array;");
		}

		[HideFromJava]
		public override Struct createStruct(string typeName, object[] attributes)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.createStruct(Ljava.lang.String;[Ljava.lang.Object;)Ljava.sql.Struct;");
		}

		[HideFromJava]
		public override void setSchema(string schema)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.setSchema(Ljava.lang.String;)V");
		}

		[HideFromJava]
		public override string getSchema()
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.getSchema()Ljava.lang.String;");
		}

		[HideFromJava]
		public override void abort(java.util.concurrent.Executor executor)
		{
			// Only the no-argument abort is implemented; this Executor overload throws.
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.abort(Ljava.util.concurrent.Executor;)V");
		}

		[HideFromJava]
		public override void setNetworkTimeout(java.util.concurrent.Executor executor, int milliseconds)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.setNetworkTimeout(Ljava.util.concurrent.Executor;I)V");
		}

		[HideFromJava]
		public override int getNetworkTimeout()
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.getNetworkTimeout()I");
		}

		[HideFromJava]
		void IDisposable.Dispose()
		{
			// Disposing runs the normal synchronized close, so a using block returns the
			// connection to the pool and is a no-op if the handle is already closed.
			close();
		}
	}
}
