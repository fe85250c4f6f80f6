/*
 * Builds one native pooled OCI connection lazily and then issues per-user, proxy and aliased
 * connections from it. Each of these is made by handing a property set to the driver's connect,
 * with the pool connection passed in under CONNPOOL_OBJECT. Every issued connection, and the pool
 * connection itself, stays in m_lconnections until connectionClosed removes it or close shuts it
 * down. Pool limits are validated, pushed to the pool connection, then read back from its pool
 * info and cached in fields for getReference. User and password must be set before anything that
 * triggers pool creation.
 */
using System;
using System.Runtime.CompilerServices;
using javax.naming;
using java.sql;
using java.util;
using oracle.jdbc;
using oracle.jdbc.driver;
using oracle.jdbc.oci;
using OracleOCIConnection = oracle.jdbc.oci.OracleOCIConnection;


namespace oracle.jdbc.pool
{
	/// <summary>
	/// Most public instance methods here synchronize on the instance, so pool creation, issuing
	/// connections and close never run at the same time.
	/// </summary>
	[Serializable]
	public class OracleOCIConnectionPool : OracleDataSource
	{
		/// <summary>
		/// Property key that every connect request in this class sets to "true", for the pool
		/// itself and for each connection issued from it.
		/// </summary>
		public const string IS_CONNECTION_POOLING = "is_connection_pooling";

		/// <summary>
		/// Cached pool settings: storePoolProperties fills them from the pool's reported info, and
		/// only getReference reads them back.
		/// </summary>
		private int m_conn_min_limit;

		private int m_conn_max_limit;

		private int m_conn_increment;

		private int m_conn_active_size;

		private int m_conn_pool_size;

		private int m_conn_timeout;

		/// <summary>
		/// Stays "false" until storePoolProperties copies the pool's reported nowait string.
		/// </summary>
		private string m_conn_nowait;

		/// <summary>
		/// Set to 1 only in createConnectionPool when the creating properties carry
		/// TRANSACTIONS_DISTRIBUTED; any other value means disabled.
		/// </summary>
		private int m_is_transactions_distributed;

		public const string CONNPOOL_OBJECT = "connpool_object";

		/// <summary>
		/// Both this constant and CONNECTION_POOL hold the value that createConnectionPool puts
		/// under the "connection_pool" key when the pool itself is created.
		/// </summary>
		public const string CONNPOOL_LOGON_MODE = "connection_pool";

		public const string CONNECTION_POOL = "connection_pool";

		/// <summary>
		/// Values for the "connection_pool" key that tell the driver which kind of child connection
		/// to open: per-user, proxy or aliased.
		/// </summary>
		public const string CONNPOOL_CONNECTION = "connpool_connection";

		public const string CONNPOOL_PROXY_CONNECTION = "connpool_proxy_connection";

		public const string CONNPOOL_ALIASED_CONNECTION = "connpool_alias_connection";

		/// <summary>
		/// Keys read from the caller's properties in getProxyConnection to build the proxy user
		/// identity and role count.
		/// </summary>
		public const string PROXY_USER_NAME = "proxy_user_name";

		public const string PROXY_DISTINGUISHED_NAME = "proxy_distinguished_name";

		public const string PROXY_CERTIFICATE = "proxy_certificate";

		public const string PROXY_ROLES = "proxy_roles";

		public const string PROXY_NUM_ROLES = "proxy_num_roles";

		public const string PROXY_PASSWORD = "proxy_password";

		/// <summary>
		/// PROXYTYPE values are compared by object reference in getProxyConnection, so callers must
		/// pass these constants or equal interned literals.
		/// </summary>
		public const string PROXYTYPE = "proxytype";

		public const string PROXYTYPE_USER_NAME = "proxytype_user_name";

		public const string PROXYTYPE_DISTINGUISHED_NAME = "proxytype_distinguished_name";

		public const string PROXYTYPE_CERTIFICATE = "proxytype_certificate";

		public const string CONNECTION_ID = "connection_id";

		/// <summary>
		/// Keys for the pool configuration read by readPoolConfig, checkPoolConfig,
		/// storePoolProperties, the getters and getReference.
		/// </summary>
		public static string CONNPOOL_MIN_LIMIT = "connpool_min_limit";

		public static string CONNPOOL_MAX_LIMIT = "connpool_max_limit";

		public static string CONNPOOL_INCREMENT = "connpool_increment";

		public static string CONNPOOL_ACTIVE_SIZE = "connpool_active_size";

		public static string CONNPOOL_POOL_SIZE = "connpool_pool_size";

		public static string CONNPOOL_TIMEOUT = "connpool_timeout";

		public static string CONNPOOL_NOWAIT = "connpool_nowait";

		public static string CONNPOOL_IS_POOLCREATED = "connpool_is_poolcreated";

		public const string TRANSACTIONS_DISTRIBUTED = "transactions_distributed";

		/// <summary>
		/// Holds every live connection issued here plus the pool connection, each stored as both
		/// key and value; close walks it and connectionClosed removes from it.
		/// </summary>
		private java.util.Hashtable m_lconnections;

		/// <summary>
		/// Becomes true only once the driver has returned the pool connection; nothing in this
		/// class sets it back to false.
		/// </summary>
		private bool m_poolCreated;

		/// <summary>
		/// One driver instance serves both the pool connection and every child connection.
		/// </summary>
		private OracleDriver m_oracleDriver;

		/// <summary>
		/// Statement cache settings are pushed to a connection only when it is issued, so changing
		/// them affects only connections issued afterwards.
		/// </summary>
		protected internal int m_stmtCacheSize;

		protected internal bool m_stmtClearMetaData;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:41_PST_2008";


		/// <summary>
		/// Unpacks pool settings into six slots: 0 min limit, 1 max limit, 2 increment, 3 timeout,
		/// 4 nowait flag, 5 distributed flag. Missing keys leave 0, and iarr needs at least six
		/// elements. Example: min "2" and nowait "True" give [2,0,0,0,1,0].
		/// </summary>
		[IKVM.Attributes.LineNumberTable(new byte[] {
			161, 148, 102, 36, 166, 140, 99, 137,
			140, 99, 137, 140, 99, 137, 140, 99,
			137, 140, 112, 132, 140, 112, 100
		})]
		public static void  readPoolConfig(Properties p, int[] iarr)
		{
			for (int i = 0; i < 6; i++)
				iarr[i] = 0;
			// Integer.parseInt throws NumberFormatException on non-numeric text rather than
			// SQLException.
			string val = p.getProperty(CONNPOOL_MIN_LIMIT);
			if (val != null)
				iarr[0] = java.lang.Integer.parseInt(val);
			val = p.getProperty(CONNPOOL_MAX_LIMIT);
			if (val != null)
				iarr[1] = java.lang.Integer.parseInt(val);
			val = p.getProperty(CONNPOOL_INCREMENT);
			if (val != null)
				iarr[2] = java.lang.Integer.parseInt(val);
			val = p.getProperty(CONNPOOL_TIMEOUT);
			if (val != null)
				iarr[3] = java.lang.Integer.parseInt(val);
			// The flags become 1 only for a case-insensitive "true"; any other text leaves 0.
			val = p.getProperty(CONNPOOL_NOWAIT);
			if (val != null)
				if (val.ToUpper() == "TRUE")
					iarr[4] = 1;
			val = p.getProperty(TRANSACTIONS_DISTRIBUTED);
			if (val != null)
				if (val.ToUpper() == "TRUE")
					iarr[5] = 1;
		}

		/// <summary>
		/// Removes a closed connection from tracking. Removing a connection that is not tracked,
		/// because it was never issued here or was already removed, raises SQLException 1.
		/// </summary>
		[IKVM.Attributes.LineNumberTable(new byte[] {
			163, 59, 110, 139
		})]
		[IKVM.Attributes.Throws(new string[] {
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual void  connectionClosed(OracleOCIConnection oocic)
		{
			if (m_lconnections.remove(oocic) == null)
				DatabaseError.throwSqlException(1, "internal OracleOCIConnectionPool error");
		}

		/// <summary>
		/// Starts with every limit at zero, an empty tracking table of initial capacity 10 and no
		/// pool; the pool is created later by the other constructors or on first use.
		/// </summary>
		[IKVM.Attributes.LineNumberTable(new byte[] {
			119, 232, 159, 132, 103, 103, 103, 103,
			103, 103, 107, 231, 112, 231, 69, 135,
			171, 103, 231, 127, 103, 141, 171
		})]
		[IKVM.Attributes.Throws(new string[] {
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public OracleOCIConnectionPool()
		{
			this.m_conn_min_limit = 0;
			this.m_conn_max_limit = 0;
			this.m_conn_increment = 0;
			this.m_conn_active_size = 0;
			this.m_conn_pool_size = 0;
			this.m_conn_timeout = 0;
			this.m_conn_nowait = "false";
			this.m_is_transactions_distributed = 0;
			this.m_lconnections = null;
			this.m_poolCreated = false;
			this.m_oracleDriver = new OracleDriver();
			this.m_stmtCacheSize = 0;
			this.m_stmtClearMetaData = false;
			this.isOracleDataSource = false;
			this.m_lconnections = new java.util.Hashtable(10);
			// Fixes the driver type before any URL is built, since createConnectionPool calls
			// makeURL when no URL is set.
			setDriverType("oci8");
		}

		/// <summary>
		/// Applies new pool limits: creates the pool with them if none exists, otherwise validates
		/// them and pushes them to the live pool.
		/// </summary>
		[IKVM.Attributes.LineNumberTable(new byte[] {
			161, 111, 99, 236, 69, 136, 201, 134,
			136, 135, 167, 253, 70, 102
		})]
		[IKVM.Attributes.Throws(new string[] {
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual void  setPoolConfig(Properties p)
		{
			// A null argument is rejected with SQLException 106 before anything else happens.
			if (p == null)
				DatabaseError.throwSqlException(106, "null properties");
			if (!isPoolCreated())
				createConnectionPool(p);
			else
			{
				// checkPoolConfig rejects bad input and rewrites both flags to "true", so
				// readPoolConfig below turns them into 1.
				java.util.Properties newp = new java.util.Properties();
				checkPoolConfig(p, newp);
				int[] iarr = new int[6];
				readPoolConfig(newp, iarr);
				// Slot order must match readPoolConfig: min, max, increment, timeout, nowait,
				// distributed.
				m_connection_pool.setConnectionPoolInfo(iarr[0], iarr[1], iarr[2], iarr[3], iarr[4], iarr[5]);
			}
			// Refreshes the cached fields from what the pool now reports, so getReference reflects
			// the accepted settings.
			storePoolProperties();
		}

		/// <summary>
		/// Opens the pool connection once; later calls return at once. p may be null, in which case
		/// the driver gets no limits; otherwise p is validated first.
		/// </summary>
		[IKVM.Attributes.LineNumberTable(new byte[] {
			162, 233, 104, 129, 144, 241, 69, 166,
			99, 136, 113, 114, 114, 145, 104, 230,
			71, 189, 104, 231, 70, 135, 172, 184,
			230, 69, 131, 109, 167
		})]
		[IKVM.Attributes.Throws(new string[] {
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void  createConnectionPool(Properties p)
		{
			if (isPoolCreated())
				return ;
			// Both credentials must be set on the data source; otherwise SQLException 106 is
			// raised and no connection is attempted.
			if (user == null || password == null)
				DatabaseError.throwSqlException(106, " ");
			else
			{
				Properties parseProp = new Properties();
				if (p != null)
					checkPoolConfig(p, parseProp);
				// These entries are put after the validated copy, so they overwrite any same-named
				// keys the caller supplied.
				parseProp.put(IS_CONNECTION_POOLING, "true");
				parseProp.put("user", user);
				parseProp.put("password", password);
				parseProp.put("connection_pool", "connection_pool");

				// A URL built from the data source settings is used only when none was set
				// explicitly.
				if (getURL() == null)
					makeURL();

				// A null result from connect is turned into SQLException 67 below.
				m_connection_pool = (OracleOCIConnection) m_oracleDriver.connect(url, parseProp);

				if (m_connection_pool == null)
					DatabaseError.throwSqlException(67);

				// Must be set before storePoolProperties, because getPoolConfig would otherwise
				// see no pool and call createConnectionPool again, opening a second pool
				// connection.
				m_poolCreated = true;
				m_connection_pool.setConnectionPool(this);
				// The pool connection is tracked like a child, so close has to skip it in its loop
				// and close it last.
				m_lconnections.put(m_connection_pool, m_connection_pool);
				storePoolProperties();
				// Presence of the key alone is enough here, because checkPoolConfig already
				// rejected any value other than a casing of "true".
				if (p != null && p.getProperty(TRANSACTIONS_DISTRIBUTED) != null)
					m_is_transactions_distributed = 1;
			}
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual bool isPoolCreated()
		{
			return m_poolCreated;
		}

		/// <summary>
		/// Shortcut that keeps statement metadata cached (clear flag false).
		/// </summary>
		[IKVM.Attributes.LineNumberTable(new byte[] {
			163, 85, 104
		})]
		[IKVM.Attributes.Throws(new string[] {
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual void  setStmtCacheSize(int i)
		{
			setStmtCacheSize(i, false);
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual int getStmtCacheSize()
		{
			return m_stmtCacheSize;
		}

		/// <summary>
		/// A size of zero, the default, means caching is off.
		/// </summary>
		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual bool isStmtCacheEnabled()
		{
			if (m_stmtCacheSize <= 0)
				return false;

			return true;
		}

		/// <summary>
		/// Opens a child connection for the given user and password through the pool connection,
		/// creating the pool first with default settings if needed.
		/// </summary>
		[IKVM.Attributes.LineNumberTable(new byte[] {
			160, 108, 104, 135, 134, 113, 109, 109,
			113, 146, 184, 99, 231, 69, 146, 110,
			231, 69
		})]
		[IKVM.Attributes.Throws(new string[] {
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public override Connection getConnection(string str1, string str2)
		{
			if (!isPoolCreated())
				createConnectionPool(null);

			Properties parseProp = new Properties();
			parseProp.put(IS_CONNECTION_POOLING, "true");
			parseProp.put("user", str1);
			parseProp.put("password", str2);
			// Tells the driver to open a per-user connection through the pool object passed on the
			// next line.
			parseProp.put("connection_pool", CONNPOOL_CONNECTION);
			parseProp.put(CONNPOOL_OBJECT, m_connection_pool);
			OracleOCIConnection oci_connection = (OracleOCIConnection) m_oracleDriver.connect(url, parseProp);
			// The driver's connection type is needed to apply the statement cache settings; then
			// the connection is tracked and linked back so its close can reach connectionClosed.
			if (oci_connection == null)
				DatabaseError.throwSqlException(67);
			((oracle.jdbc.driver.OracleOCIConnection) oci_connection).setStmtCacheSize(m_stmtCacheSize, m_stmtClearMetaData);
			m_lconnections.put(oci_connection, oci_connection);
			oci_connection.setConnectionPool(this);
			return oci_connection;
		}

		/// <summary>
		/// Validates pool settings and copies every entry of oldp into newp. It uses get, which
		/// ignores Properties defaults, so a value that exists only in defaults counts as missing.
		/// </summary>
		[IKVM.Attributes.LineNumberTable(new byte[] {
			161, 189, 113, 145, 255, 160, 72, 81,
			236, 70, 199, 136, 108, 233, 69, 112,
			143, 140
		})]
		[IKVM.Attributes.Throws(new string[] {
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void  checkPoolConfig(Properties oldp, Properties newp)
		{
            // A non-string value under any of these keys makes the cast throw.
            string distributedTrans = (string)oldp.get(TRANSACTIONS_DISTRIBUTED);
            string minLimit = (string)oldp.get(CONNPOOL_MIN_LIMIT);
            string maxLimit = (string)oldp.get(CONNPOOL_MAX_LIMIT);
            string incr = (string)oldp.get(CONNPOOL_INCREMENT);
            string wait = (string)oldp.get(CONNPOOL_NOWAIT);

            // Each flag may be absent, but if present it must read "true" in any casing.
            bool badDistributedTrans = distributedTrans != null && distributedTrans.ToUpper() != "TRUE";
            bool badWait = wait != null && wait.ToUpper() != "TRUE";

			// Min, max and increment are required and must be non-negative; decode accepts
			// decimal, 0x or # hex and leading-zero octal. Timeout is not checked. Example: min
			// "2", max "10", incr "1" passes, while min "-1" raises SQLException 106.
			if (badDistributedTrans || badWait || minLimit == null || maxLimit == null || incr == null || 
                java.lang.Integer.decode(minLimit).intValue() < 0 || 
                java.lang.Integer.decode(maxLimit).intValue() < 0 || 
                java.lang.Integer.decode(incr).intValue() < 0)
			{
				DatabaseError.throwSqlException(106, "");
			}
			// propertyNames also lists keys found only in defaults, so those are copied too.
			Enumeration enu = oldp.propertyNames();
			while (enu.hasMoreElements())
			{
				string key = (string) enu.nextElement();
				string val = oldp.getProperty(key);
				// Reference comparison matches the interned constant keys; when it misses, the
				// original value is copied, which validation already limited to a casing of true.
				if ((System.Object) key == (System.Object) TRANSACTIONS_DISTRIBUTED || (System.Object) key == (System.Object) CONNPOOL_NOWAIT)
					newp.put(key, "true");
				else
					newp.put(key, val);
			}
		}

		/// <summary>
		/// Copies the pool's reported settings into the cached fields. Each of the six numeric keys
		/// must be present, since decoding a missing value throws.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[IKVM.Attributes.LineNumberTable(new byte[] {
			161, 240, 135, 155, 155, 155, 155, 155,
			155, 113
		})]
		[IKVM.Attributes.Throws(new string[] {
			"java.sql.SQLException"
		})]
		private void  storePoolProperties()
		{
			Properties p = getPoolConfig();
            m_conn_min_limit = java.lang.Integer.decode(p.getProperty(CONNPOOL_MIN_LIMIT)).intValue();
            m_conn_max_limit = java.lang.Integer.decode(p.getProperty(CONNPOOL_MAX_LIMIT)).intValue();
            m_conn_increment = java.lang.Integer.decode(p.getProperty(CONNPOOL_INCREMENT)).intValue();
            m_conn_active_size = java.lang.Integer.decode(p.getProperty(CONNPOOL_ACTIVE_SIZE)).intValue();
            m_conn_pool_size = java.lang.Integer.decode(p.getProperty(CONNPOOL_POOL_SIZE)).intValue();
            m_conn_timeout = java.lang.Integer.decode(p.getProperty(CONNPOOL_TIMEOUT)).intValue();

			// Kept as the raw string, because getReference writes it out unchanged.
			m_conn_nowait = p.getProperty(CONNPOOL_NOWAIT);
		}

		/// <summary>
		/// Returns the pool's live settings, creating the pool with defaults first if needed.
		/// </summary>
		[IKVM.Attributes.LineNumberTable(new byte[] {
			162, 7, 104, 199, 140, 247, 69
		})]
		[IKVM.Attributes.Throws(new string[] {
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public virtual Properties getPoolConfig()
		{
			if (!isPoolCreated())
				createConnectionPool(null);
			Properties p = m_connection_pool.getConnectionPoolInfo();
			// Adds the created flag, which is always "true" at this point because the pool was
			// just ensured.
			p.put(CONNPOOL_IS_POOLCREATED, java.lang.String.valueOf(isPoolCreated()));
			return p;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual bool isDistributedTransEnabled()
		{
			if (m_is_transactions_distributed == 1)
				return true;

			return false;
		}

		/// <summary>
		/// Arguments are user, password and URL in that order. All three must be set before
		/// createConnectionPool, which needs the credentials and the URL.
		/// </summary>
		[IKVM.Attributes.LineNumberTable(new byte[] {
			78, 200, 103, 103, 135, 104
		})]
		[IKVM.Attributes.Throws(new string[] {
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public OracleOCIConnectionPool(string str1, string str2, string str3, Properties p):this()
		{
			setURL(str3);
			setUser(str1);
			setPassword(str2);
			createConnectionPool(p);
		}

		/// <summary>
		/// Same as the four-argument constructor but creates the pool without any limits.
		/// </summary>
		[IKVM.Attributes.LineNumberTable(new byte[] {
			97, 200, 103, 103, 135, 103
		})]
		[IKVM.Attributes.Throws(new string[] {
			"java.sql.SQLException"
		})]
		[Obsolete]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public OracleOCIConnectionPool(string str1, string str2, string str3):this()
		{
			setURL(str3);
			setUser(str1);
			setPassword(str2);
			createConnectionPool(null);
		}

		[IKVM.Attributes.LineNumberTable(new byte[] {
			160, 82, 104, 199, 243, 69
		})]
		[IKVM.Attributes.Throws(new string[] {
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public override Connection getConnection()
		{
			if (!isPoolCreated())
				createConnectionPool(null);
			// Uses the credentials stored on the data source.
			Connection c = getConnection(user, password);
			return c;
		}

		/// <summary>
		/// Builds a naming Reference from the base data source entries plus pool settings. The
		/// limit values come from the cached fields, so they show what storePoolProperties last
		/// stored; for a pool never created they are the constructor's zeros and "false".
		/// </summary>
		[IKVM.Attributes.LineNumberTable(new byte[] {
			160, 149, 215, 199, 187, 155, 187, 187,
			187, 187, 150, 187, 251, 70
		})]
		[IKVM.Attributes.Throws(new string[] {
			"javax.naming.NamingException"
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public override Reference getReference()
		{
			Reference dsRef = new Reference(this.GetType().FullName,
			                                "oracle.jdbc.pool.OracleDataSourceFactory",
			                                null);
			addRefProperties(dsRef);
			dsRef.add(new StringRefAddr(CONNPOOL_MIN_LIMIT, java.lang.String.valueOf(m_conn_min_limit)));
			dsRef.add(new StringRefAddr(CONNPOOL_MAX_LIMIT, java.lang.String.valueOf(m_conn_max_limit)));
			dsRef.add(new StringRefAddr(CONNPOOL_INCREMENT, java.lang.String.valueOf(m_conn_increment)));
			dsRef.add(new StringRefAddr(CONNPOOL_ACTIVE_SIZE, java.lang.String.valueOf(m_conn_active_size)));
			dsRef.add(new StringRefAddr(CONNPOOL_POOL_SIZE, java.lang.String.valueOf(m_conn_pool_size)));
			dsRef.add(new StringRefAddr(CONNPOOL_TIMEOUT, java.lang.String.valueOf(m_conn_timeout)));
			dsRef.add(new StringRefAddr(CONNPOOL_NOWAIT, m_conn_nowait));
			// The created and distributed entries are read live rather than from cached fields.
			dsRef.add(new StringRefAddr(CONNPOOL_IS_POOLCREATED, java.lang.String.valueOf(isPoolCreated())));
			dsRef.add(new StringRefAddr(TRANSACTIONS_DISTRIBUTED, java.lang.String.valueOf(isDistributedTransEnabled())));
			return dsRef;
		}

		/// <summary>
		/// Opens a proxy connection through the pool. The caller's properties are modified in
		/// place, gaining user, pooling, proxy type, role count, mode and pool object entries.
		/// </summary>
		[IKVM.Attributes.LineNumberTable(new byte[] {
			160, 217, 104, 231, 69, 104, 121, 104,
			153, 104, 190, 172, 113, 141, 148, 218,
			178, 113, 146, 184, 99, 199, 146, 110,
			231, 69
		})]
		[IKVM.Attributes.Throws(new string[] {
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual oracle.jdbc.@internal.OracleConnection getProxyConnection(string str, Properties p)
		{
			// Creates the pool with default settings if needed.
			if (!isPoolCreated())
				createConnectionPool(null);
			// The proxy type decides what goes under "user": the proxy user name, the
			// distinguished name, or the certificate as hex; any other type raises SQLException
			// 107.
			if ((System.Object) str == (System.Object) PROXYTYPE_USER_NAME)
				p.put("user", p.getProperty(PROXY_USER_NAME));
			else if ((System.Object) str == (System.Object) PROXYTYPE_DISTINGUISHED_NAME)
				p.put("user", p.getProperty(PROXY_DISTINGUISHED_NAME));
			else if ((System.Object) str == (System.Object) PROXYTYPE_CERTIFICATE)
			{
				// The certificate bytes go as two lowercase hex digits each, as the thin driver
				// sends them: 0x0A gives "0a".
				byte[] cert = (byte[]) p.get(PROXY_CERTIFICATE);
				java.lang.StringBuffer hex = new java.lang.StringBuffer();
				// OR-ing with 256 forces a three-digit hex string, and Substring(1) drops the
				// leading 1, so leading zeros survive: 0x0A becomes 0x10A, then "10a", then "0a".
				for (int i = 0; i < cert.Length; i++)
					hex.append(java.lang.Integer.toHexString(256 | cert[i]).Substring(1));
				p.put("user", hex.toString());
			}
			else
				DatabaseError.throwSqlException(107, "null properties");
			p.put(IS_CONNECTION_POOLING, "true");
			p.put(PROXYTYPE, str);
			string[] roles;
			// When PROXY_ROLES is present it must be a string array; the count stored is its
			// length, or 0 without roles.
			if ((roles = (string[]) p.get(PROXY_ROLES)) != null)
			{
				p.put(PROXY_NUM_ROLES, new java.lang.Integer(roles.Length));
			}
			else
				p.put(PROXY_NUM_ROLES, new java.lang.Integer(0));
			// Selects the proxy mode; the driver reads the identity and roles from the same
			// property set.
			p.put("connection_pool", CONNPOOL_PROXY_CONNECTION);
			p.put(CONNPOOL_OBJECT, m_connection_pool);
			OracleOCIConnection oci_connection = (OracleOCIConnection) m_oracleDriver.connect(url, p);
			if (oci_connection == null)
				DatabaseError.throwSqlException(67);
			((oracle.jdbc.driver.OracleOCIConnection) oci_connection).setStmtCacheSize(m_stmtCacheSize, m_stmtClearMetaData);
			// Tracked and linked back like per-user connections, so close and connectionClosed
			// handle it the same way.
			m_lconnections.put(oci_connection, oci_connection);
			oci_connection.setConnectionPool(this);
			return oci_connection;
		}

		/// <summary>
		/// Opens a connection through the pool identified by the given connection id bytes; no user
		/// or password is put in the properties for it.
		/// </summary>
		[IKVM.Attributes.LineNumberTable(new byte[] {
			161, 30, 104, 135, 134, 113, 109, 113,
			146, 184, 99, 231, 69, 146, 110, 231,
			69
		})]
		[IKVM.Attributes.Throws(new string[] {
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual oracle.jdbc.@internal.OracleConnection getAliasedConnection(byte[] barr)
		{
			if (!isPoolCreated())
				createConnectionPool(null);

			Properties parseProp = new Properties();
			parseProp.put(IS_CONNECTION_POOLING, "true");
			// The byte array is stored as is under CONNECTION_ID.
			parseProp.put(CONNECTION_ID, barr);
			parseProp.put("connection_pool", CONNPOOL_ALIASED_CONNECTION);
			parseProp.put(CONNPOOL_OBJECT, m_connection_pool);
			OracleOCIConnection oci_connection = (OracleOCIConnection) m_oracleDriver.connect(url, parseProp);
			if (oci_connection == null)
				DatabaseError.throwSqlException(67);
			((oracle.jdbc.driver.OracleOCIConnection) oci_connection).setStmtCacheSize(m_stmtCacheSize, m_stmtClearMetaData);
			m_lconnections.put(oci_connection, oci_connection);
			oci_connection.setConnectionPool(this);
			return oci_connection;
		}

		/// <summary>
		/// Does nothing if the pool was never created. Otherwise it closes each tracked child, then
		/// the pool connection last. isPoolCreated keeps returning true afterwards, since nothing
		/// here clears m_poolCreated.
		/// </summary>
		[IKVM.Attributes.LineNumberTable(new byte[] {
			161, 72, 104, 193, 140, 136, 140, 140,
			232, 69, 171
		})]
		[IKVM.Attributes.Throws(new string[] {
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public override void  close()
		{
			if (!isPoolCreated())
				return ;
			Enumeration enu = m_lconnections.elements();
			while (enu.hasMoreElements())
			{
				OracleOCIConnection conn = (OracleOCIConnection) enu.nextElement();
				// The pool connection is skipped here so it stays open until all children are
				// closed.
				if (conn != null && object.ReferenceEquals(conn, m_connection_pool) == false)
					((oracle.jdbc.driver.OracleOCIConnection) conn).close();
			}
			((oracle.jdbc.driver.OracleOCIConnection) m_connection_pool).close();
		}

		/// <summary>
		/// Reads the live active size from the pool info instead of the cached field, creating the
		/// pool first if needed.
		/// </summary>
		[IKVM.Attributes.LineNumberTable(new byte[] {
			162, 36, 104, 135, 140, 108, 236, 69
		})]
		[IKVM.Attributes.Throws(new string[] {
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual int getActiveSize()
		{
			if (!isPoolCreated())
				createConnectionPool(null);
			java.util.Properties p = m_connection_pool.getConnectionPoolInfo();
			string val = p.getProperty(CONNPOOL_ACTIVE_SIZE);
            int i = java.lang.Integer.decode(val).intValue();
			return i;
		}

		/// <summary>
		/// Live pool size, read from the pool info like getActiveSize.
		/// </summary>
		[IKVM.Attributes.LineNumberTable(new byte[] {
			162, 64, 104, 135, 140, 108, 236, 69
		})]
		[IKVM.Attributes.Throws(new string[] {
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual int getPoolSize()
		{
			if (!isPoolCreated())
				createConnectionPool(null);
			java.util.Properties p = m_connection_pool.getConnectionPoolInfo();
			string val = p.getProperty(CONNPOOL_POOL_SIZE);
            int i = java.lang.Integer.decode(val).intValue();
			return i;
		}

		/// <summary>
		/// Live timeout from the pool info.
		/// </summary>
		[IKVM.Attributes.LineNumberTable(new byte[] {
			162, 93, 104, 135, 140, 108, 236, 69
		})]
		[IKVM.Attributes.Throws(new string[] {
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual int getTimeout()
		{
			if (!isPoolCreated())
				createConnectionPool(null);
			java.util.Properties p = m_connection_pool.getConnectionPoolInfo();
			string val = p.getProperty(CONNPOOL_TIMEOUT);
            int i = java.lang.Integer.decode(val).intValue();
			return i;
		}

		/// <summary>
		/// Returns the nowait value as the pool reports it, without any parsing.
		/// </summary>
		[IKVM.Attributes.LineNumberTable(new byte[] {
			162, 125, 104, 135, 140
		})]
		[IKVM.Attributes.Throws(new string[] {
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual string getNoWait()
		{
			if (!isPoolCreated())
				createConnectionPool(null);
			java.util.Properties p = m_connection_pool.getConnectionPoolInfo();
			return p.getProperty(CONNPOOL_NOWAIT);
		}

		/// <summary>
		/// Live min limit; decode throws if the pool info lacks it.
		/// </summary>
		[IKVM.Attributes.LineNumberTable(new byte[] {
			162, 146, 104, 135, 140, 108, 236, 69
		})]
		[IKVM.Attributes.Throws(new string[] {
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual int getMinLimit()
		{
			if (!isPoolCreated())
				createConnectionPool(null);
			java.util.Properties p = m_connection_pool.getConnectionPoolInfo();
			string val = p.getProperty(CONNPOOL_MIN_LIMIT);
            int i = java.lang.Integer.decode(val).intValue();
			return i;
		}

		/// <summary>
		/// Live max limit, read the same way.
		/// </summary>
		[IKVM.Attributes.LineNumberTable(new byte[] {
			162, 171, 104, 135, 140, 108, 236, 69
		})]
		[IKVM.Attributes.Throws(new string[] {
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual int getMaxLimit()
		{
			if (!isPoolCreated())
				createConnectionPool(null);
            java.util.Properties p = m_connection_pool.getConnectionPoolInfo();
			string val = p.getProperty(CONNPOOL_MAX_LIMIT);
            int i = java.lang.Integer.decode(val).intValue();
			return i;
		}

		/// <summary>
		/// Live connection increment, read the same way.
		/// </summary>
		[IKVM.Attributes.LineNumberTable(new byte[] {
			162, 196, 104, 135, 140, 108, 236, 69
		})]
		[IKVM.Attributes.Throws(new string[] {
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual int getConnectionIncrement()
		{
			if (!isPoolCreated())
				createConnectionPool(null);
            java.util.Properties p = m_connection_pool.getConnectionPoolInfo();
			string val = p.getProperty(CONNPOOL_INCREMENT);
            int i = java.lang.Integer.decode(val).intValue();
			return i;
		}

		/// <summary>
		/// Sets the statement cache size and metadata-clearing flag for connections issued from now
		/// on.
		/// </summary>
		[IKVM.Attributes.LineNumberTable(new byte[] {
			158, 150, 99, 100, 135, 103, 103
		})]
		[IKVM.Attributes.Throws(new string[] {
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual void  setStmtCacheSize(int i, bool b)
		{
			int tempBool = b?1:0;
			// A negative size raises SQLException 68 and leaves both settings unchanged; zero is
			// allowed and disables caching.
			if (i < 0)
				DatabaseError.throwSqlException(68);
			m_stmtCacheSize = i;
			m_stmtClearMetaData = (tempBool != 0);
		}
	}
}
