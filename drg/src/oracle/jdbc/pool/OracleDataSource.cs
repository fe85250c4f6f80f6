/*
 * Implements a JDBC DataSource that turns its settings (driver type, host, port, service, SID or
 * TNS entry) into a connection URL and opens connections either directly through the driver or
 * through an implicit connection cache. The two-argument getConnection snapshots settings into a
 * Properties object under the instance lock, then getPhysicalConnection merges them with stored
 * connection properties, connects outside the lock and applies statement-cache settings to the new
 * connection. Once connection caching is enabled, every getConnection overload routes to the
 * implicit cache, which cacheInitialize creates through the shared cache manager. Fast connection
 * failover can be turned on per instance or by a system property read once in the static
 * constructor, and it is tied to a spawn-new-thread-to-cancel connection property. The instance
 * can be stored as a JNDI Reference or serialized, and after deserialization the transient cache
 * manager and driver are recreated when needed.
 */
using IKVM.Attributes;
using IKVM.Runtime;
using System;
using System.CodeDom.Compiler;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization;
using System.Security.Permissions;
using System.Threading;
using ikvm.@internal;
using ikvm.lang;
using ikvm.extensions;
using java.io;
using java.lang;
using java.lang.reflect;
using java.net;
using java.security;
using java.sql;
using java.util;
using java.util.jar;
using java.util.logging;
using javax.naming;
using javax.sql;
using oracle.jdbc.driver;

namespace oracle.jdbc.pool
{
	[Implements(new string[]
	{
		"javax.sql.DataSource",
		"java.io.Serializable",
		"javax.naming.Referenceable"
	})]
	[Serializable]
	public class OracleDataSource : java.lang.Object, ISerializable, Serializable.__Interface, DataSource, CommonDataSource, Wrapper, Referenceable
	{
		// Set through setLogWriter, which also hands the writer to OracleLog; trace only checks it
		// for null.
		protected internal PrintWriter logWriter;

		// Zero means no timeout is passed on; getPhysicalConnection multiplies a nonzero value by
		// 1000 for oracle.net.CONNECT_TIMEOUT, so 5 becomes "5000".
		protected internal int loginTimeout;

		protected internal string databaseName;

		protected internal string serviceName;

		protected internal string dataSourceName;

		protected internal string description;

		protected internal string networkProtocol;

		// Zero counts as unset: addRefProperties skips it, but makeURL still writes it into the
		// descriptor as PORT=0.
		protected internal int portNumber;

		protected internal string user;

		protected internal string password;

		protected internal string serverName;

		// Either built by makeURL from the other fields or set by setURL; urlExplicit tells the
		// two cases apart.
		protected internal string url;

		protected internal string driverType;

		protected internal string tnsEntry;

		// A nonzero value travels as stmt_cache_size and, when no caching flags are given, also
		// turns on both implicit and explicit statement caching in getPhysicalConnection.
		protected internal int maxStatements;

		protected internal bool implicitCachingEnabled;

		protected internal bool explicitCachingEnabled;

		// Not serialized; stays null until cacheInitialize runs, and its presence blocks turning
		// connection caching off.
		[NonSerialized]
		internal OracleImplicitConnectionCache implicitCache;

		// Not serialized, so readObject fetches it again when caching was enabled.
		[NonSerialized]
		protected internal OracleConnectionCacheManager cacheManager;

		protected internal string connCacheName;

		protected internal Properties connCacheProperties;

		// Held as a private clone when set through setConnectionProperties;
		// setSpawnNewThreadToCancel adds or removes one key in it.
		protected internal Properties connectionProperties;

		// When true, each getConnection overload goes to the implicit cache instead of opening a
		// physical connection directly.
		protected internal bool connCachingEnabled;

		protected internal bool fastConnFailover;

		protected internal string onsConfigStr;

		// Checked by setConnectionCachingEnabled and processFastConnectionFailoverSysProperty;
		// when false, caching and failover cannot be switched on.
		public bool isOracleDataSource;

		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static bool fastConnectionFailoverSysProperty;

		// Set by setURL with a non-null value; makeURL then leaves url untouched. setURL(null)
		// clears url but leaves this true.
		private bool urlExplicit;

		// Set by makeURL for the kprb driver type and never cleared, so getPhysicalConnection then
		// uses the driver's default connection.
		private bool useDefaultConnection;

		[NonSerialized]
		protected internal global::oracle.jdbc.driver.OracleDriver driver;

		// Connection-property key kept in step with fastConnFailover and stripped by
		// filterConnectionProperties.
		private const string spawnNewThreadToCancelProperty = "oracle.jdbc.spawnNewThreadToCancel";

		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:41_PST_2008";

		[LineNumberTable(new byte[] { 56, 232, 8, 103, 167, 103, 103, 107, 103, 107, 103, 103, 103, 103, 103, 103, 103, 103, 103, 135, 103, 103, 103, 103, 103, 103, 103, 103, 231, 87, 103, 103, 235, 72, 102 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public OracleDataSource()
		{
			this.logWriter = null;
			this.loginTimeout = 0;
			this.databaseName = null;
			this.serviceName = null;
			this.dataSourceName = "OracleDataSource";
			this.description = null;
			this.networkProtocol = "tcp";
			this.portNumber = 0;
			this.user = null;
			this.password = null;
			this.serverName = null;
			this.url = null;
			this.driverType = null;
			this.tnsEntry = null;
			this.maxStatements = 0;
			this.implicitCachingEnabled = false;
			this.explicitCachingEnabled = false;
			this.implicitCache = null;
			this.cacheManager = null;
			this.connCacheName = null;
			this.connCacheProperties = null;
			this.connectionProperties = null;
			this.connCachingEnabled = false;
			this.fastConnFailover = false;
			this.onsConfigStr = null;
			this.isOracleDataSource = true;
			this.urlExplicit = false;
			this.useDefaultConnection = false;
			this.driver = new global::oracle.jdbc.driver.OracleDriver();
			// Runs last so that isOracleDataSource is already true and the property it may add to
			// connectionProperties is not overwritten by the null assignment above.
			this.processFastConnectionFailoverSysProperty();
		}

		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setImplicitCachingEnabled(bool b)
		{
			this.implicitCachingEnabled = b;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual void setNetworkProtocol(string str)
		{
			this.networkProtocol = str;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual void setURL(string str)
		{
			this.url = str;
			if (this.url != null)
			{
				this.urlExplicit = true;
			}
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual void setUser(string str)
		{
			this.user = str;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual void setPassword(string str)
		{
			this.password = str;
		}

		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[] { 107, 98, 98, 136, 103, 103, 143 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual Connection getConnection()
		{
			// Reads user and password under the lock so both come from the same moment, then
			// connects without holding the lock.
			object obj = this;
			Monitor.Enter(obj);
			string text = null;
			string text2 = null;
			try
			{
				text = this.user;
				text2 = this.password;
			}
			finally
			{
				Monitor.Exit(obj);
			}
			return this.getConnection(text, text2);
		}

		[LineNumberTable(new byte[] { 167, 1, 162, 131, 108, 103, 98, 136, 236, 69, 144, 234, 69, 172 })]
		[Modifiers(Modifiers.Public | Modifiers.Static | Modifiers.Final)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public static Properties filterConnectionProperties(Properties p)
		{
			// Returns a clone with every key whose name contains "password" in any letter case
			// removed, plus the spawn-cancel key; for example "Password" and
			// "oracle.jdbc.password" go, "user" stays. A null input gives null.
			Properties properties = null;
			if (p != null)
			{
				properties = (Properties)p.clone();
				Enumeration enumeration = properties.propertyNames();
				while (enumeration.hasMoreElements())
				{
					string text = (string)enumeration.nextElement();
					if (text != null)
					{
						if (text.matches(".*[P,p][A,a][S,s][S,s][W,w][O,o][R,r][D,d].*"))
						{
							properties.remove(text);
						}
					}
				}
				properties.remove("oracle.jdbc.spawnNewThreadToCancel");
			}
			return properties;
		}

		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[] { 161, 75, 144, 152, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public virtual void close()
		{
			// Does nothing unless caching is on and the cache exists; the cache is removed from
			// the manager by name with a timeout argument of 0 and forgotten, so a later cached
			// getConnection creates a new one.
			if (this.connCachingEnabled && this.implicitCache != null)
			{
				this.cacheManager.removeCache(this.implicitCache.cacheName, 0L);
				this.implicitCache = null;
			}
		}

		[LineNumberTable(new byte[] { 68, 207, 167, 200, 246, 72, 226, 59, 225, 73, 103, 135 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void processFastConnectionFailoverSysProperty()
		{
			// Applies the failover system property: enables caching, obtains the cache manager,
			// turns on failover and adds the spawn-cancel property.
			if (this.isOracleDataSource && OracleDataSource.fastConnectionFailoverSysProperty)
			{
				this.connCachingEnabled = true;
				if (this.cacheManager == null)
				{
					try
					{
						this.cacheManager = OracleConnectionCacheManager.getConnectionCacheManagerInstance();
					}
					catch (SQLException)
					{
					}
				}
				this.fastConnFailover = true;
				this.setSpawnNewThreadToCancel(true);
			}
		}

		[LineNumberTable(new byte[] { 157, 170, 99, 99, 115, 152, 104, 113 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void setSpawnNewThreadToCancel(bool enabled)
		{
			// Removal is skipped when no properties exist, since there is nothing to remove.
			if (enabled)
			{
				if (this.connectionProperties == null)
				{
					this.connectionProperties = new Properties();
				}
				this.connectionProperties.setProperty("oracle.jdbc.spawnNewThreadToCancel", "true");
			}
			else if (this.connectionProperties != null)
			{
				this.connectionProperties.remove("oracle.jdbc.spawnNewThreadToCancel");
			}
		}

		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[] { 160, 70, 98, 98, 168, 207, 136, 230, 69, 255, 1, 72, 104, 114, 99, 109, 99, 109, 104, 159, 12, 104, 159, 12, 111, 104, 99, 231, 70 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual Connection getConnection(string str1, string str2)
		{
			// With caching on, the call goes to the cache with no extra properties, and none of
			// the URL building below happens.
			if (this.connCachingEnabled)
			{
				return this.getConnection(str1, str2, null);
			}
			object obj = this;
			Monitor.Enter(obj);
			Properties properties = null;
			try
			{
				// May rebuild url from the current fields; an invalid driver type is rejected in
				// makeURL before any properties are built.
				this.makeURL();
				if (this.connectionProperties != null)
				{
					// Clones so that adding user, password and the other keys does not change the
					// stored connectionProperties.
					properties = (Properties)this.connectionProperties.clone();
				}
				else
				{
					properties = new Properties();
				}
				if (this.url != null)
				{
					properties.setProperty("connection_url", this.url);
				}
				if (str1 != null)
				{
					properties.setProperty("user", str1);
				}
				if (str2 != null)
				{
					properties.setProperty("password", str2);
				}
				// Numbers become strings because Properties values are strings here; for example
				// loginTimeout 30 becomes "30".
				if (this.loginTimeout != 0)
				{
					properties.setProperty("LoginTimeout", new StringBuffer().append("").append(this.loginTimeout).toString());
				}
				if (this.maxStatements != 0)
				{
					properties.setProperty("stmt_cache_size", new StringBuffer().append("").append(this.maxStatements).toString());
				}
			}
			finally
			{
				Monitor.Exit(obj);
			}
			// Called after the lock is released so a slow connect does not block setters on this
			// instance.
			Connection connection = this.getPhysicalConnection(properties);
			if (connection == null)
			{
				// A driver that returns null instead of a connection is reported as error 67.
				DatabaseError.throwSqlException(67);
			}
			return connection;
		}

		[LineNumberTable(new byte[] { 161, 22, 136, 234, 71, 104, 134, 239, 69 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual Connection getConnection(string str1, string str2, Properties p)
		{
			// This overload is only for cached connections; without caching it reports error 137
			// through DatabaseError.
			if (!this.connCachingEnabled)
			{
				DatabaseError.throwSqlException(137);
			}
			// The cache is built lazily on the first cached request.
			if (this.implicitCache == null)
			{
				this.cacheInitialize();
			}
			return this.implicitCache.getConnection(str1, str2, p);
		}

		[LineNumberTable(new byte[] { 164, 215, 104, 193, 191, 49, 236, 69, 146, 103, 235, 69, 225, 69, 191, 31, 235, 69, 193, 136, 255, 27, 69, 193, 139, 255, 105, 70, 255, 100, 71, 241, 72, 136, 236, 73 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void makeURL()
		{
			// A URL given by setURL is never replaced by one built from the parts.
			if (this.urlExplicit)
			{
				return;
			}
			// Only oci8, oci, thin and kprb are accepted; a null or other driver type is reported
			// as error 67.
			if (this.driverType == null || (!"oci8".Equals(this.driverType) && !"oci".Equals(this.driverType) && !"thin".Equals(this.driverType) && !"kprb".Equals(this.driverType)))
			{
				DatabaseError.throwSqlException(67, "OracleDataSource.makeURL");
			}
			// The server-side kprb type needs no address, and it switches later connects to the
			// driver's default connection.
			if ("kprb".Equals(this.driverType))
			{
				this.useDefaultConnection = true;
				this.url = "jdbc:oracle:kprb:@";
				return;
			}
			// OCI over ipc uses an empty connect string after the at sign.
			if (("oci8".Equals(this.driverType) || "oci".Equals(this.driverType)) && this.networkProtocol != null && "ipc".Equals(this.networkProtocol))
			{
				this.url = "jdbc:oracle:oci:@";
				return;
			}
			// Order of preference: a TNS entry, then a service name, then host, port and SID. For
			// example, thin with tnsEntry "db1" gives "jdbc:oracle:thin:@db1".
			if (this.tnsEntry != null)
			{
				this.url = new StringBuffer().append("jdbc:oracle:").append(this.driverType).append(":@")
					.append(this.tnsEntry)
					.toString();
				return;
			}
			if (this.serviceName != null)
			{
				// For thin, tcp, port 1521, host "h" and service "svc" this yields
				// jdbc:oracle:thin:@(DESCRIPTION=(ADDRESS=(PROTOCOL=tcp)(PORT=1521)(HOST=h))(CONNECT_DATA=(SERVICE_NAME=svc))).
				this.url = new StringBuffer().append("jdbc:oracle:").append(this.driverType).append(":@(DESCRIPTION=(ADDRESS=(PROTOCOL=")
					.append(this.networkProtocol)
					.append(")(PORT=")
					.append(this.portNumber)
					.append(")(HOST=")
					.append(this.serverName)
					.append("))(CONNECT_DATA=(SERVICE_NAME=")
					.append(this.serviceName)
					.append(")))")
					.toString();
				return;
			}
			// Fallback uses databaseName as SID; a null field is written as the text "null".
			this.url = new StringBuffer().append("jdbc:oracle:").append(this.driverType).append(":@(DESCRIPTION=(ADDRESS=(PROTOCOL=")
				.append(this.networkProtocol)
				.append(")(PORT=")
				.append(this.portNumber)
				.append(")(HOST=")
				.append(this.serverName)
				.append("))(CONNECT_DATA=(SID=")
				.append(this.databaseName)
				.append(")))")
				.toString();
			// Records a warning with a null target, advising service-name URLs over SID URLs.
			DatabaseError.addSqlWarning(null, new SQLWarning("URL with SID jdbc:subprotocol:@host:port:sid will be deprecated in 10i\nPlease use URL with SERVICE_NAME as jdbc:subprotocol:@//host:port/service_name"));
			// With failover on, a SID-based URL is rejected as error 67 after url has already been
			// overwritten.
			if (this.fastConnFailover)
			{
				DatabaseError.throwSqlException(67, "OracleDataSource.makeURL");
			}
		}

		[LineNumberTable(new byte[] { 160, 124, 98, 98, 108, 108, 108, 98, 226, 70, 233, 70, 136, 145, 99, 141, 99, 141, 107, 114, 107, 146, 99, 135, 141, 100, 191, 19, 136, 104, 235, 69, 176, 132, 207, 175, 100, 199, 141, 99, 100, 182, 99, 141, 100, 187, 99, 141, 132, 251, 69, 205, 109, 237, 70 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		protected internal virtual Connection getPhysicalConnection(Properties p)
		{
			// Uses the caller's object directly unless stored connection properties exist, in
			// which case a clone of those is used instead and only user and password are carried
			// over from p.
			Properties properties = p;
			string property = p.getProperty("connection_url");
			string property2 = p.getProperty("user");
			string property3 = properties.getProperty("password");
			object obj = this;
			Monitor.Enter(obj);
			string text;
			int num;
			try
			{
				if (this.connectionProperties != null)
				{
					properties = (Properties)this.connectionProperties.clone();
					if (property2 != null)
					{
						properties.put("user", property2);
					}
					if (property3 != null)
					{
						properties.put("password", property3);
					}
				}
				// Falls back to the instance's user and password only where p supplied none.
				if (property2 == null && this.user != null)
				{
					properties.put("user", this.user);
				}
				if (property3 == null && this.password != null)
				{
					properties.put("password", this.password);
				}
				// The URL from p wins; the instance url is only a fallback.
				if (property == null)
				{
					property = this.url;
				}
				// A non-numeric LoginTimeout value makes Integer.parseInt throw
				// NumberFormatException.
				text = p.getProperty("LoginTimeout");
				if (text != null)
				{
					properties.put("oracle.net.CONNECT_TIMEOUT", new StringBuffer().append("").append(Integer.parseInt(text) * 1000).toString());
				}
				// Snapshot taken under the lock so the connect below can run unlocked.
				num = (this.useDefaultConnection ? 1 : 0);
				if (this.driver == null)
				{
					this.driver = new global::oracle.jdbc.driver.OracleDriver();
				}
			}
			finally
			{
				Monitor.Exit(obj);
			}
			Connection connection;
			if (num != 0)
			{
				connection = this.driver.defaultConnection();
			}
			else
			{
				// The merged properties, not p, go to the driver, so keys such as connection_url
				// or stmt_cache_size reach it only when no stored connection properties exist.
				connection = this.driver.connect(property, properties);
			}
			if (connection == null)
			{
				DatabaseError.throwSqlException(67);
			}
			// Post-connect settings are read from p, not from the merged properties, and the
			// returned connection is cast to OracleConnection.
			text = p.getProperty("stmt_cache_size");
			int num2 = 0;
			if (text != null)
			{
				((OracleConnection)connection).setStatementCacheSize(num2 = Integer.parseInt(text));
			}
			// num3 and num4 become 1 only when their property is exactly "true"; absent or any
			// other value leaves 0.
			int num3 = 0;
			text = p.getProperty("ExplicitStatementCachingEnabled");
			if (text != null)
			{
				bool explicitEnabled = text.equals("true");
				num3 = (explicitEnabled ? 1 : 0);
				((OracleConnection)connection).setExplicitCachingEnabled(explicitEnabled);
			}
			int num4 = 0;
			text = p.getProperty("ImplicitStatementCachingEnabled");
			if (text != null)
			{
				bool implicitEnabled = text.equals("true");
				num4 = (implicitEnabled ? 1 : 0);
				((OracleConnection)connection).setImplicitCachingEnabled(implicitEnabled);
			}
			// A positive cache size with neither caching flag set to "true" enables both kinds of
			// statement caching; for example stmt_cache_size "20" alone turns both on.
			if (num2 > 0 && num3 == 0 && num4 == 0)
			{
				((OracleConnection)connection).setImplicitCachingEnabled(true);
				((OracleConnection)connection).setExplicitCachingEnabled(true);
			}
			return connection;
		}

		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[] { 161, 52, 136, 104, 154, 184 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		private void cacheInitialize()
		{
			// Checks again under this method's lock, since getConnection tests implicitCache
			// without it.
			if (this.implicitCache == null)
			{
				// A name set through setConnectionCacheName is reused; otherwise the manager's
				// returned name is kept in connCacheName.
				if (this.connCacheName != null)
				{
					this.cacheManager.createCache(this.connCacheName, this, this.connCacheProperties);
				}
				else
				{
					this.connCacheName = this.cacheManager.createCache(this, this.connCacheProperties);
				}
			}
		}

		// Adds one string address per set field: null strings, zero numbers and false flags are
		// left out. Key spellings such as userName, passWord and tnsentryname are part of the
		// stored form.
		[LineNumberTable(new byte[] { 164, 146, 104, 150, 104, 150, 104, 150, 104, 150, 104, 150, 104, 150, 104, 150, 104, 150, 104, 150, 104, 155, 104, 150, 104, 187, 104, 149, 104, 213, 104, 149, 104, 150, 104, 187, 104, 149, 104, 118 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		protected internal virtual void addRefProperties(Reference r)
		{
			if (this.url != null)
			{
				r.add(new StringRefAddr("url", this.url));
			}
			if (this.user != null)
			{
				r.add(new StringRefAddr("userName", this.user));
			}
			if (this.password != null)
			{
				r.add(new StringRefAddr("passWord", this.password));
			}
			if (this.description != null)
			{
				r.add(new StringRefAddr("description", this.description));
			}
			if (this.driverType != null)
			{
				r.add(new StringRefAddr("driverType", this.driverType));
			}
			if (this.serverName != null)
			{
				r.add(new StringRefAddr("serverName", this.serverName));
			}
			if (this.databaseName != null)
			{
				r.add(new StringRefAddr("databaseName", this.databaseName));
			}
			if (this.serviceName != null)
			{
				r.add(new StringRefAddr("serviceName", this.serviceName));
			}
			if (this.networkProtocol != null)
			{
				r.add(new StringRefAddr("networkProtocol", this.networkProtocol));
			}
			if (this.portNumber != 0)
			{
				r.add(new StringRefAddr("portNumber", Integer.toString(this.portNumber)));
			}
			if (this.tnsEntry != null)
			{
				r.add(new StringRefAddr("tnsentryname", this.tnsEntry));
			}
			if (this.maxStatements != 0)
			{
				r.add(new StringRefAddr("maxStatements", Integer.toString(this.maxStatements)));
			}
			if (this.implicitCachingEnabled)
			{
				r.add(new StringRefAddr("implicitCachingEnabled", "true"));
			}
			if (this.explicitCachingEnabled)
			{
				r.add(new StringRefAddr("explicitCachingEnabled", "true"));
			}
			if (this.connCachingEnabled)
			{
				r.add(new StringRefAddr("connectionCachingEnabled", "true"));
			}
			if (this.connCacheName != null)
			{
				r.add(new StringRefAddr("connectionCacheName", this.connCacheName));
			}
			if (this.connCacheProperties != null)
			{
				// Cache properties are stored as their toString text, not key by key.
				r.add(new StringRefAddr("connectionCacheProperties", this.connCacheProperties.toString()));
			}
			if (this.fastConnFailover)
			{
				r.add(new StringRefAddr("fastConnectionFailoverEnabled", "true"));
			}
			if (this.onsConfigStr != null)
			{
				r.add(new StringRefAddr("onsConfigStr", this.onsConfigStr));
			}
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual void setTNSEntryName(string str)
		{
			this.tnsEntry = str;
		}

		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[] { 159, 26, 163, 136, 131, 135, 136, 237, 73, 136, 103, 103, 103, 103, 233, 78, 170 })]
		public virtual void setConnectionCachingEnabled(bool b)
		{
			// Only instances with isOracleDataSource true may change caching; others are rejected
			// with error 137.
			if (this.isOracleDataSource)
			{
				if (b)
				{
					this.connCachingEnabled = true;
					if (this.cacheManager == null)
					{
						// An exception from the manager here leaves connCachingEnabled already
						// true.
						this.cacheManager = OracleConnectionCacheManager.getConnectionCacheManagerInstance();
					}
				}
				else if (this.implicitCache == null)
				{
					// Turning caching off is ignored once the implicit cache exists; otherwise
					// failover, the spawn-cancel property and the cache name and properties are
					// cleared with it.
					this.connCachingEnabled = false;
					this.fastConnFailover = false;
					this.setSpawnNewThreadToCancel(false);
					this.connCacheName = null;
					this.connCacheProperties = null;
				}
			}
			else
			{
				DatabaseError.throwSqlException(137);
			}
		}

		[LineNumberTable(new byte[] { 160, 243, 98, 98, 136, 136, 138, 103, 103, 143, 234, 69 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual Connection getConnection(Properties p)
		{
			// Requires caching, then uses the stored user and password with the given cache
			// request properties.
			object obj = this;
			Monitor.Enter(obj);
			string text = null;
			string text2 = null;
			try
			{
				if (!this.connCachingEnabled)
				{
					DatabaseError.throwSqlException(137);
				}
				text = this.user;
				text2 = this.password;
			}
			finally
			{
				Monitor.Exit(obj);
			}
			return this.getConnection(text, text2, p);
		}

		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual bool getConnectionCachingEnabled()
		{
			return this.connCachingEnabled;
		}

		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[] { 161, 168, 136, 131, 204, 199 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public virtual void setConnectionCacheName(string str)
		{
			// Ignored when caching is off; a null name with caching on is error 138.
			if (this.connCachingEnabled)
			{
				if (str == null)
				{
					DatabaseError.throwSqlException(138);
				}
				else
				{
					this.connCacheName = str;
				}
			}
		}

		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[] { 161, 196, 112, 140 })]
		public virtual string getConnectionCacheName()
		{
			// Once the cache exists its own name is reported, which can differ from connCacheName
			// if that was never set.
			if (this.connCachingEnabled && this.implicitCache != null)
			{
				return this.implicitCache.cacheName;
			}
			return this.connCacheName;
		}

		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual void setConnectionCacheProperties(Properties p)
		{
			// Ignored when caching is off; the caller's object is stored as is.
			if (this.connCachingEnabled)
			{
				this.connCacheProperties = p;
			}
		}

		[LineNumberTable(new byte[] { 162, 41, 112, 142 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual Properties getConnectionCacheProperties()
		{
			// The live cache's properties take precedence over the stored ones.
			if (this.connCachingEnabled && this.implicitCache != null)
			{
				return this.implicitCache.getConnectionCacheProperties();
			}
			return this.connCacheProperties;
		}

		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[] { 158, 225, 163, 136, 136, 103, 105, 195, 236, 73, 170 })]
		public virtual void setFastConnectionFailoverEnabled(bool b)
		{
			// Needs caching on (error 137 otherwise). While failover is off, the flag and the
			// spawn-cancel property follow b; once on, true is a no-op and false is error 255.
			if (this.connCachingEnabled)
			{
				if (!this.fastConnFailover)
				{
					this.setSpawnNewThreadToCancel((this.fastConnFailover = b));
					return;
				}
				if (!b)
				{
					DatabaseError.throwSqlException(255);
				}
			}
			else
			{
				DatabaseError.throwSqlException(137);
			}
		}

		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual bool getFastConnectionFailoverEnabled()
		{
			return this.fastConnFailover;
		}

		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual string getONSConfiguration()
		{
			return this.onsConfigStr;
		}

		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual void setONSConfiguration(string str)
		{
			this.onsConfigStr = str;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual int getLoginTimeout()
		{
			return this.loginTimeout;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual void setLoginTimeout(int i)
		{
			this.loginTimeout = i;
		}

		[LineNumberTable(new byte[] { 162, 220, 135, 102 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public virtual void setLogWriter(PrintWriter pw)
		{
			this.logWriter = pw;
			// Also passes the writer to OracleLog, which is outside this instance.
			OracleLog.setLogWriter(pw);
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual PrintWriter getLogWriter()
		{
			return this.logWriter;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual string getTNSEntryName()
		{
			return this.tnsEntry;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual void setDataSourceName(string str)
		{
			this.dataSourceName = str;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual string getDataSourceName()
		{
			return this.dataSourceName;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual string getDatabaseName()
		{
			return this.databaseName;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual void setDatabaseName(string str)
		{
			this.databaseName = str;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual void setServiceName(string str)
		{
			this.serviceName = str;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual string getServiceName()
		{
			return this.serviceName;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual void setServerName(string str)
		{
			this.serverName = str;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual string getServerName()
		{
			return this.serverName;
		}

		[LineNumberTable(new byte[] { 163, 189, 104, 230, 69 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual string getURL()
		{
			// An implicit URL is rebuilt on each call, so it reflects the current fields and can
			// be rejected if the driver type is invalid.
			if (!this.urlExplicit)
			{
				this.makeURL();
			}
			return this.url;
		}

		public virtual string getUser()
		{
			return this.user;
		}

		// Not public; subclasses use it, while the public API only reads the password through
		// addRefProperties.
		protected internal virtual string getPassword()
		{
			return this.password;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual string getDescription()
		{
			return this.description;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual void setDescription(string str)
		{
			this.description = str;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual string getDriverType()
		{
			return this.driverType;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual void setDriverType(string str)
		{
			this.driverType = str;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual string getNetworkProtocol()
		{
			return this.networkProtocol;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual void setPortNumber(int i)
		{
			this.portNumber = i;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual int getPortNumber()
		{
			return this.portNumber;
		}

		[LineNumberTable(new byte[] { 164, 127, 215, 231, 69 })]
		[Throws(new string[] { "javax.naming.NamingException" })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public virtual Reference getReference()
		{
			// The reference names the runtime class and the factory class by name, with no factory
			// location.
			Reference reference = new Reference(java.lang.Object.instancehelper_getClass(this).getName(), "oracle.jdbc.pool.OracleDataSourceFactory", null);
			this.addRefProperties(reference);
			return reference;
		}

		[LineNumberTable(new byte[] { 165, 51, 232, 70, 239, 72 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		protected internal virtual void trace(string str)
		{
			// The argument is never used; only a fixed message is logged, and only when a log
			// writer is set.
			OracleDataSource oracleDataSource = this;
			if (this.logWriter != null)
			{
				OracleLog.print(oracleDataSource, 2, 2, 32, "OracleDataSource.trace(s): logWriter is not null");
			}
		}

		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[] { 165, 73, 108, 108, 108, 102, 108, 108 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		protected internal virtual void copy(OracleDataSource ods)
		{
			// Passes credentials, TNS entry and the URL to ods; makeURL may reject this instance's
			// settings before the URL is copied.
			ods.setUser(this.user);
			ods.setPassword(this.password);
			ods.setTNSEntryName(this.tnsEntry);
			this.makeURL();
			// Makes the URL explicit on ods, so later field changes there do not rebuild it.
			ods.setURL(this.url);
			// The properties object is shared, not cloned, so changes through either instance show
			// in both.
			ods.connectionProperties = this.connectionProperties;
		}

		[Obsolete]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setMaxStatements(int i)
		{
			this.maxStatements = i;
		}

		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual int getMaxStatements()
		{
			return this.maxStatements;
		}

		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual bool getImplicitCachingEnabled()
		{
			return this.implicitCachingEnabled;
		}

		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setExplicitCachingEnabled(bool b)
		{
			this.explicitCachingEnabled = b;
		}

		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual bool getExplicitCachingEnabled()
		{
			return this.explicitCachingEnabled;
		}

		[LineNumberTable(new byte[] { 166, 232, 108, 113, 108 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setConnectionProperties(Properties p)
		{
			// A non-null argument is cloned, so later changes by the caller do not affect this
			// instance.
			if (p == null)
			{
				this.connectionProperties = p;
			}
			else
			{
				this.connectionProperties = (Properties)p.clone();
			}
			// Re-adds or removes the spawn-cancel key so it matches fastConnFailover after the
			// replacement.
			this.setSpawnNewThreadToCancel(this.fastConnFailover);
		}

		[LineNumberTable(1897)]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual Properties getConnectionProperties()
		{
			// Callers get a filtered clone without password keys or the spawn-cancel key, never
			// the stored object.
			return OracleDataSource.filterConnectionProperties(this.connectionProperties);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 167, 46, 230, 70 })]
		[Throws(new string[] { "java.io.IOException" })]
		private void writeObject(global::java.io.ObjectOutputStream stream)
		{
			stream.defaultWriteObject();
		}

		[LineNumberTable(new byte[] { 167, 62, 230, 69, 104, 108 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.io.IOException", "java.lang.ClassNotFoundException", "java.sql.SQLException" })]
		private void readObject(global::java.io.ObjectInputStream stream)
		{
			// The cache manager is transient, so it is fetched again when the restored state says
			// caching was on.
			stream.defaultReadObject();
			if (this.connCachingEnabled)
			{
				this.setConnectionCachingEnabled(this.connCachingEnabled);
			}
		}

		[LineNumberTable(new byte[] { 47, 249, 167, 91 })]
		static OracleDataSource()
		{
			// A property that is missing or anything other than "true" (ignoring case) leaves
			// failover off for every new instance.
			OracleDataSource.fastConnectionFailoverSysProperty = "true".equalsIgnoreCase(global::oracle.jdbc.driver.OracleDriver.getSystemPropertyFastConnectionFailover("false"));
			OracleDataSource._Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		}

		[HideFromJava]
		Logger CommonDataSource.getParentLogger()
		{
			// Through this interface the call always throws AbstractMethodError.
			throw new AbstractMethodError("oracle.jdbc.pool.OracleDataSource.getParentLogger()Ljava.util.logging.Logger;");
		}

		[HideFromJava]
		object Wrapper.unwrap(Class arg0)
		{
			throw new AbstractMethodError("oracle.jdbc.pool.OracleDataSource.unwrap(Ljava.lang.Class;)Ljava.lang.Object;");
		}

		[HideFromJava]
		bool Wrapper.isWrapperFor(Class arg0)
		{
			throw new AbstractMethodError("oracle.jdbc.pool.OracleDataSource.isWrapperFor(Ljava.lang.Class;)Z");
		}

		[HideFromJava]
		[System.Security.SecurityCritical]
		protected virtual void GetObjectData(SerializationInfo info, StreamingContext context)
		{
			// Passes .NET serialization to the runtime's Serialization helper, which writes this
			// object's Java-style fields.
			Serialization.writeObject(this, info);
		}

		void ISerializable.GetObjectData(SerializationInfo info, StreamingContext context)
		{
			this.GetObjectData(info, context);
		}

		[HideFromJava]
		protected OracleDataSource(SerializationInfo info, StreamingContext context)
		{
			// Restores fields through the runtime's Serialization helper instead of running the
			// public constructor, so its defaults and failover setup do not apply here.
			Serialization.readObject(this, info);
		}

		// Exposes implicitCache under the name odsCache; the setter casts, so a value of another
		// type throws InvalidCastException.
		[NameSig("odsCache", "Loracle.jdbc.pool.OracleImplicitConnectionCache;")]
		[Modifiers(Modifiers.Protected | Modifiers.Transient)]
		protected internal object odsCache
		{
			[HideFromJava]
			get
			{
				return implicitCache;
			}
			[HideFromJava]
			set
			{
				implicitCache = (OracleImplicitConnectionCache)value;
			}
		}
	}
}
