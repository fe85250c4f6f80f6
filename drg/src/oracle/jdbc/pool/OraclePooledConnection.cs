/*
 * Wraps one physical database connection so that a pool can hand out logical connection handles
 * over it and learn when they close or fail. The public constructors either take a connection from
 * the caller or open one through the driver, and all of them go through initialize, which sets up
 * the listener table and clears the close-callback state. getConnection closes any earlier logical
 * handle and asks the physical connection for a new one. logicalClose, close and getConnection's
 * error path notify either the general listener table or a single implicit-cache listener, passing
 * along the last recorded SQLException. Statement-cache calls pass through to the physical
 * connection and do nothing, or return 0, false or null, when it is null. Java serialization
 * stores listeners, flags and the close callback in the connectionProperty table, and reconnects
 * from that table when the object is read back.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization;
using System.Security;
using IKVM.Attributes;
using IKVM.Runtime;

namespace oracle.jdbc.pool
{
	[Implements(new string[] { "javax.sql.PooledConnection", "java.io.Serializable" })]
	[Serializable]
	public class OraclePooledConnection : global::java.lang.Object, ISerializable, global::javax.sql.PooledConnection, global::java.io.Serializable.__Interface
	{
		// Keys into the connectionProperty table and into the Properties stored under
		// connection_properties_string. writeObject and readObject must use the same key strings,
		// or the restored values come back null.
		public const string url_string = "connection_url";
		public const string pool_auto_commit_string = "pool_auto_commit";
		public const string object_type_map = "obj_type_map";
		public const string transaction_isolation = "trans_isolation";
		public const string statement_cache_size = "stmt_cache_size";
		public const string isClearMetaData = "stmt_cache_clear_metadata";
		public const string ImplicitStatementCachingEnabled = "ImplicitStatementCachingEnabled";
		public const string ExplicitStatementCachingEnabled = "ExplicitStatementCachingEnabled";
		public const string LoginTimeout = "LoginTimeout";
		public const string connect_auto_commit_string = "connect_auto_commit";
		public const string implicit_caching_enabled = "implicit_cache_enabled";
		public const string explicit_caching_enabled = "explict_cache_enabled";
		public const string connection_properties_string = "connection_properties";
		public const string event_listener_string = "event_listener";
		public const string sql_exception_string = "sql_exception";
		public const string close_callback_string = "close_callback";
		public const string private_data = "private_data";
		// Each listener is stored as both key and value, so adding the same listener twice keeps
		// one entry. callListener walks the keys and looks up each value.
		private global::java.util.Hashtable eventListeners;
		// The last recorded error. Every ConnectionEvent built by callListener or
		// callImplicitCacheListener carries it, close events included, and a new error replaces
		// the old one.
		private global::java.sql.SQLException sqlException;
		// Passed to getLogicalConnection for each new handle. It starts true, and the (Connection,
		// bool) constructor overrides it.
		protected internal bool autoCommit = true;
		// At most one listener is kept here. A second registration is refused, and close clears
		// the field.
		private global::javax.sql.ConnectionEventListener iccEventListener;
		// Not written by default serialization. readObject rebuilds physicalConn by reconnecting,
		// while logicalHandle stays null until getConnection runs.
		[NonSerialized]
		protected internal global::oracle.jdbc.@internal.OracleConnection logicalHandle;
		[NonSerialized]
		protected internal global::oracle.jdbc.@internal.OracleConnection physicalConn;
		private global::java.util.Hashtable connectionProperty;
		// When non-null, logicalClose takes the implicit-cache path instead of notifying the
		// general listeners.
		public global::java.util.Properties cachedConnectionAttributes;
		public global::java.util.Properties unMatchedCachedConnAttr;
		// The value 4096 makes logicalCloseForImplicitConnectionCache report an error event
		// instead of a closed event.
		public int closeOption;
		// Built by setUserName from two strings and used as the key into the implicit-cache
		// HashMap.
		private string pcKey;
		private global::oracle.jdbc.driver.OracleCloseCallback closeCallback;
		private object privateData;
		private long lastAccessedTime;
		protected internal string dataSourceInstanceNameKey;
		protected internal string dataSourceHostNameKey;
		protected internal string dataSourceDbUniqNameKey;
		protected internal bool connectionMarkedDown;
		protected internal bool needToAbort;
		// The field initializer runs before any constructor body, so the string constructors can
		// connect through it. readObject creates a new driver because this field is not
		// serialized.
		[NonSerialized]
		protected internal global::oracle.jdbc.driver.OracleDriver oracleDriver = new global::oracle.jdbc.driver.OracleDriver();
		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		public const string BUILD_DATE = "Sat_Feb__2_11:39:41_PST_2008";
		// writeObject puts entries into connectionProperty, which is assigned only here and in
		// readObject.
		public void setProperties(global::java.util.Hashtable h)
		{
			connectionProperty = h;
		}
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual global::java.sql.Connection getPhysicalHandle()
		{
			return physicalConn;
		}
		
		[LineNumberTable(new byte[]
			{
				161, 109, 136, 232, 70, 200, 103, 143
			})]
		public virtual void logicalClose()
		{
			// The implicit-cache path returns before taking the lock and never notifies the
			// general listener table.
			if (cachedConnectionAttributes != null)
			{
				logicalCloseForImplicitConnectionCache();
				return;
			}
			lock (this)
			{
				// Event code 1 makes callListener call connectionClosed on each registered
				// listener.
				callListener(1);
			}
		}
		[LineNumberTable(new byte[]
			{
				163, 21, 135
			})]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual global::javax.transaction.xa.XAResource getXAResource()
		{
			// The return below is reached only if throwSqlException returns normally.
			global::oracle.jdbc.driver.DatabaseError.throwSqlException(23);
			return null;
		}
		[LineNumberTable(new byte[]
			{
				122, 232, 159, 157, 103, 103, 199, 167, 167,
				135, 135, 103, 103, 135, 167, 103, 167, 168, 103,
				103, 103, 103, 135, 235, 160, 68, 103
			})]
		public OraclePooledConnection(global::java.sql.Connection c)
		{
			// c may be null (the parameterless constructor passes null). In that case
			// getConnection later reports an error instead of returning a handle.
			initialize(c);
		}
		[LineNumberTable(new byte[]
			{
				160, 89, 108, 141, 103, 103, 104
			})]
		private void initialize(global::java.sql.Connection c)
		{
			// The cast fails for any connection that is not the driver's internal connection type.
			physicalConn = (global::oracle.jdbc.@internal.OracleConnection)c;
			// A fresh table drops any listeners set earlier. readObject relies on this and then
			// overwrites the table from the stored properties.
			eventListeners = new global::java.util.Hashtable(10);
			closeCallback = null;
			privateData = null;
			lastAccessedTime = 0L;
		}
		
		[LineNumberTable(new byte[]
			{
				161, 136, 104, 193, 140, 141, 136, 140, 210,
				100, 105, 100, 137
			})]
		private void callListener(int ev_type)
		{
			// The table can be null after readObject when no listener table was stored.
			if (eventListeners == null)
			{
				return;
			}
			global::java.util.Enumeration enumeration = eventListeners.keys();
			// One event object is shared by all listeners and carries whatever sqlException holds
			// at this moment.
			global::javax.sql.ConnectionEvent ev = new global::javax.sql.ConnectionEvent(this, sqlException);
			while (enumeration.hasMoreElements())
			{
				global::javax.sql.ConnectionEventListener key = (global::javax.sql.ConnectionEventListener)enumeration.nextElement();
				global::javax.sql.ConnectionEventListener value = (global::javax.sql.ConnectionEventListener)eventListeners.get(key);
				// Only codes 1 and 2 act; any other code walks the table without calling anything.
				// For example, code 2 calls connectionErrorOccurred on every listener.
				if (ev_type == 1)
				{
					value.connectionClosed(ev);
				}
				else if (ev_type == 2)
				{
					value.connectionErrorOccurred(ev);
				}
			}
		}
		
		[LineNumberTable(new byte[]
			{
				161, 169, 104, 129, 173, 244, 69, 140, 226,
				69, 236, 69
			})]
		private void callImplicitCacheListener(int ev_type)
		{
			if (iccEventListener == null)
			{
				return;
			}
			global::javax.sql.ConnectionEvent ev = new global::javax.sql.ConnectionEvent(this, sqlException);
			// Only codes 101 and 102 act, mirroring 1 and 2 in callListener but for the single
			// implicit-cache listener.
			switch (ev_type)
			{
				case 101:
					iccEventListener.connectionClosed(ev);
					break;
				case 102:
					iccEventListener.connectionErrorOccurred(ev);
					break;
			}
		}

		[LineNumberTable(new byte[]
			{
				161, 89, 141, 202, 136
			})]
		public virtual void logicalCloseForImplicitConnectionCache()
		{
			// For example, closeOption 4096 sends code 102 (error event), and any other value,
			// such as 0, sends code 101 (closed event).
			if (closeOption == 4096)
			{
				callImplicitCacheListener(102);
				return;
			}
			callImplicitCacheListener(101);
		}
		
		[LineNumberTable(new byte[]
			{
				158, 245, 131, 100, 199, 104, 109
			})]
		[MethodImpl(MethodImplOptions.Synchronized)]
		[Obsolete]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setStmtCacheSize(int i, bool b)
		{
			// The bool is turned into an int and back unchanged before it is passed on.
			int cacheClearMetaData = (b ? 1 : 0);
			// A negative size is rejected before the null check, so it raises an error even when
			// there is no physical connection.
			if (i < 0)
			{
				global::oracle.jdbc.driver.DatabaseError.throwSqlException(68);
			}
			if (physicalConn == null)
			{
				return;
			}
			((global::oracle.jdbc.OracleConnection)physicalConn).setStmtCacheSize(i, cacheClearMetaData != 0);
		}
		
		[LineNumberTable(new byte[]
			{
				162, 32, 104, 108
			})]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setStatementCacheSize(int i)
		{
			if (physicalConn != null)
			{
				((global::oracle.jdbc.OracleConnection)physicalConn).setStatementCacheSize(i);
			}
		}
		
		[LineNumberTable(new byte[]
			{
				158, 224, 131, 104, 108
			})]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setImplicitCachingEnabled(bool b)
		{
			int cachingEnabled = (b ? 1 : 0);
			if (physicalConn != null)
			{
				((global::oracle.jdbc.OracleConnection)physicalConn).setImplicitCachingEnabled(cachingEnabled != 0);
			}
		}
		
		[LineNumberTable(new byte[]
			{
				158, 214, 99, 104, 108
			})]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setExplicitCachingEnabled(bool b)
		{
			int cachingEnabled = (b ? 1 : 0);
			if (physicalConn != null)
			{
				((global::oracle.jdbc.OracleConnection)physicalConn).setExplicitCachingEnabled(cachingEnabled != 0);
			}
		}
		
		// Leaves physicalConn null, so statement-cache calls do nothing and getConnection reports
		// an error.
		[LineNumberTable(new byte[]
			{
				64, 204
			})]
		public OraclePooledConnection()
			: this((global::java.sql.Connection)null)
		{
		}

		[LineNumberTable(new byte[]
			{
				76, 232, 11, 103, 103, 199, 167, 167, 135, 135,
				103, 103, 135, 167, 103, 167, 168, 103, 103, 103,
				103, 135, 235, 86, 146, 99, 135, 103
			})]
		[Throws(new string[] { "java.sql.SQLException" })]
		public OraclePooledConnection(string str)
		{
			global::java.sql.Connection conn;
			// Connects with an empty Properties set. A null connection raises error 67 before
			// initialize is reached.
			if ((conn = oracleDriver.connect(str, new global::java.util.Properties())) == null)
			{
				global::oracle.jdbc.driver.DatabaseError.throwSqlException(67);
			}

			initialize(conn);
		}

		[LineNumberTable(new byte[]
			{
				98, 232, 159, 181, 103, 103, 199, 167, 167, 135,
				135, 103, 103, 135, 167, 103, 167, 168, 103, 103,
				103, 103, 135, 235, 108, 134, 109, 141, 142, 99,
				135, 103
			})]
		[Throws(new string[] { "java.sql.SQLException" })]
		public OraclePooledConnection(string str1, string str2, string str3)
		{
			// str2 and str3 go into the driver properties as user and password, and str1 is the
			// connect URL.
			global::java.util.Properties props = new global::java.util.Properties();
			props.put("user", str2);
			props.put("password", str3);
			global::java.sql.Connection conn;
			if ((conn = oracleDriver.connect(str1, props)) == null)
			{
				global::oracle.jdbc.driver.DatabaseError.throwSqlException(67);
			}

			initialize(conn);
		}

		[LineNumberTable(new byte[]
			{
				159, 95, 67, 233, 69, 103
			})]
		public OraclePooledConnection(global::java.sql.Connection c, bool b)
			: this(c)
		{
			// Runs after this(c), so it overrides the default true.
			autoCommit = b;
		}
		
		[LineNumberTable(new byte[]
			{
				160, 109, 104, 146, 110
			})]
		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual void addConnectionEventListener(global::javax.sql.ConnectionEventListener cel)
		{
			// Records an error instead of throwing. The caller gets no signal, but the next event
			// sent carries this exception.
			if (eventListeners == null)
			{
				sqlException = new global::java.sql.SQLException("Listener Hashtable Null");
				return;
			}
			eventListeners.put(cel, cel);
		}
		
		[LineNumberTable(new byte[]
			{
				160, 126, 104, 151, 200, 246, 69, 226, 60, 225,
				70, 167, 104, 177, 136, 167, 103
			})]
		[MethodImpl(MethodImplOptions.Synchronized)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void close()
		{
			// Callbacks bracket the close: beforeClose sees the still-open physical connection,
			// and afterClose runs after the field has been nulled. Both receive privateData.
			if (closeCallback != null)
			{
				closeCallback.beforeClose(physicalConn, privateData);
			}
			if (physicalConn != null)
			{
				// Errors from closing are ignored, so the afterClose callback and the listeners
				// still run.
				try
				{
					((global::java.sql.Connection)physicalConn).close();
				}
				catch (global::java.sql.SQLException)
				{
				}
				physicalConn = null;
			}
			if (closeCallback != null)
			{
				closeCallback.afterClose(privateData);
			}
			// iccEventListener is cleared before notification, so only the general listeners hear
			// of this close, and they hear it as an error event (code 2), not a closed one.
			lastAccessedTime = 0L;
			iccEventListener = null;
			callListener(2);
		}
		
		[LineNumberTable(new byte[]
			{
				160, 171, 136, 176, 135, 134, 226, 71, 232, 69,
				204, 255, 16, 82, 226, 50, 129, 167, 103, 232,
				69, 134, 226, 70
			})]
		[MethodImpl(MethodImplOptions.Synchronized)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual global::java.sql.Connection getConnection()
		{
			// With no physical connection, the error is recorded and sent to the general listeners
			// before error 8 is raised.
			if (physicalConn == null)
			{
				sqlException = new global::java.sql.SQLException("Physical Connection doesn't exis");
				callListener(2);
				global::oracle.jdbc.driver.DatabaseError.throwSqlException(8);
				return null;
			}
			try
			{
				// Only one logical handle is live at a time. The previous one is closed internally
				// before a new one replaces it.
				if (logicalHandle != null)
				{
					logicalHandle.closeInternal(false);
				}
				logicalHandle = (global::oracle.jdbc.@internal.OracleConnection)physicalConn.getLogicalConnection(this, autoCommit);
			}
			catch (global::java.sql.SQLException ex)
			{
				// The driver's exception is kept in sqlException for the listeners, while the
				// caller receives error 8 instead.
				sqlException = ex;
				callListener(2);
				callImplicitCacheListener(102);
				global::oracle.jdbc.driver.DatabaseError.throwSqlException(8);
				return null;
			}
			return logicalHandle;
		}
		
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual global::java.sql.Connection getLogicalHandle()
		{
			return logicalHandle;
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setLastAccessedTime(long l)
		{
			lastAccessedTime = l;
		}
		
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual long getLastAccessedTime()
		{
			return lastAccessedTime;
		}
		
		// Replaces any earlier callback and data. privateData is handed to both beforeClose and
		// afterClose in close.
		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual void registerCloseCallback(global::oracle.jdbc.driver.OracleCloseCallback occ, object obj)
		{
			closeCallback = occ;
			privateData = obj;
		}
		
		[LineNumberTable(new byte[]
			{
				161, 46, 104, 146, 109
			})]
		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual void removeConnectionEventListener(global::javax.sql.ConnectionEventListener cel)
		{
			if (eventListeners == null)
			{
				sqlException = new global::java.sql.SQLException("Listener Hashtable Null");
				return;
			}
			// Removing a listener that was never added leaves the table unchanged.
			eventListeners.remove(cel);
		}
		
		[LineNumberTable(new byte[]
			{
				161, 63, 104, 178, 103
			})]
		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual void registerImplicitCacheConnectionEventListener(global::javax.sql.ConnectionEventListener cel)
		{
			// The first registered listener is kept, and a later one only records an error in
			// sqlException.
			if (iccEventListener != null)
			{
				sqlException = new global::java.sql.SQLException("Implicit cache listener already registered");
				return;
			}
			iccEventListener = cel;
		}
		
		[LineNumberTable(new byte[]
			{
				161, 217, 104
			})]
		[MethodImpl(MethodImplOptions.Synchronized)]
		[Obsolete]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setStmtCacheSize(int i)
		{
			// Same as the two-argument overload with metadata clearing off.
			setStmtCacheSize(i, false);
		}
		
		[LineNumberTable(new byte[]
			{
				162, 9, 104, 142
			})]
		[MethodImpl(MethodImplOptions.Synchronized)]
		[Obsolete]
		public virtual int getStmtCacheSize()
		{
			// This getter and the ones below return 0, false or null when there is no physical
			// connection, instead of raising an error.
			if (physicalConn != null)
			{
				return ((global::oracle.jdbc.OracleConnection)physicalConn).getStmtCacheSize();
			}
			return 0;
		}
		
		[LineNumberTable(new byte[]
			{
				162, 49, 104, 142
			})]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual int getStatementCacheSize()
		{
			if (physicalConn != null)
			{
				return ((global::oracle.jdbc.OracleConnection)physicalConn).getStatementCacheSize();
			}
			return 0;
		}
		
		[LineNumberTable(new byte[]
			{
				162, 88, 104, 142
			})]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual bool getImplicitCachingEnabled()
		{
			return physicalConn != null && ((global::oracle.jdbc.OracleConnection)physicalConn).getImplicitCachingEnabled();
		}
		
		[LineNumberTable(new byte[]
			{
				162, 127, 104, 142
			})]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual bool getExplicitCachingEnabled()
		{
			return physicalConn != null && ((global::oracle.jdbc.OracleConnection)physicalConn).getExplicitCachingEnabled();
		}
		
		[LineNumberTable(new byte[]
			{
				162, 146, 104, 107
			})]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void purgeImplicitCache()
		{
			if (physicalConn != null)
			{
				((global::oracle.jdbc.OracleConnection)physicalConn).purgeImplicitCache();
			}
		}
		
		[LineNumberTable(new byte[]
			{
				162, 163, 104, 107
			})]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void purgeExplicitCache()
		{
			if (physicalConn != null)
			{
				((global::oracle.jdbc.OracleConnection)physicalConn).purgeExplicitCache();
			}
		}
		
		[LineNumberTable(new byte[]
			{
				162, 184, 104, 143
			})]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual global::java.sql.PreparedStatement getStatementWithKey(string str)
		{
			if (physicalConn != null)
			{
				return ((global::oracle.jdbc.OracleConnection)physicalConn).getStatementWithKey(str);
			}
			return null;
		}
		
		[LineNumberTable(new byte[]
			{
				162, 207, 104, 143
			})]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual global::java.sql.CallableStatement getCallWithKey(string str)
		{
			if (physicalConn != null)
			{
				return ((global::oracle.jdbc.OracleConnection)physicalConn).getCallWithKey(str);
			}
			return null;
		}
		
		[LineNumberTable(new byte[]
			{
				162, 220, 104, 142
			})]
		public virtual bool isStatementCacheInitialized()
		{
			return physicalConn != null && physicalConn.isStatementCacheInitialized();
		}
		
		[LineNumberTable(new byte[]
			{
				162, 236, 124
			})]
		public void setUserName(string str1, string str2)
		{
			// The two strings are joined with no separator. For example, ("u1", "ORG") gives the
			// key "u1ORG".
			pcKey = new global::java.lang.StringBuffer().append(str1).append(str2).toString();
		}
		
		[LineNumberTable(871)]
		internal OracleConnectionCacheEntry addToImplicitCache(global::java.util.HashMap connCacheHash, OracleConnectionCacheEntry entry)
		{
			// HashMap.put returns the entry previously stored under pcKey, or null if there was
			// none.
			return (OracleConnectionCacheEntry)connCacheHash.put(pcKey, entry);
		}
		
		[LineNumberTable(879)]
		internal OracleConnectionCacheEntry removeFromImplictCache(global::java.util.HashMap connCacheHash)
		{
			// Returns the entry stored under pcKey, or null if none.
			return (OracleConnectionCacheEntry)connCacheHash.get(pcKey);
		}
		
		[LineNumberTable(887)]
		internal bool isSameUser(string user_, string org)
		{
			int isSame;
			// A null user or org gives false. Otherwise org is uppercased, appended to user and
			// compared to pcKey ignoring case. For example, pcKey "u1ORG" matches ("U1", "org")
			// because "U1ORG" equals it ignoring case.
			if (user_ != null && org != null && global::java.lang.String.instancehelper_equalsIgnoreCase(pcKey, new global::java.lang.StringBuffer().append(user_).append(global::java.lang.String.instancehelper_toUpperCase(org)).toString()))
			{
				isSame = 1;
			}
			else
			{
				isSame = 0;
			}

			return isSame != 0;
		}
		
		[LineNumberTable(new byte[]
			{
				163, 33, 230, 73, 140, 104, 151, 104, 151, 159,
				17, 104, 151, 104, 151, 108, 253, 69, 226, 61,
				129, 134
			})]
		[Throws(new string[] { "java.io.IOException" })]
		private void writeObject(global::java.io.ObjectOutputStream s)
		{
			// Default fields are written first, and readObject reads them back in the same order
			// before reading the table.
			s.defaultWriteObject();
			try
			{
				// The physical connection is asked to fill in the properties for this object
				// before the extra entries below are added.
				physicalConn.getPropertyForPooledConnection(this);
				if (eventListeners != null)
				{
					connectionProperty.put(event_listener_string, eventListeners);
				}
				if (sqlException != null)
				{
					connectionProperty.put(sql_exception_string, sqlException);
				}
				// autoCommit is stored as the string "true" or "false", which readObject compares
				// against "true".
				connectionProperty.put(pool_auto_commit_string, new global::java.lang.StringBuffer().append("").append(autoCommit).toString());
				if (closeCallback != null)
				{
					connectionProperty.put(close_callback_string, closeCallback);
				}
				if (privateData != null)
				{
					connectionProperty.put(private_data, privateData);
				}
				// After the table is written, the physical connection is closed, so this object no
				// longer has a live physical connection.
				s.writeObject(connectionProperty);
				((global::java.sql.Connection)physicalConn).close();
			}
			catch (global::java.sql.SQLException ex)
			{
				// The SQLException is wrapped because writeObject is declared to throw only
				// IOException.
				throw new global::java.io.IOException(ex);
			}
		}

		[LineNumberTable(new byte[]
			{
				163, 75, 134, 241, 71, 150, 140, 139, 206, 135,
				155, 155, 159, 6, 155, 150, 182, 99, 140, 141,
				141, 141, 137, 136, 136, 109, 114, 137, 135, 109,
				114, 137, 135, 255, 31, 69, 226, 61, 130, 135
			})]
		[Throws(new string[] { "java.io.IOException", "java.lang.ClassNotFoundException", "java.sql.SQLException" })]
		private void readObject(global::java.io.ObjectInputStream s)
		{
			s.defaultReadObject();
			// The table must be read right after the default fields, matching the order used in
			// writeObject.
			connectionProperty = (global::java.util.Hashtable)s.readObject();
			global::java.util.Properties props;
			string url;
			global::java.sql.Connection conn;
			global::java.util.Map map;
			string str_isolation;
			int stmt_cache_limit;
			try
			{
				props = (global::java.util.Properties)connectionProperty.get(connection_properties_string);
				url = props.getProperty(url_string);
				// The driver field is not serialized, so a new one is needed before reconnecting
				// with the stored URL and properties.
				oracleDriver = new global::oracle.jdbc.driver.OracleDriver();
				conn = oracleDriver.connect(url, props);
				// initialize resets the listener table and callback, and the lines below then
				// restore them from the stored table.
				initialize(conn);
				eventListeners = (global::java.util.Hashtable)connectionProperty.get(event_listener_string);
				sqlException = (global::java.sql.SQLException)connectionProperty.get(sql_exception_string);
				// Any value other than the exact string "true" restores autoCommit as false.
				autoCommit = global::java.lang.String.instancehelper_equals((string)connectionProperty.get(pool_auto_commit_string), "true");
				closeCallback = (global::oracle.jdbc.driver.OracleCloseCallback)connectionProperty.get(close_callback_string);
				privateData = connectionProperty.get(private_data);
				map = (global::java.util.Map)connectionProperty.get(object_type_map);
				if (map != null)
				{
					((global::oracle.jdbc.OracleConnection)conn).setTypeMap(map);
				}
				str_isolation = props.getProperty(transaction_isolation);
				// The isolation level is stored as a decimal string. A missing or non-numeric
				// value throws and ends the restore in the handler below.
				conn.setTransactionIsolation(global::java.lang.Integer.parseInt(str_isolation));
				str_isolation = props.getProperty(statement_cache_size);
				stmt_cache_limit = global::java.lang.Integer.parseInt(str_isolation);
				// -1 leaves statement caching as the new connection set it. For example, "20" sets
				// the cache size to 20 and then applies both caching flags.
				if (stmt_cache_limit != -1)
				{
					setStatementCacheSize(stmt_cache_limit);
					str_isolation = props.getProperty(implicit_caching_enabled);
					// A flag is on only for a case-insensitive "true". An absent property turns
					// caching off.
					if (str_isolation != null && global::java.lang.String.instancehelper_equalsIgnoreCase(str_isolation, "true"))
					{
						setImplicitCachingEnabled(true);
					}
					else
					{
						setImplicitCachingEnabled(false);
					}
					str_isolation = props.getProperty(explicit_caching_enabled);
					if (str_isolation != null && global::java.lang.String.instancehelper_equalsIgnoreCase(str_isolation, "true"))
					{
						setExplicitCachingEnabled(true);
					}
					else
					{
						setExplicitCachingEnabled(false);
					}
				}
				// This is the connection's own auto-commit, read from the driver properties, and
				// is separate from the pool-level autoCommit restored above.
				conn.setAutoCommit(global::java.lang.String.instancehelper_equals((string)props.get(connect_auto_commit_string), "true"));
			}
			catch (Exception ex)
			{
				// Exceptions that map to Java exceptions are printed and readObject returns with
				// the state reached so far; any other exception is rethrown.
				global::java.lang.Exception mapped = ByteCodeHelper.MapException<global::java.lang.Exception>(ex, ByteCodeHelper.MapFlags.None);
				if (mapped == null)
				{
					throw;
				}
				global::java.lang.Throwable.instancehelper_printStackTrace(mapped);
			}
		}
		
		// Lets this object be passed where the Java Serializable interface type is expected, by
		// storing the reference in that wrapper.
		[HideFromJava]
		public static implicit operator global::java.io.Serializable(OraclePooledConnection reference_)
		{
			global::java.io.Serializable result;
			result.__ref = reference_;
			return result;
		}

		// Statement event listeners are not supported, and both interface methods throw
		// AbstractMethodError.
		[HideFromJava]
		void global::javax.sql.PooledConnection.addStatementEventListener(global::javax.sql.StatementEventListener listener)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.pool.OraclePooledConnection.addStatementEventListener(Ljavax.sql.StatementEventListener;)V");
		}

		[HideFromJava]
		void global::javax.sql.PooledConnection.removeStatementEventListener(global::javax.sql.StatementEventListener listener)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.pool.OraclePooledConnection.removeStatementEventListener(Ljavax.sql.StatementEventListener;)V");
		}

		// .NET serialization is routed through the Java-style serialization helper, so the
		// writeObject logic above governs what is stored.
		[SecurityCritical]
		[HideFromJava]
		protected virtual void GetObjectData(SerializationInfo info, StreamingContext context)
		{
			global::ikvm.@internal.Serialization.writeObject(this, info);
		}

		void ISerializable.GetObjectData(SerializationInfo info, StreamingContext context)
		{
			GetObjectData(info, context);
		}

		// Restores through the same helper, so readObject logic, including reconnecting, runs for
		// .NET deserialization too.
		[HideFromJava]
		protected OraclePooledConnection(SerializationInfo info, StreamingContext context)
		{
			global::ikvm.@internal.Serialization.readObject(this, info);
		}
		
	}
}
