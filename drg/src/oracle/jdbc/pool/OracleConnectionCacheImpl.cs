/*
 * Pools pooled database connections behind a DataSource: getConnection takes an idle
 * PooledConnection from the stack `cache`, or creates one through the ConnectionPoolDataSource
 * `cpds` when the stack is empty and the scheme and limit allow it. Connections that have been
 * handed out are tracked in `activeCache`. reusePooledConnection either pushes a connection back
 * onto the stack or closes it, and closePooledConnection always closes it. `cacheSize` counts
 * every pooled connection, idle or active, and is updated under CACHE_SIZE_LOCK. Threads waiting
 * for an idle connection block on the stack's monitor, and putConnectionToCache wakes them with
 * notify. setMinLimit pre-fills the stack, setMaxLimit trims it, and the timeout setters create
 * and start a daemon timeout thread when first needed.
 */
using System;
using System.Runtime;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization;
using IKVM.Attributes;
using IKVM.Runtime;
using java.io;
using java.lang;
using java.lang.reflect;
using java.sql;
using java.util;
using java.util.logging;
using javax.naming;
using javax.sql;
using oracle.jdbc.driver;
using oracle.jdbc.@internal;

namespace oracle.jdbc.pool
{
	/// <summary>
	/// Connection cache built on a data source whose three schemes decide what happens when every
	/// allowed connection is in use. DYNAMIC (1) creates more connections anyway and closes the
	/// extras when they come back. FIXED_WAIT (2) blocks until a connection is returned.
	/// FIXED_RETURN_NULL (3) gives back null. Methods marked Synchronized and the explicit
	/// lock(this) blocks share the instance monitor.
	/// </summary>
	[Implements(new string[]
	{
		"oracle.jdbc.pool.OracleConnectionCache",
		"java.io.Serializable",
		"javax.naming.Referenceable"
	})]
	[Serializable]
	[Obsolete]
	public class OracleConnectionCacheImpl : OracleDataSource, Serializable.__Interface, DataSource, CommonDataSource, java.sql.Wrapper, Referenceable, OracleConnectionCache
	{
		// Default limits are 0 and int.MaxValue; getReference compares against these so that only
		// non-default limits are written into a naming Reference.
		static OracleConnectionCacheImpl()
		{
			_DEFAULT_MIN_LIMIT = 0;
			_DEFAULT_MAX_LIMIT = int.MaxValue;
			_Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		}

		[LineNumberTable(new byte[]
		{
			114,
			232,
			159,
			140,
			231,
			74,
			107,
			235,
			79,
			104,
			104,
			104,
			172,
			107,
			237,
			72,
			112,
			103,
			199,
			105,
			231,
			73,
			232,
			71,
			167,
			103,
			167,
			167,
			231,
			112,
			167,
			167,
			172,
			107,
			231,
			70
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[Obsolete]
		public OracleConnectionCacheImpl(ConnectionPoolDataSource cpds)
		{
			// Every field is reset before cpds is assigned. A timeout value of -1 means that
			// timeout is off, and cacheScheme 1 makes dynamic the default scheme.
			this.cpds = null;
			_MIN_LIMIT = OracleConnectionCacheImpl._DEFAULT_MIN_LIMIT;
			_MAX_LIMIT = OracleConnectionCacheImpl._DEFAULT_MAX_LIMIT;
			cacheScheme = 1;
			cacheTTLTimeOut = -1L;
			cacheInactivityTimeOut = -1L;
			cacheFixedWaitTimeOut = -1L;
			threadInterval = 900L;
			cacheSize = 0;
			cache = new Stack();
			activeSize = 0;
			activeCache = new Hashtable(50);
			CACHE_SIZE_LOCK = new object();
			cleanupInterval = 30L;
			fatalErrorCodes = null;
			fixedWaitIdleTime = -1L;
			ocel = null;
			stmtCacheSize = 0;
			stmtClearMetaData = false;
			timeOutThread = null;
			warning = null;
			this.cpds = cpds;
			// The single listener is built with this cache as its DataSource and is attached to
			// each pooled connection this cache creates.
			ocel = new OracleConnectionEventListener((DataSource)this);
			dataSourceName = "OracleConnectionCacheImpl";
			isOracleDataSource = false;
		}

		[LineNumberTable(new byte[]
		{
			160,
			143,
			130,
			137,
			195,
			199,
			99,
			144
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[Obsolete]
		public override Connection getConnection(string user, string password)
		{
			// Returns null when getPooledConnection yields nothing, which happens under scheme 3
			// when the cache is full; otherwise the logical connection gets its start time
			// stamped.
			Connection connection = null;
			PooledConnection pooledConnection = getPooledConnection(user, password);
			if (pooledConnection != null)
			{
				connection = pooledConnection.getConnection();
			}
			if (connection != null)
			{
				((oracle.jdbc.@internal.OracleConnection)connection).setStartTime(java.lang.System.currentTimeMillis());
			}
			return connection;
		}

		[LineNumberTable(new byte[]
		{
			160,
			168,
			98,
			98,
			98,
			106,
			227,
			69,
			233,
			74,
			237,
			71,
			136,
			140,
			250,
			72,
			99,
			131,
			136,
			114,
			210,
			246,
			71,
			167,
			246,
			71,
			231,
			69,
			98,
			103,
			104,
			115,
			99,
			112,
			122,
			157,
			99,
			112,
			122,
			157,
			191,
			3,
			byte.MaxValue,
			28,
			69,
			159,
			13,
			159,
			13,
			159,
			13,
			191,
			13,
			104,
			159,
			13,
			110,
			110,
			127,
			50,
			136,
			244,
			73,
			105,
			226,
			72,
			168,
			102,
			208,
			151,
			198,
			137,
			99,
			byte.MaxValue,
			1,
			76,
			229,
			53,
			130,
			142,
			110,
			247,
			69,
			200,
			134,
			246,
			69,
			233,
			72,
			byte.MaxValue,
			1,
			72,
			135,
			215,
			206,
			byte.MaxValue,
			27,
			75,
			226,
			56,
			225,
			74,
			109,
			103,
			250,
			70,
			172,
			144,
			179,
			113,
			145,
			241,
			70,
			134,
			163,
			114,
			209,
			142,
			137,
			209,
			240,
			70
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		protected internal virtual PooledConnection getPooledConnection(string user, string password)
		{
			// Decides under the instance lock between three paths: create a new pooled connection,
			// wait for one to be returned, or pop an idle one. The slow creation and the waiting
			// run outside that lock, and the chosen connection is then registered in activeCache.
			PooledConnection pooledConnection = null;
			bool newConnection = false;
			bool waitForConnection = false;
			long waitStartTime = long.MaxValue;
			Properties properties = null;
			lock (this)
			{
				if (cache.empty())
				{
					// Example: with _MAX_LIMIT 5 and cacheSize 5, scheme 1 still creates a sixth
					// connection, scheme 2 sets up a wait, and scheme 3 sets neither flag, so the
					// method returns null.
					if (cacheSize < _MAX_LIMIT || cacheScheme == 1)
					{
						string cachedUser = null;
						string cachedPassword = null;
						if (cpds != null)
						{
							OracleConnectionPoolDataSource oracleConnectionPoolDataSource = (OracleConnectionPoolDataSource)cpds;
							cachedUser = oracleConnectionPoolDataSource.getUser();
							cachedPassword = oracleConnectionPoolDataSource.getPassword();
						}
						// Once any connection exists, new ones must use the same user and password
						// as cpds, compared ignoring case, or error 79 is raised.
						if (cacheSize > 0 && user != null && !java.lang.String.instancehelper_equalsIgnoreCase(user, cachedUser))
						{
							DatabaseError.throwSqlException(79);
						}
						if (cacheSize > 0 && password != null && !java.lang.String.instancehelper_equalsIgnoreCase(password, cachedPassword))
						{
							DatabaseError.throwSqlException(79);
						}
						// Only the Properties are gathered while the lock is held; the connection
						// itself is opened after the lock is released.
						newConnection = true;
						properties = new Properties();
						if (url != null)
						{
							properties.setProperty("connection_url", url);
						}
						if (user != null)
						{
							properties.setProperty("user", user);
						}
						else if (cpds != null && ((OracleDataSource)cpds).user != null)
						{
							properties.setProperty("user", ((OracleDataSource)cpds).user);
						}
						if (password != null)
						{
							properties.setProperty("password", password);
						}
						else if (cpds != null && ((OracleDataSource)cpds).password != null)
						{
							properties.setProperty("password", ((OracleDataSource)cpds).password);
						}
						// A local statement cache size of 0 defers to a nonzero maxStatements on
						// cpds. Otherwise the local size, clear-metadata flag and implicit and
						// explicit caching flags are all passed on.
						if (stmtCacheSize == 0 && cpds != null && ((OracleDataSource)cpds).maxStatements != 0)
						{
							properties.setProperty("stmt_cache_size", string.Concat(new object[]
							{
								"",
								((OracleDataSource)cpds).maxStatements
							}));
						}
						else
						{
							properties.setProperty("stmt_cache_size", new StringBuffer().append("").append(stmtCacheSize).ToString());
							properties.setProperty("stmt_cache_clear_metadata", new StringBuffer().append("").append(stmtClearMetaData).ToString());
							properties.setProperty("ImplicitStatementCachingEnabled", new StringBuffer().append("").append(implicitCachingEnabled).ToString());
							properties.setProperty("ExplicitStatementCachingEnabled", new StringBuffer().append("").append(explicitCachingEnabled).ToString());
						}
						if (loginTimeout != 0)
						{
							properties.setProperty("LoginTimeout", new StringBuffer().append("").append(loginTimeout).ToString());
						}
						// When no cpds was supplied, one is built from this data source's own
						// settings; this throws if user or password is missing.
						if (cpds == null)
						{
							initializeConnectionPoolDataSource();
						}
						// The slot is reserved before the connection is opened so concurrent
						// callers count it against the limit; the catch below gives it back if
						// creation fails.
						lock (CACHE_SIZE_LOCK)
						{
							cacheSize++;
						}
					}
					else if (cacheScheme != 3)
					{
						checkCredentials(user, password);
						// Credentials are checked before waiting so a caller with the wrong user
						// fails at once rather than after a timeout.
						waitStartTime = java.lang.System.currentTimeMillis();
						waitForConnection = true;
					}
				}
				else
				{
					checkCredentials(user, password);
					pooledConnection = removeConnectionFromCache();
				}
			}
			if (newConnection)
			{
				try
				{
					pooledConnection = getNewPoolOrXAConnection(properties);
					if (pooledConnection != null)
					{
						pooledConnection.addConnectionEventListener(ocel);
					}
				}
				catch (SQLException ex)
				{
					lock (CACHE_SIZE_LOCK)
					{
						cacheSize--;
					}
					throw ex;
				}
			}
			else
			{
				if (waitForConnection)
				{
					// Waits in slices of fixedWaitIdleTime seconds (30 when it is -1), because
					// notify from putConnectionToCache wakes only one waiter and another thread
					// may take the connection first. cacheFixedWaitTimeOut is in seconds: with 10,
					// error 126 is thrown once more than 10000 ms have passed. If it is not
					// positive, the wait never times out. Interrupts are swallowed and the loop
					// continues.
					while (pooledConnection == null && cache.empty())
					{
						lock (this)
						{
							if (cacheFixedWaitTimeOut > 0L && java.lang.System.currentTimeMillis() - waitStartTime > cacheFixedWaitTimeOut * 1000L)
							{
								DatabaseError.throwSqlException(126);
							}
						}
						lock (cache)
						{
							try
							{
								java.lang.Object.instancehelper_wait(cache, ((fixedWaitIdleTime == -1L) ? 30L : fixedWaitIdleTime) * 1000L);
							}
							catch (InterruptedException)
							{
							}
						}
						// The stack is checked again under the instance lock because another
						// thread may have popped it between the notify and this point.
						lock (this)
						{
							if (!cache.empty())
							{
								pooledConnection = removeConnectionFromCache();
							}
						}
					}
				}
				if (pooledConnection != null)
				{
					// The current statement cache settings are applied to connections taken from
					// the stack or the wait. A newly created connection already received them
					// through its Properties.
					if (stmtCacheSize > 0)
					{
						if (explicitCachingEnabled || implicitCachingEnabled)
						{
							((OraclePooledConnection)pooledConnection).setStatementCacheSize(stmtCacheSize);
							((OraclePooledConnection)pooledConnection).setExplicitCachingEnabled(explicitCachingEnabled);
							((OraclePooledConnection)pooledConnection).setImplicitCachingEnabled(implicitCachingEnabled);
						}
						else
						{
							((OraclePooledConnection)pooledConnection).setStmtCacheSize(stmtCacheSize);
						}
					}
				}
			}
			if (pooledConnection != null)
			{
				// Reused physical connections get row prefetch 10 and execute batch 1 again, so
				// settings left by the previous borrower do not carry over.
				if (!newConnection)
				{
					((OracleConnection)((OraclePooledConnection)pooledConnection).physicalConn).setDefaultRowPrefetch(10);
					((OracleConnection)((OraclePooledConnection)pooledConnection).physicalConn).setDefaultExecuteBatch(1);
				}
				// The connection is used as both key and value, so closeConnections can find it by
				// enumerating keys. activeSize is refreshed from the table size under the lock.
				activeCache.put(pooledConnection, pooledConnection);
				lock (this)
				{
					activeSize = activeCache.size();
				}
			}
			return pooledConnection;
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			165,
			44,
			98,
			130,
			136,
			113,
			177,
			248,
			70,
			135
		})]
		[Modifiers(Modifiers.Private | Modifiers.Final)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void checkCredentials(string user, string password)
		{
			// Exact, case-sensitive comparison against the credentials on cpds; a null argument
			// skips that check. Without cpds both stored values are null, so any non-null user or
			// password fails with error 79.
			string cachedUser = null;
			string cachedPassword = null;
			if (cpds != null)
			{
				OracleConnectionPoolDataSource oracleConnectionPoolDataSource = (OracleConnectionPoolDataSource)cpds;
				cachedUser = oracleConnectionPoolDataSource.getUser();
				cachedPassword = oracleConnectionPoolDataSource.getPassword();
			}
			if ((user != null && !java.lang.String.instancehelper_equals(user, cachedUser)) || (password != null && !java.lang.String.instancehelper_equals(password, cachedPassword)))
			{
				DatabaseError.throwSqlException(79);
			}
		}

		[LineNumberTable(1619)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		private PooledConnection removeConnectionFromCache()
		{
			// LIFO: the most recently returned connection is handed out first. Callers check
			// cache.empty() first, because pop on an empty Stack throws.
			return (PooledConnection)cache.pop();
		}

		[LineNumberTable(new byte[]
		{
			163,
			84,
			168,
			112,
			135,
			139,
			145
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void initializeConnectionPoolDataSource()
		{
			// Creates cpds at most once and copies this data source's settings into it; both user
			// and password must be set beforehand.
			if (cpds == null)
			{
				if (user == null || password == null)
				{
					DatabaseError.throwSqlException(79);
				}
				cpds = new OracleConnectionPoolDataSource();
				copy((OracleDataSource)cpds);
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			161,
			177,
			242,
			70
		})]
		internal virtual PooledConnection getNewPoolOrXAConnection(Properties properties)
		{
			// The cast requires cpds to be an OracleConnectionPoolDataSource; new connections are
			// opened with the Properties gathered by the caller.
			PooledConnection result = ((OracleConnectionPoolDataSource)cpds).getPooledConnection(properties);
			return result;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161,
			252,
			173,
			241,
			69
		})]
		private void detachSingleConnection(PooledConnection pc)
		{
			// Removes the connection from the active set only; cacheSize is not changed here,
			// because the connection still exists until closeSingleConnection runs.
			activeCache.remove(pc);
			activeSize = activeCache.size();
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			158,
			235,
			67,
			108,
			225,
			70,
			108,
			248,
			72,
			226,
			58,
			193,
			223,
			2,
			205,
			110,
			239,
			69
		})]
		internal void closeSingleConnection(PooledConnection pc, bool onlyIfCached)
		{
			// With onlyIfCached true, a connection that was not idle on the stack is left open.
			// With false, it is closed whether it was removed from the stack or not.
			if (!removeConnectionFromCache(pc) && onlyIfCached)
			{
				return;
			}
			try
			{
				pc.removeConnectionEventListener(ocel);
				pc.close();
			}
			catch (SQLException ex)
			{
				// A failure while closing is recorded as a warning rather than thrown, and
				// cacheSize is still decremented, so the count does not stay inflated by a broken
				// connection.
				warning = DatabaseError.addSqlWarning(warning, new SQLWarning(java.lang.Throwable.instancehelper_getMessage(ex)));
			}
			lock (CACHE_SIZE_LOCK)
			{
				cacheSize--;
			}
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			165,
			206,
			112,
			173,
			141,
			107,
			111
		})]
		private void putConnectionToCache(PooledConnection pc)
		{
			((OraclePooledConnection)pc).setLastAccessedTime(java.lang.System.currentTimeMillis());
			// The last-accessed time is stamped before the push. notify must run while holding the
			// stack's monitor, and it wakes one thread waiting in getPooledConnection.
			cache.push(pc);
			lock (cache)
			{
				java.lang.Object.instancehelper_notify(cache);
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(1632)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		private bool removeConnectionFromCache(PooledConnection pc)
		{
			// Returns whether the connection was on the idle stack, which closeSingleConnection
			// uses to honour onlyIfCached.
			return cache.removeElement(pc);
		}

		[LineNumberTable(new byte[]
		{
			162,
			104,
			140,
			203,
			108,
			146,
			124,
			130,
			108,
			199,
			253,
			71,
			229,
			59,
			225,
			69,
			229,
			69,
			205,
			113,
			108,
			243,
			71,
			226,
			59,
			225,
			69,
			226,
			71
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void closeConnections()
		{
			// Closes active connections first and then drains the idle stack. Java exceptions for
			// a single connection are skipped so the remaining connections are still closed; other
			// exceptions are rethrown.
			Enumeration enumeration = activeCache.keys();
			while (enumeration.hasMoreElements())
			{
				OraclePooledConnection pooledConnection;
				try
				{
					OraclePooledConnection key = (OraclePooledConnection)enumeration.nextElement();
					pooledConnection = (OraclePooledConnection)activeCache.get(key);
				}
				catch (System.Exception ex)
				{
					if (ByteCodeHelper.MapException<java.lang.Exception>(ex, ByteCodeHelper.MapFlags.Unused) == null)
					{
						throw;
					}
					continue;
				}
				if (pooledConnection != null)
				{
					try
					{
						pooledConnection.removeConnectionEventListener(ocel);
						// The connection is detached before it is closed so activeCache and
						// activeSize no longer count it.
						detachSingleConnection(pooledConnection);
						closeSingleConnection(pooledConnection, false);
					}
					catch (System.Exception ex)
					{
						if (ByteCodeHelper.MapException<java.lang.Exception>(ex, ByteCodeHelper.MapFlags.Unused) == null)
						{
							throw;
						}
					}
				}
			}
			while (!cache.empty())
			{
				try
				{
					// peek rather than pop: closeSingleConnection removes the element itself
					// through removeElement, which shrinks the stack so the loop can end.
					OraclePooledConnection pooledConnection = (OraclePooledConnection)cache.peek();
					pooledConnection.removeConnectionEventListener(ocel);
					closeSingleConnection(pooledConnection, false);
				}
				catch (SQLException)
				{
				}
			}
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[Obsolete]
		public virtual void clearWarnings()
		{
			warning = null;
		}

		[LineNumberTable(new byte[]
		{
			164,
			248,
			141,
			108,
			246,
			72,
			226,
			59,
			225,
			70
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void checkAndStartTimeOutThread()
		{
			try
			{
				// isAlive is false both before start and after the thread has finished. Restarting
				// a finished thread throws IllegalThreadStateException, which is ignored here. The
				// daemon flag keeps the thread from holding the runtime open.
				if (!timeOutThread.isAlive())
				{
					timeOutThread.setDaemon(true);
					timeOutThread.start();
				}
			}
			catch (IllegalThreadStateException)
			{
			}
		}

		[LineNumberTable(new byte[]
		{
			158,
			12,
			67,
			100,
			135,
			103,
			103
		})]
		[Obsolete]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual void setStmtCacheSize(int size, bool clearMetaData)
		{
			// Negative sizes raise error 68; a size of 0 turns statement caching off, as
			// isStmtCacheEnabled reports.
			if (size < 0)
			{
				DatabaseError.throwSqlException(68);
			}
			stmtCacheSize = size;
			stmtClearMetaData = (clearMetaData ? true : false);
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[Obsolete]
		[LineNumberTable(new byte[]
		{
			92,
			199
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public OracleConnectionCacheImpl() : this(null)
		{
		}

		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		[Obsolete]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			160,
			99,
			105,
			135,
			103
		})]
		public virtual void setConnectionPoolDataSource(ConnectionPoolDataSource cpds)
		{
			// The data source can be swapped only while no pooled connection exists; otherwise
			// error 78 is raised.
			if (cacheSize > 0)
			{
				DatabaseError.throwSqlException(78);
			}
			this.cpds = cpds;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(237)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[Obsolete]
		public override Connection getConnection()
		{
			// Uses the credentials stored on this data source.
			return getConnection(user, password);
		}

		[LineNumberTable(new byte[]
		{
			161,
			204,
			231,
			70,
			156,
			138,
			103
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[Obsolete]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void reusePooledConnection(PooledConnection pc)
		{
			// Under scheme 1, a connection returned while the idle stack already holds _MAX_LIMIT
			// entries is closed, not kept. Example: with max 5 and 5 idle, it is closed and
			// cacheSize drops by one. Schemes 2 and 3 always push it back, which wakes a waiter.
			detachSingleConnection(pc);
			if (((Vector)cache).size() >= _MAX_LIMIT && cacheScheme == 1)
			{
				closeSingleConnection(pc, false);
			}
			else
			{
				putConnectionToCache(pc);
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			161,
			236,
			167,
			104
		})]
		[Obsolete]
		public virtual void closePooledConnection(PooledConnection pc)
		{
			// Closes unconditionally and decrements cacheSize.
			detachSingleConnection(pc);
			closeSingleConnection(pc, false);
		}

		[LineNumberTable(new byte[]
		{
			162,
			16,
			104
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Obsolete]
		public virtual void closeSingleConnection(PooledConnection pc)
		{
			// Closes only a connection that is currently idle on the stack.
			closeSingleConnection(pc, true);
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		[Obsolete]
		[LineNumberTable(new byte[]
		{
			162,
			74,
			230,
			71,
			103,
			103,
			103,
			103,
			135,
			102
		})]
		public override void close()
		{
			// Closes all connections, then drops the collections, listener, data source and
			// timeout thread, so later calls that use them will fail.
			closeConnections();
			cache = null;
			activeCache = null;
			ocel = null;
			cpds = null;
			timeOutThread = null;
			clearWarnings();
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual void setConnectionCleanupInterval(long interval)
		{
			// Values that are not positive are ignored and the previous interval is kept.
			if (interval > 0L)
			{
				cleanupInterval = interval;
			}
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual long getConnectionCleanupInterval()
		{
			return cleanupInterval;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual void setConnectionErrorCodes(int[] errorCodes)
		{
			// A null array is ignored, so a list that has been set can only be replaced, not
			// cleared.
			if (errorCodes != null)
			{
				fatalErrorCodes = errorCodes;
			}
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual int[] getConnectionErrorCodes()
		{
			return fatalErrorCodes;
		}

		[LineNumberTable(new byte[]
		{
			162,
			237,
			106,
			130,
			98,
			167,
			byte.MaxValue,
			25,
			72,
			228,
			70,
			136,
			108,
			107,
			2,
			230,
			70
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual bool isFatalConnectionError(SQLException sqle)
		{
			// A negative cleanupInterval turns fatal-error detection off, so every error is
			// treated as not fatal.
			if (cleanupInterval < 0L)
			{
				return false;
			}
			bool isFatal = false;
			int errorCode = sqle.getErrorCode();
			// The built-in codes are checked first; the user-supplied list is scanned only when
			// none of them matches.
			if (errorCode == ORAERROR_END_OF_FILE_ON_COCHANNEL || errorCode == ORAERROR_NOT_CONNECTED_TO_ORACLE || errorCode == ORAERROR_INIT_SHUTDOWN_IN_PROGRESS || errorCode == ORAERROR_ORACLE_NOT_AVAILABLE || errorCode == ORAERROR_IMMEDIATE_SHUTDOWN_IN_PROGRESS || errorCode == ORAERROR_SHUTDOWN_IN_PROGRESS_NO_CONN || errorCode == ORAERROR_NET_IO_EXCEPTION)
			{
				isFatal = true;
			}
			else if (fatalErrorCodes != null)
			{
				for (int i = 0; i < fatalErrorCodes.Length; i++)
				{
					if (errorCode == fatalErrorCodes[i])
					{
						isFatal = true;
					}
				}
			}
			return isFatal;
		}

		[LineNumberTable(new byte[]
		{
			163,
			26,
			109,
			135,
			103,
			136,
			166,
			145,
			102,
			104,
			114,
			104,
			114,
			104,
			146,
			144,
			byte.MaxValue,
			17,
			69,
			127,
			12,
			159,
			12,
			159,
			12,
			191,
			12,
			191,
			12,
			144,
			136,
			99,
			108,
			231,
			58,
			230,
			73,
			236,
			70
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[Obsolete]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual void setMinLimit(int minLimit)
		{
			// The minimum must lie between 0 and the current maximum, or error 68 is raised.
			if (minLimit < 0 || minLimit > _MAX_LIMIT)
			{
				DatabaseError.throwSqlException(68);
			}
			_MIN_LIMIT = minLimit;
			if (cpds == null)
			{
				initializeConnectionPoolDataSource();
			}
			// Pre-fills the stack up to the minimum. Example: cacheSize 2 and minLimit 5 create
			// three connections, push them idle and set cacheSize to 5. Credentials and
			// maxStatements come from this data source itself, not from cpds.
			if (cacheSize < _MIN_LIMIT)
			{
				Properties properties = new Properties();
				if (url != null)
				{
					properties.setProperty("connection_url", url);
				}
				if (user != null)
				{
					properties.setProperty("user", user);
				}
				if (password != null)
				{
					properties.setProperty("password", password);
				}
				if (stmtCacheSize == 0 && maxStatements != 0)
				{
					properties.setProperty("stmt_cache_size", string.Concat(new object[]
					{
						"",
						maxStatements
					}));
				}
				else
				{
					properties.setProperty("stmt_cache_size", new StringBuffer().append("").append(stmtCacheSize).ToString());
					properties.setProperty("stmt_cache_clear_metadata", new StringBuffer().append("").append(stmtClearMetaData).ToString());
					properties.setProperty("ImplicitStatementCachingEnabled", new StringBuffer().append("").append(implicitCachingEnabled).ToString());
					properties.setProperty("ExplicitStatementCachingEnabled", new StringBuffer().append("").append(explicitCachingEnabled).ToString());
				}
				// LoginTimeout is always passed here, even when it is 0, while getPooledConnection
				// passes it only when it is nonzero.
				properties.setProperty("LoginTimeout", new StringBuffer().append("").append(loginTimeout).ToString());
				for (int i = cacheSize; i < _MIN_LIMIT; i++)
				{
					PooledConnection pooledConnection = getNewPoolOrXAConnection(properties);
					if (pooledConnection != null)
					{
						pooledConnection.addConnectionEventListener(ocel);
					}
					putConnectionToCache(pooledConnection);
				}
				cacheSize = _MIN_LIMIT;
			}
		}

		[Obsolete]
		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual int getMinLimit()
		{
			return _MIN_LIMIT;
		}

		[LineNumberTable(new byte[]
		{
			163,
			124,
			109,
			135,
			135,
			154,
			144,
			109,
			169,
			140,
			108,
			230,
			55,
			230,
			77,
			236,
			70
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[Obsolete]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual void setMaxLimit(int maxLimit)
		{
			// The maximum may not be negative or below the current minimum.
			if (maxLimit < 0 || maxLimit < _MIN_LIMIT)
			{
				DatabaseError.throwSqlException(68);
			}
			_MAX_LIMIT = maxLimit;
			// Trims only under schemes 2 and 3 and only closes idle connections. Example: max 3
			// with cacheSize 5 pops and closes two. Error 78 is thrown if the stack runs empty
			// before the excess is closed.
			if (cacheSize > _MAX_LIMIT && cacheScheme != 1)
			{
				for (int i = _MAX_LIMIT; i < cacheSize; i++)
				{
					if (cache.empty())
					{
						DatabaseError.throwSqlException(78);
					}
					else
					{
						OraclePooledConnection oraclePooledConnection = (OraclePooledConnection)removeConnectionFromCache();
						oraclePooledConnection.removeConnectionEventListener(ocel);
						// These connections are closed directly rather than through
						// closeSingleConnection, so cacheSize is adjusted once, after the loop.
						oraclePooledConnection.close();
					}
				}
				cacheSize = _MAX_LIMIT;
			}
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		[Obsolete]
		public virtual int getMaxLimit()
		{
			return _MAX_LIMIT;
		}

		[Obsolete]
		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual int getCacheScheme()
		{
			return cacheScheme;
		}

		[LineNumberTable(new byte[]
		{
			163,
			200,
			172,
			135,
			161,
			103
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[Obsolete]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual void setCacheScheme(int scheme)
		{
			// Only the three scheme constants are accepted; any other value raises error 68.
			switch (scheme)
			{
			case 1:
			case 2:
			case 3:
				cacheScheme = scheme;
				return;
			default:
				DatabaseError.throwSqlException(68);
				return;
			}
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[Obsolete]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			163,
			227,
			109,
			105,
			109,
			105,
			109,
			137,
			135
		})]
		public virtual void setCacheScheme(string scheme)
		{
			// Case-insensitive names map to the same constants as the int overload; an unknown
			// name raises error 68.
			if (java.lang.String.instancehelper_equalsIgnoreCase(scheme, "DYNAMIC_SCHEME"))
			{
				cacheScheme = 1;
				return;
			}
			if (java.lang.String.instancehelper_equalsIgnoreCase(scheme, "FIXED_RETURN_NULL_SCHEME"))
			{
				cacheScheme = 3;
				return;
			}
			if (java.lang.String.instancehelper_equalsIgnoreCase(scheme, "FIXED_WAIT_SCHEME"))
			{
				cacheScheme = 2;
				return;
			}
			DatabaseError.throwSqlException(68);
		}

		[Obsolete]
		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual int getActiveSize()
		{
			return activeSize;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		[Obsolete]
		public virtual int getCacheSize()
		{
			return cacheSize;
		}

		[LineNumberTable(new byte[]
		{
			164,
			33,
			104,
			204,
			133,
			104,
			245,
			70,
			135,
			134
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[Obsolete]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual void setCacheTimeToLiveTimeout(long timeout)
		{
			// The timeout thread is created once and shared by both the time-to-live and the
			// inactivity settings.
			if (timeOutThread == null)
			{
				timeOutThread = new OracleConnectionCacheTimeOutThread(this);
			}
			// A positive value enables the timeout and makes sure the thread runs; a value that is
			// not positive turns it off and adds warning 111.
			if (timeout > 0L)
			{
				cacheTTLTimeOut = timeout;
				checkAndStartTimeOutThread();
				return;
			}
			cacheTTLTimeOut = -1L;
			warning = DatabaseError.addSqlWarning(warning, 111);
		}

		[LineNumberTable(new byte[]
		{
			164,
			71,
			104,
			204,
			133,
			104,
			245,
			70,
			135,
			134
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[Obsolete]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual void setCacheInactivityTimeout(long timeout)
		{
			// Same pattern as the time-to-live setter; a value that is not positive turns the
			// timeout off and adds warning 124.
			if (timeOutThread == null)
			{
				timeOutThread = new OracleConnectionCacheTimeOutThread(this);
			}
			if (timeout > 0L)
			{
				cacheInactivityTimeOut = timeout;
				checkAndStartTimeOutThread();
				return;
			}
			cacheInactivityTimeOut = -1L;
			warning = DatabaseError.addSqlWarning(warning, 124);
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[Obsolete]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			164,
			109,
			133,
			104,
			245,
			70,
			135
		})]
		public virtual void setCacheFixedWaitTimeout(long timeout)
		{
			// Read in getPooledConnection as seconds; a value that is not positive lets scheme 2
			// callers wait indefinitely and adds warning 127.
			if (timeout > 0L)
			{
				cacheFixedWaitTimeOut = timeout;
				return;
			}
			cacheFixedWaitTimeOut = -1L;
			warning = DatabaseError.addSqlWarning(warning, 127);
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[Obsolete]
		public virtual long getCacheTimeToLiveTimeout()
		{
			return cacheTTLTimeOut;
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[Obsolete]
		public virtual long getCacheInactivityTimeout()
		{
			return cacheInactivityTimeOut;
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[Obsolete]
		public virtual long getCacheFixedWaitTimeout()
		{
			return cacheFixedWaitTimeOut;
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[Obsolete]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			164,
			194,
			133,
			108,
			245,
			70,
			199,
			223,
			17,
			211
		})]
		public virtual void setThreadWakeUpInterval(long interval)
		{
			// A value that is not positive falls back to the default 900 with warning 112.
			if (interval > 0L)
			{
				threadInterval = interval;
			}
			else
			{
				threadInterval = 900L;
				warning = DatabaseError.addSqlWarning(warning, 112);
			}
			// Warns with 113 when the wake-up interval is longer than an enabled timeout. Example:
			// interval 900 with a time-to-live of 600.
			if ((cacheTTLTimeOut > 0L && threadInterval > cacheTTLTimeOut) || (cacheInactivityTimeOut > 0L && threadInterval > cacheInactivityTimeOut))
			{
				warning = DatabaseError.addSqlWarning(warning, 113);
			}
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[Obsolete]
		public virtual long getThreadWakeUpInterval()
		{
			return threadInterval;
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[Obsolete]
		public virtual SQLWarning getWarnings()
		{
			return warning;
		}

		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"javax.naming.NamingException"
		})]
		[LineNumberTable(new byte[]
		{
			165,
			74,
			247,
			69,
			135,
			109,
			155,
			109,
			155,
			105,
			251,
			70
		})]
		public override Reference getReference()
		{
			// Adds the base data source properties, then only the limits and scheme that differ
			// from their defaults.
			Reference reference = new Reference(java.lang.Object.instancehelper_getClass(this).getName(), "oracle.jdbc.pool.OracleDataSourceFactory", null);
			base.addRefProperties(reference);
			if (_MIN_LIMIT != OracleConnectionCacheImpl._DEFAULT_MIN_LIMIT)
			{
				reference.add(new StringRefAddr("minLimit", Integer.toString(_MIN_LIMIT)));
			}
			if (_MAX_LIMIT != OracleConnectionCacheImpl._DEFAULT_MAX_LIMIT)
			{
				reference.add(new StringRefAddr("maxLimit", Integer.toString(_MAX_LIMIT)));
			}
			if (cacheScheme != 1)
			{
				reference.add(new StringRefAddr("cacheScheme", Integer.toString(cacheScheme)));
			}
			return reference;
		}

		[LineNumberTable(new byte[]
		{
			165,
			121,
			104
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[Obsolete]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual void setStmtCacheSize(int size)
		{
			// Keeps statement metadata on clearing; the flag is false.
			setStmtCacheSize(size, false);
		}

		[Obsolete]
		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual int getStmtCacheSize()
		{
			return stmtCacheSize;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		internal virtual bool isStmtCacheEnabled()
		{
			// Any size above zero counts as enabled.
			return stmtCacheSize > 0;
		}

		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[Obsolete]
		[LineNumberTable(new byte[]
		{
			166,
			8,
			137,
			133,
			174,
			171,
			169,
			214
		})]
		public virtual void setCacheFixedWaitIdleTime(long idleTime)
		{
			// Only takes effect under scheme 2, so the scheme must be set first; otherwise only a
			// warning is added.
			if (cacheScheme != 2)
			{
				warning = DatabaseError.addSqlWarning(warning, new SQLWarning("Caching scheme is not FIXED_WAIT_SCHEME"));
				return;
			}
			// A value that is not positive adds warning 68 and uses the 30-second default.
			if (idleTime <= 0L)
			{
				warning = DatabaseError.addSqlWarning(warning, 68);
				fixedWaitIdleTime = 30L;
				return;
			}
			fixedWaitIdleTime = idleTime;
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[Obsolete]
		public virtual long getCacheFixedWaitIdleTime()
		{
			// -1 means never set and is reported as 30, the same slice the wait loop uses.
			return (fixedWaitIdleTime == -1L) ? 30L : fixedWaitIdleTime;
		}

		[HideFromJava]
		java.util.logging.Logger CommonDataSource.getParentLogger()
		{
			// The interface methods here are explicit implementations that throw
			// AbstractMethodError whenever they are called through CommonDataSource or Wrapper.
			throw new AbstractMethodError("oracle.jdbc.pool.OracleConnectionCacheImpl.getParentLogger()Ljava.util.logging.Logger;");
		}

		[HideFromJava]
		object java.sql.Wrapper.unwrap(java.lang.Class type)
		{
			throw new AbstractMethodError("oracle.jdbc.pool.OracleConnectionCacheImpl.unwrap(Ljava.lang.Class;)Ljava.lang.Object;");
		}

		[HideFromJava]
		bool java.sql.Wrapper.isWrapperFor(java.lang.Class type)
		{
			throw new AbstractMethodError("oracle.jdbc.pool.OracleConnectionCacheImpl.isWrapperFor(Ljava.lang.Class;)Z");
		}

		// Serialization constructor; it only delegates to the base class and sets none of the
		// fields the other constructors set.
		[HideFromJava]
		protected OracleConnectionCacheImpl(SerializationInfo info, StreamingContext context) : base(info, context)
		{
		}

		// Source of new pooled connections; set through the constructor, through
		// setConnectionPoolDataSource, or lazily by initializeConnectionPoolDataSource.
		protected internal ConnectionPoolDataSource cpds;

		protected internal static int _DEFAULT_MIN_LIMIT;

		protected internal static int _DEFAULT_MAX_LIMIT;

		// The current limits; setMinLimit and setMaxLimit keep the rule 0 <= _MIN_LIMIT <=
		// _MAX_LIMIT.
		protected internal int _MIN_LIMIT;

		protected internal int _MAX_LIMIT;

		protected internal const int DEFAULT_CACHE_TIMEOUT = -1;

		protected internal const int DEFAULT_THREAD_INTERVAL = 900;

		public const int ORAERROR_END_OF_FILE_ON_COCHANNEL = 3113;

		public const int ORAERROR_NOT_CONNECTED_TO_ORACLE = 3114;

		public const int ORAERROR_INIT_SHUTDOWN_IN_PROGRESS = 1033;

		public const int ORAERROR_ORACLE_NOT_AVAILABLE = 1034;

		public const int ORAERROR_IMMEDIATE_SHUTDOWN_IN_PROGRESS = 1089;

		public const int ORAERROR_SHUTDOWN_IN_PROGRESS_NO_CONN = 1090;

		public const int ORAERROR_NET_IO_EXCEPTION = 17002;

		// Time-to-live, inactivity and fixed-wait timeouts; -1 means off.
		protected internal long cacheTTLTimeOut;

		protected internal long cacheInactivityTimeOut;

		protected internal long cacheFixedWaitTimeOut;

		protected internal long threadInterval;

		// Idle pooled connections; its monitor also carries the wait and notify between waiting
		// and returning threads.
		internal Stack cache;

		// Pooled connections that are currently handed out, each stored under itself as key.
		internal Hashtable activeCache;

		// Guards cacheSize updates made outside the instance lock.
		private object CACHE_SIZE_LOCK;

		// Counts all pooled connections, idle and active, including slots reserved while a
		// connection is still opening.
		protected internal int cacheSize;

		// Snapshot of activeCache.size(), refreshed whenever a connection is added or detached.
		protected internal int activeSize;

		protected internal int cacheScheme;

		// A negative value makes isFatalConnectionError report every error as not fatal.
		protected internal long cleanupInterval;

		// Extra error codes treated as fatal in addition to the built-in ones.
		protected internal int[] fatalErrorCodes;

		public const long DEFAULT_FIXED_WAIT_IDLE_TIME = 30L;

		// Length in seconds of each wait slice for scheme 2; -1 means the 30-second default.
		protected internal long fixedWaitIdleTime;

		public const int DYNAMIC_SCHEME = 1;

		public const int FIXED_WAIT_SCHEME = 2;

		public const int FIXED_RETURN_NULL_SCHEME = 3;

		protected internal OracleConnectionEventListener ocel;

		// Zero lets new connections use maxStatements from cpds; a positive size overrides it.
		protected internal int stmtCacheSize;

		protected internal bool stmtClearMetaData;

		protected internal OracleConnectionCacheTimeOutThread timeOutThread;

		// Warnings that build up from close failures and rejected settings until clearWarnings or
		// close.
		internal SQLWarning warning;

		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:40_PST_2008";
	}
}
