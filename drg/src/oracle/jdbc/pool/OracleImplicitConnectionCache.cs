using System;
using System.Runtime.CompilerServices;
namespace oracle.jdbc.pool
{
	/// <summary>
	/// ***************************************************************
	/// DESCRIPTION:
	/// OracleImplicitConnectionCache encapsulates the Implicit Connection Cache functionality.
	/// ***************************************************************
	/// </summary>
	public sealed partial class OracleImplicitConnectionCache : global::java.lang.Object
	{
		/// <summary>
		/// ***************************************************************
		/// CONSTANTS
		/// ***************************************************************
		/// </summary>
		protected internal OracleDataSource cacheEnabledDS;

		protected internal string cacheName;

		/// <summary>
		/// Pool data source that creates the physical pooled connections; initializeConnectionCache
		/// builds it from cacheEnabledDS with copy, and closeConnectionCache sets it back to null.
		/// </summary>
		protected internal OracleConnectionPoolDataSource connectionPoolDS;

		/// <summary>
		/// Read from the caching data source at initialization and reinitialization; when true, new
		/// connections record instance, host and database keys, selection follows instance
		/// percents, and rand and instancesToRetireQueue are created.
		/// </summary>
		protected internal bool fastConnectionFailoverEnabled;

		/// <summary>
		/// Default credentials taken from the data source; the password is kept uppercased so that
		/// defaultUser + defaultPassword has the same form as userMap keys, and these drive
		/// prepopulation, refill and the default-user counts used after failover events.
		/// </summary>
		protected internal string defaultUser;

		protected internal string defaultPassword;

		protected internal const int DEFAULT_MIN_LIMIT = 0;

		/// <summary>
		/// Equal to int.MaxValue, so in practice no cap; reinitializeCacheConnections skips
		/// trimming when the previous max had this value.
		/// </summary>
		protected internal const int DEFAULT_MAX_LIMIT = 2147483647;

		protected internal const int DEFAULT_INITIAL_LIMIT = 0;

		protected internal const int DEFAULT_MAX_STATEMENTS_LIMIT = 0;

		protected internal const int DEFAULT_INACTIVITY_TIMEOUT = 0;

		protected internal const int DEFAULT_TIMETOLIVE_TIMEOUT = 0;

		protected internal const int DEFAULT_ABANDONED_CONN_TIMEOUT = 0;

		protected internal const int DEFAULT_CONNECTION_WAIT_TIMEOUT = 0;

		protected internal const string DEFAULT_ATTRIBUTE_WEIGHT = "0";

		/// <summary>
		/// Percent of cacheMaxLimit below which processConnectionCacheCallback tries a second
		/// release round; setConnectionCacheProperties accepts only 0 to 100.
		/// </summary>
		protected internal const int DEFAULT_LOWER_THRESHOLD_LIMIT = 20;

		protected internal const int DEFAULT_PROPERTY_CHECK_INTERVAL = 900;

		/// <summary>
		/// Option codes for doForEveryCachedConnection, doForEveryCheckedOutConnection and
		/// performPooledConnectionTask; each is matched by exact value in a switch rather than
		/// tested bit by bit, so 18 and 24 are codes of their own even though they share bits with
		/// 16 and 8.
		/// </summary>
		protected internal const int CLOSE_AND_REMOVE_ALL_CONNECTIONS = 1;

		protected internal const int CLOSE_AND_REMOVE_FAILOVER_CONNECTIONS = 2;

		protected internal const int PROCESS_INACTIVITY_TIMEOUT = 4;

		protected internal const int CLOSE_AND_REMOVE_N_CONNECTIONS = 8;

		protected internal const int DISABLE_STATEMENT_CACHING = 16;

		protected internal const int RESET_STATEMENT_CACHE_SIZE = 18;

		protected internal const int CLOSE_AND_REMOVE_RLB_CONNECTIONS = 24;

		protected internal const int ABORT_AND_CLOSE_ALL_CONNECTIONS = 32;

		/// <summary>
		/// Besides being a refresh option, this value is stored in a pooled connection's
		/// closeOption; closePooledConnection removes a connection from the checked-out list only
		/// when closeOption equals it.
		/// </summary>
		public const int REFRESH_INVALID_CONNECTIONS = 4096;

		public const int REFRESH_ALL_CONNECTIONS = 8192;

		/// <summary>
		/// Placed by buildAttrKey between each attribute name and its value.
		/// </summary>
		private const string ATTRKEY_DELIM = "0xffff";

		/// <summary>
		/// ***************************************************************
		/// VARIABLES
		/// ***************************************************************
		/// </summary>
		protected internal int cacheMinLimit;

		/// <summary>
		/// Cap on checked-out connections: getConnection searches the cache or creates a connection
		/// only while fewer than this many are checked out; it also scales cacheLowerThresholdLimit
		/// into an idle-count target.
		/// </summary>
		protected internal int cacheMaxLimit;

		/// <summary>
		/// Number of default-user connections opened at construction; setConnectionCacheProperties
		/// lowers it to cacheMaxLimit when larger.
		/// </summary>
		protected internal int cacheInitialLimit;

		/// <summary>
		/// Statement cache size given to new connections; 0 leaves statement caching unset on new
		/// connections and, on a change, turns it off on idle ones.
		/// </summary>
		protected internal int cacheMaxStatementsLimit;

		/// <summary>
		/// Attribute name to weight text; when the request contains weighted names,
		/// retrieveClosestConnectionMatch scores by these weights instead of counting equal pairs.
		/// </summary>
		protected internal global::java.util.Properties cacheAttributeWeights;

		/// <summary>
		/// Seconds a cached connection may stay unused before processInactivityTimeout closes it; 0
		/// disables the check and the access-time tracking in storeCacheConnection.
		/// </summary>
		protected internal int cacheInactivityTimeout;

		protected internal int cacheTimeToLiveTimeout;

		protected internal int cacheAbandonedConnectionTimeout;

		protected internal int cacheLowerThresholdLimit;

		protected internal int cachePropertyCheckInterval;

		protected internal bool cacheClosestConnectionMatch;

		protected internal bool cacheValidateConnection;

		/// <summary>
		/// Seconds getConnection may wait for a returned connection; the value is turned into
		/// milliseconds before waiting, and 0 means fail at once with a null result.
		/// </summary>
		protected internal int cacheConnectionWaitTimeout;

		/// <summary>
		/// Property names read by setConnectionCacheProperties and written back by
		/// getConnectionCacheProperties.
		/// </summary>
		internal const string MIN_LIMIT_KEY = "MinLimit";

		internal const string MAX_LIMIT_KEY = "MaxLimit";

		internal const string INITIAL_LIMIT_KEY = "InitialLimit";

		internal const string MAX_STATEMENTS_LIMIT_KEY = "MaxStatementsLimit";

		internal const string ATTRIBUTE_WEIGHTS_KEY = "AttributeWeights";

		internal const string INACTIVITY_TIMEOUT_KEY = "InactivityTimeout";

		internal const string TIME_TO_LIVE_TIMEOUT_KEY = "TimeToLiveTimeout";

		internal const string ABANDONED_CONNECTION_TIMEOUT_KEY = "AbandonedConnectionTimeout";

		internal const string LOWER_THRESHOLD_LIMIT_KEY = "LowerThresholdLimit";

		internal const string PROPERTY_CHECK_INTERVAL_KEY = "PropertyCheckInterval";

		internal const string VALIDATE_CONNECTION_KEY = "ValidateConnection";

		internal const string CLOSEST_CONNECTION_MATCH_KEY = "ClosestConnectionMatch";

		internal const string CONNECTION_WAIT_TIMEOUT_KEY = "ConnectionWaitTimeout";

		/// <summary>
		/// Instance flags; processDatabaseInstances, retrieveFromConnectionList and
		/// cleanupFailoverConnections treat flags up to INSTANCE_VIOLATING as usable, so instances
		/// flagged NO_DATA or BLOCKED add nothing to the percent total and are never chosen.
		/// </summary>
		internal const int INSTANCE_GOOD = 1;

		internal const int INSTANCE_UNKNOWN = 2;

		internal const int INSTANCE_VIOLATING = 3;

		internal const int INSTANCE_NO_DATA = 4;

		internal const int INSTANCE_BLOCKED = 5;

		/// <summary>
		/// Per-instance request threshold: gravitation is only considered once countTotal exceeds
		/// this times the number of instances, e.g. 3 instances need more than 3000 counted
		/// requests.
		/// </summary>
		internal const int RLB_NUMBER_OF_HITS_PER_INSTANCE = 1000;

		/// <summary>
		/// Sum of percents over usable instances, set by processDatabaseInstances and lowered when
		/// cleanupFailoverConnections drops an instance; it is the range for the random draw in
		/// retrieveFromConnectionList.
		/// </summary>
		internal int dbInstancePercentTotal;

		/// <summary>
		/// True only while at least one usable instance has a positive percent; selects weighted
		/// instance picking over the random-start fallback.
		/// </summary>
		internal bool useGoodGroup;

		/// <summary>
		/// Instances whose connections the gravitate thread should thin out; created only when
		/// failover is enabled.
		/// </summary>
		internal global::java.util.Vector instancesToRetireQueue;

		/// <summary>
		/// Target instance and remaining budget for the current retirement step, shared between
		/// gravitateCache, performPooledConnectionTask and doForEveryCheckedOutConnection.
		/// </summary>
		internal OracleDatabaseInstance instanceToRetire;

		internal int retireConnectionsCount;

		/// <summary>
		/// Sum of attempted request counts; processDatabaseInstances adds to it on every call and
		/// only gravitateCache resets it to zero.
		/// </summary>
		internal int countTotal;

		protected internal OracleConnectionCacheManager cacheManager;

		/// <summary>
		/// Set by disableConnectionCache; while true getConnection throws before touching the
		/// cache.
		/// </summary>
		protected internal bool disableConnectionRequest;

		protected internal OracleImplicitConnectionCacheThread timeoutThread;

		protected internal OracleRuntimeLoadBalancingEventHandlerThread runtimeLoadBalancingThread;

		protected internal OracleGravitateConnectionCacheThread gravitateCacheThread;

		/// <summary>
		/// Budget for the CLOSE_AND_REMOVE_N_CONNECTIONS option; callers set it, run a sweep that
		/// counts it down, then reset it to zero.
		/// </summary>
		protected internal int connectionsToRemove;

		/// <summary>
		/// Maps user name plus uppercased password to that user's OracleConnectionCacheEntry
		/// holding idle connections only.
		/// </summary>
		private global::java.util.HashMap userMap;

		/// <summary>
		/// Connections currently handed out; together with cacheSize it gives the cache total.
		/// </summary>
		internal global::java.util.Vector checkedOutConnectionList;

		/// <summary>
		/// Per-instance load data for failover; created on first use and also used as the lock that
		/// guards its own contents.
		/// </summary>
		internal global::java.util.LinkedList databaseInstancesList;

		/// <summary>
		/// Count of idle connections in userMap, adjusted by store, remove, checkout and creation;
		/// the close-all options reset it to 0 directly.
		/// </summary>
		internal int cacheSize;

		protected internal const string EVENT_DELIMITER = " ";

		/// <summary>
		/// Set once a whole-service down has marked idle connections, so repeated whole-service
		/// downs are skipped until an up event clears it.
		/// </summary>
		protected internal bool isEntireServiceDownProcessed;

		/// <summary>
		/// Default-user connections lost to down events; processUpEvent uses it to decide how many
		/// to recreate.
		/// </summary>
		protected internal int defaultUserPreFailureSize;

		/// <summary>
		/// Service name learned from the most recent connection's session info and passed to the
		/// load-balancing event thread.
		/// </summary>
		protected internal string dataSourceServiceName;

		protected internal OracleFailoverWorkerThread failoverWorkerThread;

		/// <summary>
		/// Seeded with 0, so the sequence of random picks is the same on every run.
		/// </summary>
		protected internal global::java.util.Random rand;

		/// <summary>
		/// Down and up service events seen; up events count only after a down, and processUpEvent
		/// resets all three failover counters once they are equal.
		/// </summary>
		protected internal int downEventCount;

		protected internal int upEventCount;

		protected internal int pendingCreationRequests;

		/// <summary>
		/// Reported by getStatistics; the closed count rises in actualPooledConnectionClose even
		/// when the close throws.
		/// </summary>
		protected internal int connectionClosedCount;

		protected internal int connectionCreatedCount;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:41_PST_2008";

		/// <summary>
		/// ***************************************************************
		/// INTERNAL/PROTPECTED METHODS
		/// ***************************************************************
		/// </summary>
		[MethodImpl(MethodImplOptions.Synchronized)]
		protected internal void reusePooledConnection(global::javax.sql.PooledConnection connection)
		{
			// The argument must be an OraclePooledConnection or the cast throws; a connection
			// whose physical connection is gone is neither cached nor taken off the checked-out
			// list.
			OraclePooledConnection aCon = (OraclePooledConnection)connection;
			if (aCon != null && aCon.physicalConn != null)
			{
				// Stored back under the attributes it was cached with, so a connection taken from
				// an attribute bucket returns to that bucket; storing raises cacheSize and may
				// wake waiters.
				storeCacheConnection(aCon.cachedConnectionAttributes, aCon);
                // Both steps run under the method's lock, so no other synchronized caller sees the
                // connection counted as idle and checked out at once.
                checkedOutConnectionList.removeElement(aCon);
			}
		}

		/// <summary>
		/// Closes the physical pooled connection instead of caching it; afterwards, if idle plus
		/// checked-out connections have fallen below cacheMinLimit, one default-user connection is
		/// created as a refill.
		/// </summary>
		protected internal void closePooledConnection(global::javax.sql.PooledConnection connection)
		{
			if (connection != null)
			{
				actualPooledConnectionClose((OraclePooledConnection)connection);
				// Only a connection flagged with REFRESH_INVALID_CONNECTIONS is taken off the
				// checked-out list here, the flag that validation failures and retirement set.
				if (((OraclePooledConnection)connection).closeOption == REFRESH_INVALID_CONNECTIONS)
					checkedOutConnectionList.removeElement(connection);
				if (getTotalCachedConnections() < cacheMinLimit)
				{
					// One connection per close, so recovering several connections under the
					// minimum takes several closes.
					defaultUserPrePopulateCache(1);
				}
			}
		}

		/// <summary>
		/// Order is: reject when disabled, validate credentials, normalize the user name, try the
		/// cache, run release callbacks and retry, then wait in slices up to
		/// cacheConnectionWaitTimeout seconds; a null result means nothing was found or made within
		/// those limits.
		/// </summary>
		protected internal global::java.sql.Connection getConnection(string user, string password, global::java.util.Properties connAttributes)
		{
			OraclePooledConnection oraclePooledConnection = null;
			global::java.sql.Connection connection = null;
			try
			{
				if (disableConnectionRequest == true)
				{
					oracle.jdbc.driver.DatabaseError.throwSqlException(142);
				}
				validateUser(user, password);
				// Unquoted user names are lowercased so, e.g., SCOTT and scott share one userMap
				// key; a name starting with a double quote keeps its case.
				if (!global::java.lang.String.instancehelper_startsWith(user, "\""))
				{
					user = global::java.lang.String.instancehelper_toLowerCase(user);
				}
				// If the number of checkout connections exceeds max limit 
				// force to remove
				if (getNumberOfCheckedOutConnections() < cacheMaxLimit)
				{	
					// At cacheMaxLimit or more checked-out connections this lookup, and with it
					// new connection creation, is skipped, leaving only the callback and wait
					// paths.
					oraclePooledConnection = getCacheConnection(user, password, connAttributes);
				}
				// Process Connection Cache callback if required only and
				// if after that we could not get connection then wait or
				// fail depending on configuration
				if (oraclePooledConnection == null)
				{
					// Gives checked-out connections with registered release callbacks a chance to
					// give themselves up before waiting or failing.
					processConnectionCacheCallback();
					// A retry only makes sense when something came back idle, shown by cacheSize
					// above zero.
					if (cacheSize > 0)
						oraclePooledConnection = getCacheConnection(user, password, connAttributes);
					if ((oraclePooledConnection == null) && (cacheConnectionWaitTimeout > 0))
					{
						// If specified wait for timeout
						long waitTime = cacheConnectionWaitTimeout * 1000L;
                        long intialWaitTime = global::java.lang.System.currentTimeMillis();
                        long currentWaitTime;
                        do
						{
							// storeCacheConnection calls notifyAll when a wait timeout is set,
							// ending this wait early when a connection is returned; an interrupt
							// also ends it early.
							processConnectionWaitTimeout(waitTime);
							if (cacheSize > 0)
								oraclePooledConnection = getCacheConnection(user, password, connAttributes);
							currentWaitTime = global::java.lang.System.currentTimeMillis();
							waitTime -= (global::java.lang.System.currentTimeMillis() - intialWaitTime);
							intialWaitTime = currentWaitTime;
						}
						while ((oraclePooledConnection == null) && (waitTime > 0));
					}
				}
				// A pooled connection without a physical connection counts as nothing found, and
				// null is returned.
				if ((oraclePooledConnection != null) && (oraclePooledConnection.physicalConn != null))
				{
					connection = oraclePooledConnection.getConnection();
					if (connection != null)
					{
						// If connection is obtained from cache and we need to 
						// validate it then do it
						if (cacheValidateConnection == true)
						{
							// A failed ping closes the logical connection with
							// REFRESH_INVALID_CONNECTIONS and throws, which sends control to the
							// catch block below.
							if (testDatabaseConnection((oracle.jdbc.@internal.OracleConnection)connection) != 0)
							{
								((OracleConnection)connection).close(REFRESH_INVALID_CONNECTIONS);
								oracle.jdbc.driver.DatabaseError.throwSqlException(143);
							}
						}
						// If abandoned connection timeout is set set the abandoned timeout
						if (cacheAbandonedConnectionTimeout > 0)
						{
							((oracle.jdbc.@internal.OracleConnection)connection).setAbandonedTimeoutEnabled(true);
						}
						// If Time To Live timeout is set set the start time
						if (cacheTimeToLiveTimeout > 0)
						{
							((oracle.jdbc.@internal.OracleConnection)connection).setStartTime(global::java.lang.System.currentTimeMillis());
						}
						// The connection leaves the idle count and joins the checked-out list
						// together under the lock, so cacheSize plus the list size stays equal to
						// the total.
						lock(this)
						{
							cacheSize--;
							checkedOutConnectionList.addElement(oraclePooledConnection);
						}
					}
				}
			}
			catch (global::java.sql.SQLException)
			{
                // On a SQLException after a pooled connection was obtained, it is taken out of the
                // idle count and its physical connection aborted before the same exception is
                // rethrown.
                lock (this) // bug 29076615
                {
                    if (oraclePooledConnection != null)
                    {
                        cacheSize--;
                        abortConnection(oraclePooledConnection);
                    }
                }
                throw;
			}
			return connection;
		}

		protected internal global::java.util.Properties getConnectionCacheProperties()
		{
			// Numbers and booleans are stored as text under the keys setConnectionCacheProperties
			// reads.
			global::java.util.Properties cacheProps = new global::java.util.Properties();
			cacheProps.setProperty(MIN_LIMIT_KEY, global::System.Convert.ToString(cacheMinLimit));
			cacheProps.setProperty(MAX_LIMIT_KEY, global::System.Convert.ToString(cacheMaxLimit));
			cacheProps.setProperty(INITIAL_LIMIT_KEY, global::System.Convert.ToString(cacheInitialLimit));
			cacheProps.setProperty(MAX_STATEMENTS_LIMIT_KEY, global::System.Convert.ToString(cacheMaxStatementsLimit));
			// Weights go in through Hashtable.put as an object because setProperty accepts only
			// strings; getProperty on this key therefore returns null, and callers must use get.
			if (cacheAttributeWeights != null)
			{
				((global::java.util.Hashtable)cacheProps).put(ATTRIBUTE_WEIGHTS_KEY, cacheAttributeWeights);
			}
			else
			{
				cacheProps.setProperty(ATTRIBUTE_WEIGHTS_KEY, "NULL");
			}
			cacheProps.setProperty(INACTIVITY_TIMEOUT_KEY, global::System.Convert.ToString(cacheInactivityTimeout));
			cacheProps.setProperty(TIME_TO_LIVE_TIMEOUT_KEY, global::System.Convert.ToString(cacheTimeToLiveTimeout));
			cacheProps.setProperty(ABANDONED_CONNECTION_TIMEOUT_KEY, global::System.Convert.ToString(cacheAbandonedConnectionTimeout));
			cacheProps.setProperty(LOWER_THRESHOLD_LIMIT_KEY, global::System.Convert.ToString(cacheLowerThresholdLimit));
			cacheProps.setProperty(PROPERTY_CHECK_INTERVAL_KEY, global::System.Convert.ToString(cachePropertyCheckInterval));
			cacheProps.setProperty(CONNECTION_WAIT_TIMEOUT_KEY, global::System.Convert.ToString(cacheConnectionWaitTimeout));
			cacheProps.setProperty(VALIDATE_CONNECTION_KEY, global::java.lang.String.valueOf(cacheValidateConnection));
			cacheProps.setProperty(CLOSEST_CONNECTION_MATCH_KEY, global::java.lang.String.valueOf(cacheClosestConnectionMatch));
			return cacheProps;
		}

		/// <summary>
		/// *************************************************************
		/// Constructors
		/// ************************************************************
		/// </summary>
		/// <param name="ds"></param>
		/// <param name="cacheProps"></param>
		/// <exception cref="global::java.sql.SQLException">global::java.sql.SQLException</exception>
		internal OracleImplicitConnectionCache(OracleDataSource ds, global::java.util.Properties cacheProps)
		{
			// Every field is reset before the setup calls, whose order matters:
			// initializeConnectionCache needs cacheEnabledDS and sets cacheManager,
			// setConnectionCacheProperties needs cacheManager to start the timeout thread, and
			// prepopulation needs both the limits and the default credentials.
			cacheEnabledDS = null;
			cacheName = null;
			connectionPoolDS = null;
			fastConnectionFailoverEnabled = false;
			defaultUser = null;
			defaultPassword = null;
			cacheMinLimit = DEFAULT_MIN_LIMIT;
			cacheMaxLimit = DEFAULT_MAX_LIMIT;
			cacheInitialLimit = DEFAULT_INITIAL_LIMIT;
			cacheMaxStatementsLimit = DEFAULT_MAX_STATEMENTS_LIMIT;
			cacheAttributeWeights = null;
			cacheInactivityTimeout = DEFAULT_INACTIVITY_TIMEOUT;
			cacheTimeToLiveTimeout = DEFAULT_TIMETOLIVE_TIMEOUT;
			cacheAbandonedConnectionTimeout = DEFAULT_ABANDONED_CONN_TIMEOUT;
			cacheLowerThresholdLimit = DEFAULT_LOWER_THRESHOLD_LIMIT;
			cachePropertyCheckInterval = DEFAULT_PROPERTY_CHECK_INTERVAL;
			cacheClosestConnectionMatch = false;
			cacheValidateConnection = false;
			cacheConnectionWaitTimeout = DEFAULT_CONNECTION_WAIT_TIMEOUT;
			dbInstancePercentTotal = 0;
			useGoodGroup = false;
			instancesToRetireQueue = null;
			instanceToRetire = null;
			retireConnectionsCount = 0;
			countTotal = 0;
			cacheManager = null;
			disableConnectionRequest = false;
			timeoutThread = null;
			runtimeLoadBalancingThread = null;
			gravitateCacheThread = null;
			connectionsToRemove = 0;
			userMap = null;
			checkedOutConnectionList = null;
			databaseInstancesList = null;
			cacheSize = 0;
			isEntireServiceDownProcessed = false;
			defaultUserPreFailureSize = 0;
			dataSourceServiceName = null;
			failoverWorkerThread = null;
			rand = null;
			downEventCount = 0;
			upEventCount = 0;
			pendingCreationRequests = 0;
			connectionClosedCount = 0;
			connectionCreatedCount = 0;
			cacheEnabledDS = ds;
			// Initialize the connection cache
			initializeConnectionCache();
			// set the cache properties
			setConnectionCacheProperties(cacheProps);
			// pre populate the cache
			defaultUserPrePopulateCache(cacheInitialLimit);
		}

		/// <summary>
		/// Only blocks new getConnection calls, which then throw; cached and checked-out
		/// connections stay as they are until enableConnectionCache clears the flag.
		/// </summary>
		[MethodImpl(MethodImplOptions.Synchronized)]
		protected internal void disableConnectionCache()
		{
			disableConnectionRequest = true;
		}

		/// <summary>
		/// Stops the timeout thread, runs the option over checked-out and idle connections, then
		/// drops references; with CLOSE_AND_REMOVE_ALL_CONNECTIONS or
		/// ABORT_AND_CLOSE_ALL_CONNECTIONS both the checked-out list and userMap are emptied first.
		/// </summary>
		[MethodImpl(MethodImplOptions.Synchronized)]
		protected internal void closeConnectionCache(int option)
		{
			// Clean up all timeout thread	
			cleanupTimeoutThread();
			// Purge all connection based on option 
			purgeCacheConnections(true, option);
			// References are cleared only after the purge, because the purge walks
			// checkedOutConnectionList and userMap.
			connectionPoolDS = null;
			cacheEnabledDS = null;
			checkedOutConnectionList = null;
			userMap = null;
			cacheManager = null;
		}

		/// <summary>
		/// Applies new properties to a live cache: credentials and the failover flag are reread,
		/// all checked-out connections are closed, and old initial, max and statement limits are
		/// compared with the new ones to decide on extra work; prepopulation happens after the lock
		/// is released.
		/// </summary>
		protected internal void reinitializeCacheConnections(global::java.util.Properties connAttributes)
		{
			int prepopulateCount = 0;
			lock(this)
			{
				// Reset default user name and password from DataSource
				defaultUser = cacheEnabledDS.user;
				defaultPassword = cacheEnabledDS.password;
				if (defaultPassword != null)
				{
					defaultPassword = global::java.lang.String.instancehelper_toUpperCase(defaultPassword);
				}
                fastConnectionFailoverEnabled = cacheEnabledDS.getFastConnectionFailoverEnabled(); // Bug Jira 5004665
				cleanupTimeoutThread();
				// Checked-out connections are closed and the list emptied; idle connections stay
				// unless the limit checks below remove some.
				doForEveryCheckedOutConnection(CLOSE_AND_REMOVE_ALL_CONNECTIONS);
				int initialCacheLimit = cacheInitialLimit;
				int maxCacheLimit = cacheMaxLimit;
				int maxStatementsLimit = cacheMaxStatementsLimit;
				setConnectionCacheProperties(connAttributes);
				// Only growth of the initial limit creates connections, e.g. from 5 to 8 adds 3; a
				// lower initial limit removes nothing.
				if (cacheInitialLimit > initialCacheLimit)
				{
					prepopulateCount = cacheInitialLimit - initialCacheLimit;
				}
				// Trimming happens only when a finite max was lowered below the idle count; e.g.
				// old max 20, new max 10 and 14 idle gives connectionsToRemove 4, which the sweep
				// closes and counts down.
				if ((maxCacheLimit != DEFAULT_MAX_LIMIT) && (cacheMaxLimit < maxCacheLimit) && (cacheSize > cacheMaxLimit))
				{
					connectionsToRemove = cacheSize - cacheMaxLimit;
					doForEveryCachedConnection(CLOSE_AND_REMOVE_N_CONNECTIONS);
					connectionsToRemove = 0;
				}
				// A changed statement limit is pushed to every idle connection: zero turns
				// implicit and explicit statement caching off, any other value sets the new size
				// and turns both on.
				if (cacheMaxStatementsLimit != maxStatementsLimit)
				{
					if (cacheMaxStatementsLimit == 0)
					{
						doForEveryCachedConnection(DISABLE_STATEMENT_CACHING);
					}
					else
					{
						doForEveryCachedConnection(RESET_STATEMENT_CACHE_SIZE);
					}
				}
			}
			// Opening connections happens outside the lock; defaultUserPrePopulateCache takes the
			// lock per connection when storing it.
			if (prepopulateCount > 0)
			{
				defaultUserPrePopulateCache(prepopulateCount);
			}
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		protected internal void enableConnectionCache()
		{
			disableConnectionRequest = false;
		}

		/// <summary>
		/// Touches idle connections only; with the refresh options each closed connection is
		/// replaced by a new default-user connection.
		/// </summary>
		protected internal void refreshCacheConnections(int aOption)
		{
			doForEveryCachedConnection(aOption);
		}

		/// <summary>
		/// Runs the option over checked-out connections first when asked, then over idle ones; a
		/// SQLException from the first sweep is swallowed and also skips the second.
		/// </summary>
		protected internal void purgeCacheConnections(bool aCheckedOut, int aOption)
		{
			bool CheckedOut = aCheckedOut;
			try
			{
				if (CheckedOut)
				{
					doForEveryCheckedOutConnection(aOption);
				}
				doForEveryCachedConnection(aOption);
			}
			catch (global::java.sql.SQLException /*se*/)
			{
				;
			}
		}

		protected internal int getNumberOfCheckedOutConnections()
		{
			return  checkedOutConnectionList.size();
		}

		/// <summary>
		/// databaseInstancesList is created lazily, so this expects it to exist already.
		/// </summary>
		internal void zapRLBInfo()
		{
			databaseInstancesList.clear();
		}

		/// <summary>
		/// Records the latest percent and flag for a database/instance pair, updating its entry or
		/// appending a new one; dbInstancePercentTotal is recomputed later by
		/// processDatabaseInstances.
		/// </summary>
		protected internal void updateDatabaseInstance(string dbName, string instanceName, int aPercent, int flag)
		{
			// Creation happens before the lock because the lock object is the list itself.
			if (databaseInstancesList == null)
			{
				databaseInstancesList = new global::java.util.LinkedList();
			}
			lock(databaseInstancesList)
			{
				int size = databaseInstancesList.size();
				int instanceFound = 0;
				for (int index = 0; index < size; index++)
				{
					OracleDatabaseInstance instance = (OracleDatabaseInstance) databaseInstancesList.get(index);
					if ((instance.databaseUniqName == dbName) && (instance.instanceName == instanceName))
					{
						instance.percent = aPercent;
						instance.flag = flag;
						instanceFound = 1;
						break;
					}
				}
				if (instanceFound == 0)
				{
					OracleDatabaseInstance instance = new OracleDatabaseInstance(dbName, instanceName);
					instance.percent = aPercent;
					instance.flag = flag;
					databaseInstancesList.add(instance);
				}
			}
		}

		/// <summary>
		/// Recomputes the usable percent total and decides whether connections should gravitate
		/// away. E.g. 2 instances, 2500 counted requests, 500 to A: A's request share is 0.2; if A
		/// holds 6 of 10 connections its share 0.6 exceeds 0.4, so A is queued, later retiring
		/// (int)(6*0.25)=1 connection, and a gravitate thread is started.
		/// </summary>
		protected internal void processDatabaseInstances()
		{
			if (databaseInstancesList != null)
			{
				lock(databaseInstancesList)
				{
					int instanceFound = 0;
					int gravitateCacheThreadRequired = 0;
					// Cleared first and set again only when usable percents sum above zero;
					// otherwise dbInstancePercentTotal keeps its previous value and selection uses
					// the random-start path.
					useGoodGroup = false;
					int size = databaseInstancesList.size();
					for (int index = 0; index < size; index++)
					{
						OracleDatabaseInstance instance = (OracleDatabaseInstance) databaseInstancesList.get(index);
						if (instance.flag <= INSTANCE_VIOLATING)
						{
							instanceFound = instanceFound + instance.percent;
						}
					}
					// If we find at least one good instance in the list use or group
					if (instanceFound > 0)
					{
						dbInstancePercentTotal = instanceFound;
						useGoodGroup = true;
					}
					// Now see if we need to spin off gravitate cache thread
					if (size > 1)
					{
						// First calculate number of connections attempted
						for (int index = 0; index < size; index++)
						{
							OracleDatabaseInstance instance = (OracleDatabaseInstance) databaseInstancesList.get(index);
							// This adds on every call, so counts accumulate across calls until
							// gravitateCache resets countTotal.
							countTotal += instance.attemptedConnRequestCount;
						}
						// If we have threshold number of connection request then see if gravitate cache thread is
						// required
						if (countTotal > size * RLB_NUMBER_OF_HITS_PER_INSTANCE)
						{
							// Loop to see if we need any instance connections to be retired
							for (int index = 0; index < size; index++)
							{
								OracleDatabaseInstance instance = (OracleDatabaseInstance) databaseInstancesList.get(index);
								float instanceCountPercent = (float) ((float)instance.attemptedConnRequestCount / (float)countTotal);
								// The share is taken against the cache total of idle plus
								// checked-out connections.
								float cachedCountPercent = (float)((float)instance.numberOfConnectionsCount / (float)getTotalCachedConnections());
								// Check if the cached connection percent is more than twice the attempted count percent
								if (cachedCountPercent > (instanceCountPercent * 2))
								{
									// If we retire connection to this instance this instance should have more than
									// minimum number of connections to retire
									if ((int)(instance.numberOfConnectionsCount * 0.25) >= 1)
									{
										instancesToRetireQueue.addElement(instance);
									}
									gravitateCacheThreadRequired = 1;
								}
							}
							// Make attempted connection count to 0
							if (gravitateCacheThreadRequired == 1)
							{
								for (int index = 0; index < size; index++)
								{
									OracleDatabaseInstance instance = (OracleDatabaseInstance) databaseInstancesList.get(index);
									instance.attemptedConnRequestCount = 0;
								}
							}
						}
					}
				}
				// Start gravitate thread if we have any old connection to retire
				if (instancesToRetireQueue.size() > 0)
				{
					if (gravitateCacheThread != null)
					{
						try
						{
							gravitateCacheThread.interrupt();
							gravitateCacheThread.join();
						}
						catch (global::java.lang.InterruptedException /*e*/)
						{
							;
						}
						gravitateCacheThread = null;
					}
					gravitateCacheThread = new OracleGravitateConnectionCacheThread(this);
					cacheManager.checkAndStartThread(gravitateCacheThread);
				}
			}
		}

		/// <summary>
		/// The gravitate thread is interrupted and joined, the load-balancing event thread only
		/// interrupted; both references are cleared, so the next connection created with failover
		/// on starts a new event thread.
		/// </summary>
		protected internal void cleanupRLBThreads()
		{
			if (gravitateCacheThread != null)
			{
				try
				{
					gravitateCacheThread.interrupt();
					gravitateCacheThread.join();
				}
				catch (global::java.lang.InterruptedException /*e*/)
				{
					;
				}
				gravitateCacheThread = null;
			}
			if (runtimeLoadBalancingThread != null)
			{
				try
				{
					runtimeLoadBalancingThread.interrupt();
				}
				catch (global::System.Exception /*e*/)
				{
					;
				}
				runtimeLoadBalancingThread = null;
			}
		}

		internal global::java.util.Map getStatistics()
		{
			// A new map is filled each call, so the result is a snapshot that later counts do not
			// change.
			global::java.util.HashMap map = new global::java.util.HashMap(2);
			map.put("PhysicalConnectionClosedCount", new global::java.lang.Integer(connectionClosedCount));
			map.put("PhysicalConnectionCreatedCount", new global::java.lang.Integer(connectionCreatedCount));
			return map;
		}

		/// <summary>
		/// Type 256 carries a service status and type 512 a host status; other types and statuses
		/// are ignored. A down-like status marks idle connections first, then aborts and removes
		/// matching checked-out ones and closes marked idle ones; up triggers processUpEvent.
		/// </summary>
		protected internal void processFailoverEvent(int eventType, string instanceName, string databaseName, string hostName, string serviceStatus, int upMechanism)
		{
			// Service events
			if (eventType == 256)
			{
				if (global::java.lang.String.instancehelper_equalsIgnoreCase(serviceStatus, "down") || global::java.lang.String.instancehelper_equalsIgnoreCase(serviceStatus, "not_restarting") || global::java.lang.String.instancehelper_equalsIgnoreCase(serviceStatus, "restart_failed"))
				{
					downEventCount++;
					// Mark down connections in cache
					markDownLostConnections(true, false, instanceName, databaseName, hostName, serviceStatus);
					// Now do cleanup connection in use and mark them down
					cleanupFailoverConnections(true, false, instanceName, databaseName, hostName, serviceStatus);
				}
				else if (global::java.lang.String.instancehelper_equalsIgnoreCase(serviceStatus, "up"))
				{
					// Up events count only after a down, letting processUpEvent tell when every
					// down has been matched and reset its counters.
					if (downEventCount > 0)
						upEventCount++;
                    try
                    {
                        // Exceptions from rebalancing are swallowed so event handling continues;
                        // the whole-service marker is cleared afterwards in every case.
                        processUpEvent(upMechanism);
                    }
                    catch (global::System.Exception)
                    {
                        // Eat all the exceptions 
                        ;
                    }
                    isEntireServiceDownProcessed = false;
				}
			}
			// HOST down events
			else if (eventType == 512)
			{
				// Host events mark by host name and, unlike service events, also set needToAbort
				// on matching idle connections.
				if (global::java.lang.String.instancehelper_equalsIgnoreCase(serviceStatus, "nodedown"))
				{
					// Host is down
					// Mark down connections in cache
					markDownLostConnections(false, true, instanceName, databaseName, hostName, serviceStatus);
					// Now do cleanup connection in use and mark them down
					cleanupFailoverConnections(false, true, instanceName, databaseName, hostName, serviceStatus);
				}
			}
		}

		protected internal void gravitateCache()
		{
			// Drains the queue one instance at a time; each gets a budget of a quarter of its
			// connections, e.g. 9 connections gives 2, spent first on idle connections, which are
			// closed, and then on checked-out ones, which are only flagged.
			while (instancesToRetireQueue.size() > 0)
			{
				instanceToRetire = (OracleDatabaseInstance) instancesToRetireQueue.remove(0);
				retireConnectionsCount = (int)(instanceToRetire.numberOfConnectionsCount * 0.25);
				// Clean the old connection of all users
				try
				{
					// Closing an idle connection here asks for a default-user replacement only
					// when the cache total falls below cacheMinLimit.
					doForEveryCachedConnection(CLOSE_AND_REMOVE_RLB_CONNECTIONS);
				}
				catch (global::java.sql.SQLException /*se*/)
				{
					;
				}
				if (retireConnectionsCount > 0)
				{
					try
					{
						// Checked-out connections are flagged with closeOption
						// REFRESH_INVALID_CONNECTIONS, the value closePooledConnection checks
						// before taking a connection off the checked-out list.
						doForEveryCheckedOutConnection(CLOSE_AND_REMOVE_RLB_CONNECTIONS);
					}
					catch (global::java.sql.SQLException /*se*/)
					{
						;
					}
				}
			}
			// The shared target fields are reset so later sweeps with this option do nothing, and
			// countTotal restarts for the next gravitation decision.
			retireConnectionsCount = 0;
			instanceToRetire = null;
			countTotal = 0;
		}

		/// <summary>
		/// Requires cacheEnabledDS; creates the user map and checked-out list, gets the shared
		/// cache manager, copies default credentials and builds a pool data source of matching kind
		/// from the caching data source.
		/// </summary>
		protected internal void initializeConnectionCache()
		{
			userMap = new global::java.util.HashMap();
			checkedOutConnectionList = new global::java.util.Vector();
			if (cacheManager == null)
			{
				cacheManager = OracleConnectionCacheManager.getConnectionCacheManagerInstance();
			}
			// Default user name and password from DataSource
			defaultUser = cacheEnabledDS.user;
			defaultPassword = cacheEnabledDS.password;
			if (defaultPassword != null)
			{
				// Uppercasing matches the userMap key form, where lookups also uppercase the
				// password, so password case does not split cache entries.
				defaultPassword = global::java.lang.String.instancehelper_toUpperCase(defaultPassword);
			}
			if (connectionPoolDS == null)
			{
				// An XA caching data source gets an XA pool data source; either kind receives the
				// caching data source's settings through copy.
				if (cacheEnabledDS is oracle.jdbc.xa.client.OracleXADataSource)
				{
					connectionPoolDS = new oracle.jdbc.xa.client.OracleXADataSource();
				}
				else
				{
					connectionPoolDS = new OracleConnectionPoolDataSource();
				}
				cacheEnabledDS.copy(connectionPoolDS);
			}
			fastConnectionFailoverEnabled = cacheEnabledDS.getFastConnectionFailoverEnabled();
			if (fastConnectionFailoverEnabled)
			{
				// rand and instancesToRetireQueue exist only on this path, and
				// processDatabaseInstances and gravitateCache use them.
				rand = new global::java.util.Random(0L);
				instancesToRetireQueue = new global::java.util.Vector();
				cacheManager.failoverEnabledCacheCount++;
			}
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		protected internal void setConnectionCacheProperties(global::java.util.Properties cacheProps)
		{
			try
			{
				if (cacheProps != null)
				{
					string value;
					// Each key is applied only when present, so a partial property set changes
					// just those settings; negative numbers fall back to defaults.
					if ((value = cacheProps.getProperty(MIN_LIMIT_KEY)) != null)
					{
						cacheMinLimit = global::java.lang.Integer.parseInt(value);
						if (cacheMinLimit < 0)
							cacheMinLimit = DEFAULT_MIN_LIMIT;
					}
					if ((value = cacheProps.getProperty(MAX_LIMIT_KEY)) != null)
					{
						cacheMaxLimit = global::java.lang.Integer.parseInt(value);
						if (cacheMaxLimit < 0)
							cacheMaxLimit = DEFAULT_MAX_LIMIT;
					}
					// Checked after both limits are read, e.g. MinLimit 10 with MaxLimit 5 leaves
					// both at 5; if only MinLimit is given it is compared with the current max.
					if (cacheMaxLimit < cacheMinLimit)
					{
						cacheMinLimit = cacheMaxLimit;
					}
					if ((value = cacheProps.getProperty(INITIAL_LIMIT_KEY)) != null)
					{
						cacheInitialLimit = global::java.lang.Integer.parseInt(value);
						if (cacheInitialLimit < 0)
							cacheInitialLimit = DEFAULT_INITIAL_LIMIT;
					}
					// The initial count never exceeds the max, e.g. InitialLimit 50 with MaxLimit
					// 20 opens 20.
					if (cacheInitialLimit > cacheMaxLimit)
					{
						cacheInitialLimit = cacheMaxLimit;
					}
					if ((value = cacheProps.getProperty(MAX_STATEMENTS_LIMIT_KEY)) != null)
					{
						cacheMaxStatementsLimit = global::java.lang.Integer.parseInt(value);
						if (cacheMaxStatementsLimit < 0)
							cacheMaxStatementsLimit = DEFAULT_MAX_STATEMENTS_LIMIT;
					}
					// Attribute weights: negative weights are reset to the default weight
					global::java.util.Properties weights = (global::java.util.Properties)cacheProps.get(ATTRIBUTE_WEIGHTS_KEY);
					// Weights are read with get because they are stored as a nested Properties
					// object; negative weights are rewritten to 0 inside the caller's object, and
					// the weights are merged into existing ones rather than replacing them.
					if (weights != null)
					{
						global::java.util.Iterator it = weights.entrySet().iterator();
						while (it.hasNext())
						{
							global::java.util.Map.Entry pair = (global::java.util.Map.Entry)it.next();
							object key = pair.getKey();
							if ((value = (string)weights.get(key)) != null)
							{
								if (global::java.lang.Integer.parseInt(value) < 0)
								{
									weights.put(key, DEFAULT_ATTRIBUTE_WEIGHT);
								}
							}
						}
						if (cacheAttributeWeights == null)
						{
							cacheAttributeWeights = new global::java.util.Properties();
						}
						cacheAttributeWeights.putAll(weights);
					}
					if ((value = cacheProps.getProperty(INACTIVITY_TIMEOUT_KEY)) != null)
					{
						cacheInactivityTimeout = global::java.lang.Integer.parseInt(value);
						if (cacheInactivityTimeout < 0)
							cacheInactivityTimeout = DEFAULT_INACTIVITY_TIMEOUT;
					}
					if ((value = cacheProps.getProperty(TIME_TO_LIVE_TIMEOUT_KEY)) != null)
					{
						cacheTimeToLiveTimeout = global::java.lang.Integer.parseInt(value);
						if (cacheTimeToLiveTimeout < 0)
							cacheTimeToLiveTimeout = DEFAULT_TIMETOLIVE_TIMEOUT;
					}
					if ((value = cacheProps.getProperty(ABANDONED_CONNECTION_TIMEOUT_KEY)) != null)
					{
						cacheAbandonedConnectionTimeout = global::java.lang.Integer.parseInt(value);
						if (cacheAbandonedConnectionTimeout < 0)
							cacheAbandonedConnectionTimeout = DEFAULT_ABANDONED_CONN_TIMEOUT;
					}
					if ((value = cacheProps.getProperty(LOWER_THRESHOLD_LIMIT_KEY)) != null)
					{
						cacheLowerThresholdLimit = global::java.lang.Integer.parseInt(value);
						// The lower threshold is a percent, so values outside 0 to 100 fall back
						// to 20.
						if (cacheLowerThresholdLimit < 0 || cacheLowerThresholdLimit > 100)
							cacheLowerThresholdLimit = DEFAULT_LOWER_THRESHOLD_LIMIT;
					}
					if ((value = cacheProps.getProperty(PROPERTY_CHECK_INTERVAL_KEY)) != null)
					{
						cachePropertyCheckInterval = global::java.lang.Integer.parseInt(value);
						if (cachePropertyCheckInterval < 0)
							cachePropertyCheckInterval = DEFAULT_PROPERTY_CHECK_INTERVAL;
					}
					if ((value = cacheProps.getProperty(VALIDATE_CONNECTION_KEY)) != null)
					{
						// Boolean.valueOf is true only for the text true in any letter case; any
						// other text gives false.
						cacheValidateConnection = global::java.lang.Boolean.valueOf(value).booleanValue();
					}
					if ((value = cacheProps.getProperty(CLOSEST_CONNECTION_MATCH_KEY)) != null)
					{
						cacheClosestConnectionMatch = global::java.lang.Boolean.valueOf(value).booleanValue();
					}
					if ((value = cacheProps.getProperty(CONNECTION_WAIT_TIMEOUT_KEY)) != null)
					{
						cacheConnectionWaitTimeout = global::java.lang.Integer.parseInt(value);
						if (cacheConnectionWaitTimeout < 0)
							cacheConnectionWaitTimeout = DEFAULT_CONNECTION_WAIT_TIMEOUT;
					}
				}
				else
				{
					cacheMinLimit = DEFAULT_MIN_LIMIT;
					cacheMaxLimit = DEFAULT_MAX_LIMIT;
					cacheInitialLimit = DEFAULT_INITIAL_LIMIT;
					cacheMaxStatementsLimit = DEFAULT_MAX_STATEMENTS_LIMIT;
					cacheAttributeWeights = null;
					cacheInactivityTimeout = DEFAULT_INACTIVITY_TIMEOUT;
					cacheTimeToLiveTimeout = DEFAULT_TIMETOLIVE_TIMEOUT;
					cacheAbandonedConnectionTimeout = DEFAULT_ABANDONED_CONN_TIMEOUT;
					cacheLowerThresholdLimit = DEFAULT_LOWER_THRESHOLD_LIMIT;
					cachePropertyCheckInterval = DEFAULT_PROPERTY_CHECK_INTERVAL;
					cacheClosestConnectionMatch = false;
					cacheValidateConnection = false;
					cacheConnectionWaitTimeout = DEFAULT_CONNECTION_WAIT_TIMEOUT;
				}
				// Start the timeout thread when any timeout is configured
				if (cacheInactivityTimeout > 0 || cacheTimeToLiveTimeout > 0 || cacheAbandonedConnectionTimeout > 0)
				{
					if (timeoutThread == null)
					{
						timeoutThread = new OracleImplicitConnectionCacheThread(this);
					}
					cacheManager.checkAndStartThread(timeoutThread);
				}
			}
			catch (global::java.lang.NumberFormatException)
			{
				// Text that is not an integer becomes SQL error 139; settings applied before the
				// bad value stay in force.
				oracle.jdbc.driver.DatabaseError.throwSqlException(139);
			}
		}

		/// <summary>
		/// ***************************************************************
		/// PRIVATE METHODS
		/// ***************************************************************
		/// </summary>
		/// <exception cref="global::java.sql.SQLException">global::java.sql.SQLException</exception>
		private void defaultUserPrePopulateCache(int numPopulate)
		{
			int i = 0;
			// Zero or negative counts do nothing; missing default credentials throw from
			// validateUser before any connection is opened, and a null result from
			// makeOneConnection is skipped, so fewer connections than asked may be added.
			if (numPopulate > 0)
			{
				string user = defaultUser;
				string password = defaultPassword;
				validateUser(user, password);
				for (i = 0; i < numPopulate; i++)
				{
					OraclePooledConnection poolConnection = makeOneConnection(user, password);
					lock(this)
					{
						if (poolConnection != null)
						{
							cacheSize--;	// storeCacheConnection increases cacheSize by 1 again
							storeCacheConnection(null, poolConnection);
						}
					}
				}
			}
		}

		/// <summary>
		/// Validate arguments passed to getConnection to create a cache
		/// connection.
		/// </summary>
		/// <param name="user">
		/// Name of database user
		/// </param>
		/// <param name="password">
		/// Password of database user
		/// </param>
		/// <exception cref="global::java.sql.SQLException">when validation fails</exception>
		private void validateUser(string user, string password)
		{
			// Only null is rejected; empty user names and passwords pass.
			if (user == null || password == null)
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(79);
			}
		}

		/// <summary>
		/// Store a pooled connection in the cache.
		/// There are two types of connections cached:
		/// 1. Connection with connection attributes
		/// 2. Connection without connection attributes
		/// The first type of connection is cached as a key-value pair where
		/// key is the hashKey generated from the connection attributes and
		/// value is a list of connections have the same connection attribute
		/// combinations.
		/// The second type of connection is cached as a list of connections
		/// without connection attributes.
		/// </summary>
		/// <param name="aConnAttributes">
		/// A Properties object containing the connection attributes
		/// </param>
		/// <param name="poolConnection">
		/// The pooled connection to store
		/// </param>
		/// <exception cref="global::java.sql.SQLException">General SQL Exception</exception>
		[MethodImpl(MethodImplOptions.Synchronized)]
		private void storeCacheConnection(global::java.util.Properties aConnAttributes, OraclePooledConnection poolConnection)
		{	
			// A connection whose physical connection is gone is dropped without caching.
			if (poolConnection == null || poolConnection.physicalConn == null)
				return;
			// The access time is recorded only when the inactivity timeout is active;
			// processInactivityTimeout compares it with the current time.
			if (cacheInactivityTimeout > 0)
			{
				poolConnection.setLastAccessedTime(global::java.lang.System.currentTimeMillis());
			}
			// Attributes left unmatched at the previous checkout are cleared so they do not carry
			// over to the next borrower.
			if (poolConnection.unMatchedCachedConnAttr != null)
            {
                poolConnection.unMatchedCachedConnAttr.clear();
				poolConnection.unMatchedCachedConnAttr = null;
			}
			// Returns the user's entry from userMap, or null when the user has none, in which case
			// a new entry is registered below with addToImplicitCache.
			OracleConnectionCacheEntry cacheEntry = poolConnection.removeFromImplictCache(userMap);
			if (cacheEntry != null)
			{
				// No connection attributes passed by user - add to general connection list
				if (aConnAttributes == null || (aConnAttributes != null && aConnAttributes.isEmpty()))
				{
					if (cacheEntry.userConnList == null)
					{
						cacheEntry.userConnList = new global::java.util.Vector();
					}
					// Vector.add returns true, so cacheSize rises by exactly one per stored
					// connection.
					if (cacheEntry.userConnList.add(poolConnection) == true)
						cacheSize++;
				}
				// connection attributes passed by user - add the connection to attrConnMap
				else
				{
					// Attributes are kept on the connection so removeCacheConnection can rebuild
					// the same bucket key later.
					poolConnection.cachedConnectionAttributes = aConnAttributes;
					if (cacheEntry.attrConnMap == null)
					{
						cacheEntry.attrConnMap = new global::java.util.HashMap();
					}
					// buildAttrKey sorts by name, so {a=1,b=2} and {b=2,a=1} share one bucket.
					string attrKey = buildAttrKey(aConnAttributes);
					global::java.util.Vector connectionList = (global::java.util.Vector)cacheEntry.attrConnMap.get(attrKey);
					if (connectionList != null)
					{
						if (connectionList.add(poolConnection) == true)
							cacheSize++;
					}
					else
					{
						connectionList = new global::java.util.Vector();
						if (connectionList.add(poolConnection) == true)
							cacheSize++;
						cacheEntry.attrConnMap.put(attrKey, connectionList);
					}
				}
			}
			else
			{
				cacheEntry = new OracleConnectionCacheEntry();
				poolConnection.addToImplicitCache(userMap, cacheEntry);
				// No connection attributes passed by user - add to
				// general connection list
				if (aConnAttributes == null || (aConnAttributes != null && aConnAttributes.isEmpty()))
				{
					global::java.util.Vector userConnList = new global::java.util.Vector();
					if (userConnList.add(poolConnection) == true)
						cacheSize++;
					cacheEntry.userConnList = userConnList;
				}
				// connection attributes passed by user - add the connection
				// to attrConnMap
				else
				{
					string attrKey = buildAttrKey(aConnAttributes);
					poolConnection.cachedConnectionAttributes = aConnAttributes;
					global::java.util.HashMap attrConnMap = new global::java.util.HashMap();
					global::java.util.Vector connectionList = new global::java.util.Vector();
					if (connectionList.add(poolConnection) == true)
						cacheSize++;
					attrConnMap.put(attrKey, connectionList);
					cacheEntry.attrConnMap = attrConnMap;
				}
			}
			// Waiters in getConnection use this monitor only when a wait timeout is set; the
			// method already holds the lock that notifyAll requires.
			if (cacheConnectionWaitTimeout > 0)
			{
				global::java.lang.Object.instancehelper_notifyAll(this);
			}
		}

		/// <exception cref="global::java.sql.SQLException">global::java.sql.SQLException</exception>
		private OraclePooledConnection getCacheConnection(string user, string password, global::java.util.Properties connAttributes)
		{
			// First check if there is a matching connection in cache
			OraclePooledConnection poolConnection = retrieveCacheConnection(user, password, connAttributes);
			// If matching connection not found make one and return it
			if (poolConnection == null)
			{
				// With no cached match a new connection is made for the user, and the requested
				// attributes are recorded on it as unmatched.
				poolConnection = makeOneConnection(user, password);
				if (poolConnection != null && connAttributes != null && connAttributes.isEmpty() == false)
				{
					setUnMatchedAttributes(connAttributes, poolConnection);
				}
			}
			return poolConnection;
		}

		/// <summary>
		/// Sets the idle target to cacheLowerThresholdLimit percent of cacheMaxLimit, e.g. 20
		/// percent of 50 gives 10; priority 1024 connections are asked first, priority 512 only if
		/// idle connections are still below target. With the default unlimited max the target is
		/// huge, so every eligible connection is asked.
		/// </summary>
		[MethodImpl(MethodImplOptions.Synchronized)]
		private void processConnectionCacheCallback()
		{                                         
			// First see if we need to consider releasing some connections based on connection release	
			// priority. This si called before we go for wait timeout or fail
			float per = (cacheMaxLimit / 100F);
			int minSize = (int)(cacheLowerThresholdLimit * per);
			releaseBasedOnPriority(1024, minSize);
			if (cacheSize < minSize)
			{
				releaseBasedOnPriority(512, minSize);
			}
		}

		private void processConnectionWaitTimeout(long waitTime)
		{
			// Waits up to waitTime ms on this monitor; an interrupt is swallowed and just ends the
			// wait, letting the caller's loop recheck the time left.
			lock(this)
			{
				try
				{
					global::java.lang.Object.instancehelper_wait(this, waitTime);
				}
				catch(global::java.lang.InterruptedException /*e*/)
				{
					;
				}
			}
		}

		protected internal int testDatabaseConnection(oracle.jdbc.@internal.OracleConnection con)
		{
			// Callers treat 0 as a healthy connection and any other result as failed.
			return ((OracleConnection)con).pingDatabase(0);
		}

		private void abortConnection(OraclePooledConnection poolConn)
		{
			// Every exception is swallowed, so it can be called on broken connections during
			// cleanup.
			try
			{
				((oracle.jdbc.@internal.OracleConnection)poolConn.getPhysicalHandle()).abort();
			}
			catch (global::System.Exception /*e*/)
			{
				;
			}
		}

		/// <summary>
		/// Search order: the plain list when no attributes are asked; otherwise the exact attribute
		/// bucket, then the closest match if enabled, then the plain list. The found connection is
		/// removed from its list while cacheSize is left for getConnection to lower.
		/// </summary>
		[MethodImpl(MethodImplOptions.Synchronized)]
		private OraclePooledConnection retrieveCacheConnection(string user, string password, global::java.util.Properties connAttributes)
		{
			// First retrieve a PooledConnection object to map user
			OraclePooledConnection poolConnection = null;
			// Handle case insensitive password
			OracleConnectionCacheEntry cacheEntry = (OracleConnectionCacheEntry)userMap.get(new global::java.lang.StringBuffer().append(user).append(global::java.lang.String.instancehelper_toUpperCase(password)).toString());
			// If cache entry exists retrieve the user connection list
			if (cacheEntry != null)
			{
				// If connection attributes is NULL or empty retrieve from connection list
				if (connAttributes == null || (connAttributes != null && connAttributes.isEmpty()))
				{
					if (cacheEntry.userConnList != null)
					{
						poolConnection = retrieveFromConnectionList(cacheEntry.userConnList);
					}
				}	
				// There are connection attributes: look for a connection with the same attributes
				else if (cacheEntry.attrConnMap != null)
				{
					string attrKey = buildAttrKey(connAttributes);
					global::java.util.Vector connectionList = (global::java.util.Vector)cacheEntry.attrConnMap.get(attrKey);
					if (connectionList != null)
					{
						poolConnection = retrieveFromConnectionList(connectionList);
					}
					// Still no connection then try any other connection based on connection attribute search routine
					if (poolConnection == null)
					{
						if (cacheClosestConnectionMatch)
						{
							poolConnection = retrieveClosestConnectionMatch(cacheEntry.attrConnMap, connAttributes);
						}
					}
					// Still no connection try for non attribute connection
					if (poolConnection == null)
					{
						if (cacheEntry.userConnList != null)
						{
							poolConnection = retrieveFromConnectionList(cacheEntry.userConnList);
						}
					}
				}
			}
			// If connection attribute has connection attributes name-value pair not matched by
			// connection then update the unmatched connection attrmale in the pooled connection
			if (poolConnection != null && connAttributes != null && connAttributes.isEmpty() == false)
			{
				setUnMatchedAttributes(connAttributes, poolConnection);
			}
			// Now return the connection
			return poolConnection;
		}

		/// <summary>
		/// Without closest matching every requested pair is recorded as unmatched; with it, only
		/// requested pairs missing or different on the connection are kept, e.g. requested
		/// {a=1,b=2} against cached {a=1,b=3} gives {b=2}.
		/// </summary>
		private void setUnMatchedAttributes(global::java.util.Properties connAttributes, OraclePooledConnection poolConnection)
		{
			if (poolConnection.unMatchedCachedConnAttr == null)
				poolConnection.unMatchedCachedConnAttr = new global::java.util.Properties();
			else
				poolConnection.unMatchedCachedConnAttr.clear();
			if (!cacheClosestConnectionMatch)
			{
				poolConnection.unMatchedCachedConnAttr.putAll(connAttributes);
			}
			else
			{
				global::java.util.Properties cachedConnectionAttributes = poolConnection.cachedConnectionAttributes;
				global::java.util.Iterator it = connAttributes.entrySet().iterator();
				while (it.hasNext())
				{
					global::java.util.Map.Entry pair = (global::java.util.Map.Entry)it.next();
					object key = pair.getKey();
					object value = pair.getValue();
					if (!cachedConnectionAttributes.containsKey(key) || !global::java.lang.Object.instancehelper_equals(value, cachedConnectionAttributes.get(key)))
					{
					    poolConnection.unMatchedCachedConnAttr.put(key, value);
					}
				}
			}
		}

		protected internal int getTotalCachedConnections()
		{
			// This sum is what the minimum, maximum and refill checks compare against.
			return (cacheSize + getNumberOfCheckedOutConnections());
		}

		protected internal OraclePooledConnection makeCacheConnection(string user, string password)
		{
			// Prepares a new pooled connection with statement caching, the cache event listener,
			// an empty attribute set and failover keys; cacheSize rises here at creation, which
			// callers offset when they check the connection out or store it.
			OraclePooledConnection poolConnection = (OraclePooledConnection)connectionPoolDS.getPooledConnection(user, password);
			// Set important parameters on the connection pool
			if (poolConnection != null)
			{          
				if (cacheMaxStatementsLimit > 0)
				{
					setStatementCaching(poolConnection, cacheMaxStatementsLimit, true);
				}
				poolConnection.registerImplicitCacheConnectionEventListener(new OracleConnectionCacheEventListener(this));
				// Initialize connection attributes
				poolConnection.cachedConnectionAttributes = new global::java.util.Properties();
				// If fast connection failover is enabled initialize connection failover parameters
				if (fastConnectionFailoverEnabled == true)
				{
					// Must run before the event thread is created, because it sets
					// dataSourceServiceName, which the thread is built with.
					initFailoverParameters(poolConnection);
				}
				lock(this)
				{
					cacheSize++;
					// If fast connection failover is enabled start the RLB thread once
					if (fastConnectionFailoverEnabled == true && runtimeLoadBalancingThread == null)
					{

						// Created only once per cache while the reference is null;
						// cleanupRLBThreads clears it so a later connection starts another.
						runtimeLoadBalancingThread = new OracleRuntimeLoadBalancingEventHandlerThread(dataSourceServiceName);
						cacheManager.checkAndStartThread(runtimeLoadBalancingThread);
					}
				}
			}
			return poolConnection;
		}

		/// <summary>
		/// Removes and returns one connection, or null; without failover it takes the first,
		/// otherwise instance weighting or a random start is used.
		/// </summary>
		private OraclePooledConnection retrieveFromConnectionList(global::java.util.Vector connectionList)
		{
			// Get the first available connection
			if( connectionList.isEmpty() )
				return null ;
			OraclePooledConnection poolConnection = null;
			if (fastConnectionFailoverEnabled == true)
			{
				// If Gravitate for services thread is done and enough attempt is done and still we have connection
				// in old ratio, try for connection based on ratio and othercondition
				if ((useGoodGroup == true) && this.databaseInstancesList != null && databaseInstancesList.size() > 0)
				{
					lock (databaseInstancesList)
					{
						// If more than one instance in case of RAC service
						// Here we won't find a connection in case for connection matching speicifed instance
						int instances = databaseInstancesList.size();
						bool[] instancesUsed = new bool[instances];	// Watch out: It's initialized as false.
						int reqValue = dbInstancePercentTotal;
						// At most one pass per instance: each pass draws a value, walks unused
						// usable instances adding their percents, and tries the first whose
						// running total reaches it. E.g. A=30, B=70: a draw of 42 passes A and
						// lands on B; if B has no live connection, 70 leaves the range and B is
						// skipped next pass.
						for (int i = 0; i < instances && poolConnection == null; i++)
						{
							int total = 0;
							int value;
							// nextInt needs a bound above 0, so totals of 0 or 1 use value 0;
							// otherwise the draw is 0 to reqValue-2.
							if (reqValue <= 1)
							{
								value = 0;
							}
							else
							{
								value = rand.nextInt(reqValue - 1);
							}
                            for (int j = 0; j < instances; j++)
                            {
                                OracleDatabaseInstance instance = (OracleDatabaseInstance)databaseInstancesList.get(j);
                                if (!instancesUsed[j] && instance.flag <= INSTANCE_VIOLATING) // Use a temporary array.
                                {
                                    total += instance.percent;
                                    if (value <= total)
                                    {
                                        // Uniquely increment the attemptedConnRequestCount per user hit
                                        // per instance
                                        if (i == 0)
                                        {
                                            // Only the first pass counts an attempt, so one
                                            // request adds at most one to a single instance's
                                            // counter read by processDatabaseInstances.
                                            instance.attemptedConnRequestCount++;
                                        }
                                        if ((poolConnection = selectConnectionFromList(connectionList, instance)) != null)
                                        {
                                            // Leaving the inner loop with a connection also ends
                                            // the outer loop through its null check.
                                            break;
                                        }
                                        // if there is no connection for this instance go to the next instance in the list
                                        reqValue -= instance.percent;
                                        instancesUsed[j] = true;
                                        // Either way the inner scan ends after one chosen
                                        // instance, and the outer loop draws again.
                                        break;
                                    }
                                }
                            }
						}
					}	// lock(databaseInstanceList)

				}
				// In case we have received service events but not from all RAC instances then we don't
				// have either UP or DOWN priority instance list so we just do plain old pick based on
				// round robin.  We should not attempt load balancing here because there is nothing to load
				// balance as it might be the case only some instances are UP..
				else
				{
					int size = connectionList.size();
					// A random start spreads picks, e.g. size 4 and start 2 checks 2, 3, 0, 1; if
					// every entry is marked down, null is returned and the list is unchanged.
					int index = rand.nextInt(size);
					for (int i = 0; i < size; i++)
					{
						OraclePooledConnection temp = (OraclePooledConnection)connectionList.get(index++ % size);
						if (temp.connectionMarkedDown == false)
						{
							poolConnection = temp;
							connectionList.remove(poolConnection);
							break;
						}
					}
				}
			}
			// For other cases also we have to do round robin pick
			else
			{
				// remove(0) takes the oldest entry, since storeCacheConnection appends to the end.
				poolConnection = (OraclePooledConnection)connectionList.remove(0);
			}
			return poolConnection;
		}

		/// <summary>
		/// Build a sorted connection attribute key, used for cache
		/// connection mapping.
		/// </summary>
		/// <param name="connAttributes">
		/// Connection attributes passed by user
		/// </param>
		/// <returns>String key</returns>
		/// <remarks>
		/// Build a sorted connection attribute key, used for cache
		/// connection mapping. The key is made of the attribute names in
		/// sorted order, each followed by the delimiter and its value.
		/// </remarks>
		private string buildAttrKey(global::java.util.Properties connAttributes)
		{  
			// Keys must be strings or the casts throw; pairs are joined with no separator between
			// them, e.g. {b=2,a=1} gives a, delimiter, 1 followed directly by b, delimiter, 2.
			int size = connAttributes.keySet().size();
			object[] keys = new object[size];
			keys = connAttributes.keySet().toArray();
			int anyChange = 1;
			global::java.lang.StringBuffer keyString = new global::java.lang.StringBuffer();
			while (anyChange != 0)
			{
				anyChange = 0;
				// Each pass swaps adjacent out-of-order keys and passes repeat until one makes no
				// swap, so n keys need at most n passes.
				for (int index = 0; index < (size - 1); index++)
				{
					if (global::java.lang.String.instancehelper_compareTo((string)keys[index], (string)keys[index + 1]) > 0)
					{
						anyChange = 1;
						object tempKey = keys[index];
						keys[index] = keys[index + 1];
						keys[index + 1] = tempKey;
					}
				}
			}
			for (int index = 0; index < size; index++)
			{
				keyString.append(keys[index] + ATTRKEY_DELIM + connAttributes.get(keys[index]));
			}
			return keyString.toString();
		}

		private OraclePooledConnection retrieveClosestConnectionMatch(global::java.util.HashMap attrConnMap, global::java.util.Properties connAttributes)
		{
			// Scans every connection in every bucket and keeps the best scorer; only connections
			// whose cached attribute set is non-empty and no larger than the request qualify. Ties
			// keep the first found, and a best score of 0 returns null.
			OraclePooledConnection closestConnection = null;
			int hashtableSize = connAttributes.size();
			int weightMatchCount = 0;
			int attrWeightMatchCount = 0;
			int attrMatchCount = 0;
			global::java.util.Vector closestConnectionList = null;
			if (cacheAttributeWeights != null)
			{
				// With no cached set given, the call sums the weights of requested names that have
				// weights; above 0 selects weighted scoring for this request.
				weightMatchCount = getAttributesWeightCount(connAttributes, null);
			}
			if (attrConnMap != null && attrConnMap.isEmpty() == false)
			{
				global::java.util.Iterator it = attrConnMap.entrySet().iterator();
				while (it.hasNext())
				{
					global::java.util.Map.Entry apair = (global::java.util.Map.Entry)it.next();
					global::java.util.Vector connectionList = (global::java.util.Vector)apair.getValue();
					// toArray copies the list so the later removal of the winner cannot upset the
					// scan.
					object[] pooledConnections = connectionList.toArray();
					int connectionListSize = connectionList.size();
					for (int i = 0; i < connectionListSize; i++)
					{
						OraclePooledConnection tempConnection = (OraclePooledConnection)pooledConnections[i];
						if (tempConnection.cachedConnectionAttributes != null && tempConnection.cachedConnectionAttributes.isEmpty() == false && tempConnection.cachedConnectionAttributes.size() <= hashtableSize)
						{
							if (weightMatchCount > 0)
							{
								int matchCount = getAttributesWeightCount(connAttributes, tempConnection.cachedConnectionAttributes);
								if (matchCount > attrWeightMatchCount)
								{
									closestConnection = tempConnection;
									closestConnectionList = connectionList;
									attrWeightMatchCount = matchCount;
								}
							}
							else
							{
								int matchCount = getAttributesMatchCount(connAttributes, tempConnection.cachedConnectionAttributes);
								if (matchCount > attrMatchCount)
								{
									closestConnection = tempConnection;
									closestConnectionList = connectionList;
									attrMatchCount = matchCount;
								}
							}
						}
					}
				}
			}
			// Only the winner is removed, from the bucket it was found in.
			if (closestConnection != null)
				closestConnectionList.removeElement(closestConnection);
			return closestConnection;
		}

		private int getAttributesWeightCount(global::java.util.Properties connAttributes, global::java.util.Properties cachedConnectionAttributes)
		{
			// With cached attributes null it sums the weights of requested names that have one;
			// otherwise each requested pair present with an equal value adds its weight, or 1 if
			// unweighted. E.g. weights {a=5}, request {a=1,b=2}: cached {a=1,b=2} scores 6, cached
			// {a=9,b=2} scores 1.
			int matchCount = 0;
			global::java.util.Iterator it = connAttributes.entrySet().iterator();
			while (it.hasNext())
			{
				global::java.util.Map.Entry pair = (global::java.util.Map.Entry)it.next();
				object key = pair.getKey();
				object value = pair.getValue();
				if (cachedConnectionAttributes == null)
				{
					if (cacheAttributeWeights.containsKey(key))
					{
						matchCount = matchCount + global::java.lang.Integer.parseInt((string)cacheAttributeWeights.get(key));
					}
				}
				else if (cachedConnectionAttributes.containsKey(key))
				{
					if (global::java.lang.Object.instancehelper_equals(value, cachedConnectionAttributes.get(key)))
					{
						if (cacheAttributeWeights.containsKey(key))
						{
							matchCount = matchCount + global::java.lang.Integer.parseInt((string)cacheAttributeWeights.get(key));
						}
						else
						{
							matchCount = matchCount + 1;
						}
					}
				}
			}
			return matchCount;
		}

		private int getAttributesMatchCount(global::java.util.Properties connAttributes, global::java.util.Properties cachedConnectionAttributes)
		{
			// Counts requested pairs present with an equal value, e.g. request {a=1,b=2} against
			// cached {a=1,b=3} gives 1.
			int matchCount = 0;
			global::java.util.Iterator it = connAttributes.entrySet().iterator();
			while (it.hasNext())
			{
				global::java.util.Map.Entry pair = (global::java.util.Map.Entry)it.next();
				object key = pair.getKey();
				object value = pair.getValue();
				if (cachedConnectionAttributes.containsKey(key))
				{
					if (global::java.lang.Object.instancehelper_equals(value, cachedConnectionAttributes.get(key)))
					{
						matchCount += 1;
					}
				}
			}
			return matchCount;
		}

		private OraclePooledConnection selectConnectionFromList(global::java.util.Vector connectionList, OracleDatabaseInstance instance)
		{
			// Takes the first connection not marked down whose database and instance keys equal
			// the instance's, removing it from the list; null if none matches.
			OraclePooledConnection poolConnection = null;
			int listSize = connectionList.size();
			for (int index = 0; index < listSize; index++)
			{
				OraclePooledConnection temp = (OraclePooledConnection)connectionList.get(index);
				if (temp.connectionMarkedDown == false)
				{
					if ((temp.dataSourceDbUniqNameKey == instance.databaseUniqName) && (temp.dataSourceInstanceNameKey == instance.instanceName))
					{
						poolConnection = temp;
						connectionList.removeElement(poolConnection);
						break;
					}
				}
			}
			return poolConnection;
		}

		protected internal void closeCheckedOutConnection(OraclePooledConnection poolConn, bool closeLogicalConnection)
		{
			// Rolls back an open transaction unless auto-commit is on or the connection is flagged
			// for abort, then closes either the logical handle or the pooled connection; errors
			// are swallowed, and callers remove the connection from checkedOutConnectionList.
			if (poolConn != null)
			{
				oracle.jdbc.@internal.OracleConnection phyCon = null;
				phyCon = (oracle.jdbc.@internal.OracleConnection)poolConn.getLogicalHandle();
				try
				{
					if ((phyCon.getAutoCommit() == false) && (poolConn.needToAbort == false))
					{    
						// We should do rollback if any pending transaction for connection logical close
						phyCon.rollback();
					}
				}
				catch (global::java.sql.SQLException /*e*/)
				{
					;
				}
				if (closeLogicalConnection == true)
				{
					try
					{
						// Rollback to save point true also defines we are doing connection logical close
						// Bug#4522599
						phyCon.cleanupAndClose(true);
					}
					catch (global::java.sql.SQLException /*e*/)
					{
						;
					}
				}
				else
				{
					actualPooledConnectionClose(poolConn);
				}
			}
		}

		private void actualPooledConnectionClose(OraclePooledConnection poolConn)
		{
			// Bug 4446114 - synchronize this block to avoid race conditions
			if( databaseInstancesList != null )
			{
				// Lowers the owning instance's connection count, never below zero, before closing.
				int size = 0 ;
			    if( (size = databaseInstancesList.size()) > 0 )
			    {
				    lock( databaseInstancesList )
				    {
    					for(int i=0; i<size; i++)
    					{
    						OracleDatabaseInstance instance = (OracleDatabaseInstance)databaseInstancesList.get(i);
    						if( instance.databaseUniqName == poolConn.dataSourceDbUniqNameKey &&
						        instance.instanceName == poolConn.dataSourceInstanceNameKey )
    						{
    						    if( instance.numberOfConnectionsCount > 0 )
    							   instance.numberOfConnectionsCount--;
    							break ;
    						}	
    					}
				    }
				}
			}
			try
			{
				// Counted before the close, so a close that throws still counts; userMap and
				// cacheSize are left for removeCacheConnection.
				connectionClosedCount++;
				poolConn.close();
			}
			catch (global::java.sql.SQLException /*e*/)
			{
				;
			}
		}

		protected internal void initFailoverParameters(OraclePooledConnection poolConn)
		{
			string instanceName = null;
			string databaseName = null;
			// Instance, host and database names are trimmed, lowercased and interned; the
			// connection is then counted under its database/instance entry, which is created when
			// missing.
			global::java.util.Properties sessionInfo = ((oracle.jdbc.@internal.OracleConnection)poolConn.getPhysicalHandle()).getServerSessionInfo();
			string value = sessionInfo.getProperty("INSTANCE_NAME");
			if (value != null)
			{
				instanceName = global::java.lang.String.instancehelper_intern(global::java.lang.String.instancehelper_toLowerCase(global::java.lang.String.instancehelper_trim(value)));
				poolConn.dataSourceInstanceNameKey = instanceName;
			}
			value = sessionInfo.getProperty("SERVER_HOST");
			if (value != null)
			{
				poolConn.dataSourceHostNameKey = global::java.lang.String.instancehelper_intern(global::java.lang.String.instancehelper_toLowerCase(global::java.lang.String.instancehelper_trim(value)));
			}
			value = sessionInfo.getProperty("SERVICE_NAME");
			if (value != null)
			{
				// Kept on the cache rather than the connection, so each new connection overwrites
				// it.
				dataSourceServiceName = global::java.lang.String.instancehelper_trim(value);
			}
			value = sessionInfo.getProperty("DATABASE_NAME");
			if (value != null)
			{
				databaseName = global::java.lang.String.instancehelper_intern(global::java.lang.String.instancehelper_toLowerCase(global::java.lang.String.instancehelper_trim(value)));
				poolConn.dataSourceDbUniqNameKey = databaseName;
			}
			if (databaseInstancesList == null)
			{
				databaseInstancesList = new global::java.util.LinkedList();
			}
			int size = databaseInstancesList.size();
			lock (databaseInstancesList)
			{
				int instanceFound = 0;
				for (int index = 0; index < size; index++)
				{
					OracleDatabaseInstance instance = (OracleDatabaseInstance)databaseInstancesList.get(index);
					if ((instance.databaseUniqName == databaseName) && (instance.instanceName == instanceName))
					{
						instance.numberOfConnectionsCount++;
						instanceFound = 1;
						break;
					}
				}
				if (instanceFound == 0)
				{
					OracleDatabaseInstance instance = new OracleDatabaseInstance(databaseName, instanceName);
					instance.numberOfConnectionsCount++;
					databaseInstancesList.add(instance);
				}
			}
		}

		protected internal void doForEveryCachedConnection(int option)
		{
			// Applies the option to every idle connection of every user, in plain lists and
			// attribute buckets, under the cache lock; lists are copied with toArray first because
			// tasks may remove connections from them.
			int refreshCount = 0;
			lock (this)
			{
				if (userMap != null && !userMap.isEmpty())
				{
					global::java.util.Iterator entries = userMap.entrySet().iterator();
					while (entries.hasNext())
					{
						global::java.util.Map.Entry entry = (global::java.util.Map.Entry)entries.next();
						OracleConnectionCacheEntry cacheEntry = (OracleConnectionCacheEntry)entry.getValue();
						// Connections without connection attributes
						if (cacheEntry.userConnList != null && !cacheEntry.userConnList.isEmpty())
						{
							object[] connections = cacheEntry.userConnList.toArray();
							for (int i = 0; i < connections.Length; i++)
							{
								OraclePooledConnection poolConn = (OraclePooledConnection)connections[i];
								if (poolConn != null && performPooledConnectionTask(poolConn, option))
									refreshCount++;
							}
						}
						// Connections with connection attributes
						if (cacheEntry.attrConnMap != null && !cacheEntry.attrConnMap.isEmpty())
						{
							global::java.util.Iterator attrEntries = cacheEntry.attrConnMap.entrySet().iterator();
							while (attrEntries.hasNext())
							{
								global::java.util.Map.Entry attrEntry = (global::java.util.Map.Entry)attrEntries.next();
								object[] connections = ((global::java.util.Vector)attrEntry.getValue()).toArray();
								for (int i = 0; i < connections.Length; i++)
								{
									OraclePooledConnection poolConn = (OraclePooledConnection)connections[i];
									if (poolConn != null && performPooledConnectionTask(poolConn, option))
										refreshCount++;
								}
							}
							// For the close-all options the buckets, and after the loop userMap
							// itself, are cleared and cacheSize set to 0 directly rather than
							// relying on per-connection decrements.
							if (option == CLOSE_AND_REMOVE_ALL_CONNECTIONS || option == ABORT_AND_CLOSE_ALL_CONNECTIONS)
							{
								cacheEntry.attrConnMap.clear();
							}
						}
					}
					if (option == CLOSE_AND_REMOVE_ALL_CONNECTIONS || option == ABORT_AND_CLOSE_ALL_CONNECTIONS)
					{
						userMap.clear();
						cacheSize = 0;
					}
				}
			}
			// Replace the refreshed connections
			if (refreshCount > 0)
			{
				// Replacements are opened after the lock is released and are always default-user
				// and attribute-free, whatever user or attributes the closed connections had.
				defaultUserPrePopulateCache(refreshCount);
			}
		}

		private void processInactivityTimeout(OraclePooledConnection poolConn)
		{
			// Closes when the total exceeds cacheMinLimit and idle time exceeds the timeout, e.g.
			// timeout 60 and last access 61000 ms ago; the total is rechecked per connection, so a
			// sweep stops closing at the minimum.
			long lastAccessedTime = poolConn.getLastAccessedTime();
			long current = global::java.lang.System.currentTimeMillis();
			if (getTotalCachedConnections() > cacheMinLimit && ((current - lastAccessedTime) > (cacheInactivityTimeout * 1000L)))
			{    
				closeAndRemovePooledConnection(poolConn);
			}
		}

		private void setStatementCaching(OraclePooledConnection poolConn, int maxLimit, bool enableCaching)
		{
			// The size is set only for a positive limit; implicit and explicit caching are then
			// turned both on or both off.
			int cachingOption = enableCaching == true ? 1 : 0;
			if (maxLimit > 0)
			{
				poolConn.setStatementCacheSize(maxLimit);
			}
			poolConn.setImplicitCachingEnabled((cachingOption != 0));
			poolConn.setExplicitCachingEnabled((cachingOption != 0));
		}

		private bool performPooledConnectionTask(OraclePooledConnection poolConn, int aOption)
		{
			// Runs one option on one idle connection and returns true when the caller should open
			// a default-user replacement; unknown options do nothing.
			bool dbVersionChanged = false;
			int requiredOption = aOption;
			switch (requiredOption)
			{
				case CLOSE_AND_REMOVE_ALL_CONNECTIONS:
					closeAndRemovePooledConnection(poolConn);
					break;
				// Only connections already marked down by an event are closed, and needToAbort
				// makes the close abort them first.
				case CLOSE_AND_REMOVE_FAILOVER_CONNECTIONS:
					// If connection is marked down then do everything inside a critical section
					if (poolConn.connectionMarkedDown)
					{
						poolConn.needToAbort = true; // Implies we should abort connection
						closeAndRemovePooledConnection(poolConn);
					}
					break;
				case PROCESS_INACTIVITY_TIMEOUT:
					processInactivityTimeout(poolConn);
					break;
				// Closes connections while the shared budget lasts, so a sweep closes the first N
				// it reaches.
				case CLOSE_AND_REMOVE_N_CONNECTIONS:
					if (connectionsToRemove > 0)
					{
						closeAndRemovePooledConnection(poolConn);
						connectionsToRemove--;
					}
					break;
				case DISABLE_STATEMENT_CACHING:
					setStatementCaching(poolConn, cacheMaxStatementsLimit, false);
					break;
				case RESET_STATEMENT_CACHE_SIZE:
					setStatementCaching(poolConn, cacheMaxStatementsLimit, true);
					break;
				// Closes idle connections of instanceToRetire while its budget lasts; a
				// replacement is asked for only if the total drops under cacheMinLimit.
				case CLOSE_AND_REMOVE_RLB_CONNECTIONS:
					if (retireConnectionsCount > 0)
					{
						if (instanceToRetire.databaseUniqName != poolConn.dataSourceDbUniqNameKey ||
						instanceToRetire.instanceName != poolConn.dataSourceInstanceNameKey)
						{
							break;
						}
						closeAndRemovePooledConnection(poolConn);
						retireConnectionsCount--;
						if (getTotalCachedConnections() < cacheMinLimit)
							dbVersionChanged = true;
					}
					break;
				// Fix for bug 5402661 - Abort and close all connections
				case ABORT_AND_CLOSE_ALL_CONNECTIONS:
					abortConnection(poolConn);
					closeAndRemovePooledConnection(poolConn);
					break;
				// The logical handle is pinged if present, otherwise the physical one; a
				// connection with neither, or that pings as healthy, is kept.
				case REFRESH_INVALID_CONNECTIONS:
					global::java.sql.Connection conn = poolConn.getLogicalHandle();
					if ((conn == null && (conn = poolConn.getPhysicalHandle()) == null) || testDatabaseConnection((oracle.jdbc.@internal.OracleConnection)conn) == 0)
					{
						break;
					}
					closeAndRemovePooledConnection(poolConn);
					dbVersionChanged = true;
					break;
				case REFRESH_ALL_CONNECTIONS:
					closeAndRemovePooledConnection(poolConn);
					dbVersionChanged = true;
					break;
				default:
					break;
			} // end of switch
			return dbVersionChanged;
		}

		// Synchronized to keep cacheSize consistent.
		[MethodImpl(MethodImplOptions.Synchronized)]
		protected internal void closeAndRemovePooledConnection(OraclePooledConnection poolConn)
		{
			// Order is abort if flagged, close with instance bookkeeping, then removal from
			// userMap buckets and cacheSize.
			if (poolConn != null)
			{
				if (poolConn.needToAbort)
					abortConnection(poolConn);
				actualPooledConnectionClose(poolConn);
				removeCacheConnection(poolConn);
			}
		}

		/// <exception cref="global::java.sql.SQLException">global::java.sql.SQLException</exception>
		private void cleanupTimeoutThread()
		{  // timeToLive to stop the worker thread while loop.
			// timeToLive is volatile
			// isSleeping is true only in very small interval
			if (timeoutThread != null)
			{
				timeoutThread.timeToLive = false;
				if (timeoutThread.isSleeping)
					timeoutThread.interrupt();
				// The reference is dropped without waiting for the thread, so a later
				// setConnectionCacheProperties builds a fresh thread.
				timeoutThread = null;
			}
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		protected internal void doForEveryCheckedOutConnection(int option)
		{
            // Three options act on checked-out connections: close all and empty the list, flag
            // connections of instanceToRetire, or abort then close all and empty the list; the
            // size is read once at the start.
            int checkOutSize = checkedOutConnectionList.size();
			switch (option)
			{
			case CLOSE_AND_REMOVE_ALL_CONNECTIONS:
                    for (int i = 0; i < checkOutSize; i++)
                    {
                        closeCheckedOutConnection((OraclePooledConnection) checkedOutConnectionList.get(i), false);
                    }
				checkedOutConnectionList.removeAllElements();
				break;
			case CLOSE_AND_REMOVE_RLB_CONNECTIONS:
                // Each flagged connection lowers the budget by 2, e.g. a budget of 3 flags at most
                // 2 checked-out connections.
                for (int i = 0; i < checkOutSize && retireConnectionsCount > 0; i++)
                {
					OraclePooledConnection conn = (OraclePooledConnection) checkedOutConnectionList.get(i);
					if ((instanceToRetire.databaseUniqName == conn.dataSourceDbUniqNameKey) && (instanceToRetire.instanceName == conn.dataSourceInstanceNameKey))
					{
						// Force connection marking for abort so that we don't reuse
						// connection depending on RLB flag
                        conn.closeOption = REFRESH_INVALID_CONNECTIONS;
						retireConnectionsCount -= 2;
					}
				}
				break;
			case ABORT_AND_CLOSE_ALL_CONNECTIONS:
                for (int i = 0; i < checkOutSize; i++)
                {
					OraclePooledConnection conn = (OraclePooledConnection) checkedOutConnectionList.get(i);
					abortConnection(conn);
					closeCheckedOutConnection(conn, false);
				}
				checkedOutConnectionList.removeAllElements();
				break;
			default:
				break;
			}
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		internal void markDownLostConnections(bool isServiceEvent, bool isNodeEvent, string instanceName, string databaseName, string hostName, string serviceStatus)
		{
			// We have to mark down the connection only once for downtime
			if (isEntireServiceDownProcessed == false)
			{
				// Marks idle connections of every user in plain lists and attribute buckets; marks
				// in the default user's plain list, found by key ignoring case, raise
				// defaultUserPreFailureSize, while marks in buckets are not counted.
				if (userMap != null && !userMap.isEmpty())
				{
					global::java.util.Iterator entries = userMap.entrySet().iterator();
					while (entries.hasNext())
					{
						global::java.util.Map.Entry pair = (global::java.util.Map.Entry)entries.next();
						int defaultUserFlag = 0;
						OracleConnectionCacheEntry cacheEntry = null;
						string defaultKey = null;
						if (defaultUser != null && defaultPassword != null)
						{
							// The key has userMap's user-plus-password form; defaultPassword is
							// already uppercased.
							defaultKey = defaultUser + defaultPassword;
						}
						if (defaultKey != null && global::java.lang.String.instancehelper_equalsIgnoreCase(defaultKey, (string)pair.getKey()))
							defaultUserFlag = 1;
						cacheEntry = (OracleConnectionCacheEntry)pair.getValue();
						if (cacheEntry != null)
						{
							if (cacheEntry.userConnList != null && !cacheEntry.userConnList.isEmpty())
						    {
							    int markedDown = 0;
							    global::java.util.Iterator it = cacheEntry.userConnList.iterator();
							    while(it.hasNext())
							    {
								    OraclePooledConnection aCachedConn = (OraclePooledConnection)it.next();
								    // Mark down connection depending on the event type
								    if( isServiceEvent )
									    markedDown = markDownConnectionsForServiceEvent(instanceName, databaseName, aCachedConn) ? 1 : 0;
								    else if (isNodeEvent)
									    markedDown = markDownConnectionsForHostEvent(hostName, aCachedConn) ? 1 : 0;
								    // Depending on connectoin marking the set up accordingly
								    if( markedDown != 0 )
								    {
									    if( defaultUserFlag != 0 )
										    defaultUserPreFailureSize++ ;
								    }
							    }
						    }
						    if(cacheEntry.attrConnMap == null || cacheEntry.attrConnMap.isEmpty()) 
							    continue;
						    global::java.util.Iterator attrEntries = cacheEntry.attrConnMap.entrySet().iterator();
						    while (attrEntries.hasNext())
						    {
							    global::java.util.Map.Entry aper = (global::java.util.Map.Entry)attrEntries.next();
							    global::java.util.Iterator ite = ((global::java.util.Vector)aper.getValue()).iterator();
							    while(ite.hasNext())
							    {
								    OraclePooledConnection aCachedConn = (OraclePooledConnection)ite.next();
								    // Mark down connection depending on the event type
								    if( isServiceEvent )
									    markDownConnectionsForServiceEvent(instanceName, databaseName, aCachedConn);
								    else if (isNodeEvent)
									    markDownConnectionsForHostEvent(hostName, aCachedConn);
							    }
						    }
                        }
					}
				}
				// A null instance name means the whole service is down, so later whole-service
				// downs are skipped until an up event clears the marker.
				if (instanceName == null)
				{
					isEntireServiceDownProcessed = true;
				}
			}
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		internal void cleanupFailoverConnections(bool isServiceEvent, bool isNodeEvent, string instanceName, string databaseName, string hostName, string serverStatus)
		{
            // The array copy lets the loop remove entries from the live list while iterating.
            object[] toBeCleanedConnectionArray = checkedOutConnectionList.toArray();
            int len = checkedOutConnectionList.size();
			// The downside is that we have to allocate enough space for the array
			// for the worst case of full checked-out connections.
            OraclePooledConnection[] needToAbortConnectionArray = new OraclePooledConnection[len];
			int needToAbortConnectionCount = 0;

            for (int i = 0; i < len; i++)
            {
				try
				{
					// Remove all checked out connection from the list first
					OraclePooledConnection aCachedConn = (OraclePooledConnection) toBeCleanedConnectionArray[i];

					// Service events need a matching database name even when the instance name is
					// null; host events match on host name alone.
					if ((isServiceEvent == true && (((instanceName == null) || (instanceName == aCachedConn.dataSourceInstanceNameKey)) && (databaseName == aCachedConn.dataSourceDbUniqNameKey))) || ((isNodeEvent == true) && (hostName == aCachedConn.dataSourceHostNameKey)))
					{
						// Only attribute-free default-user connections count toward the
						// pre-failure size used by processUpEvent.
						if (aCachedConn.isSameUser(defaultUser, defaultPassword) == true && aCachedConn.cachedConnectionAttributes != null && aCachedConn.cachedConnectionAttributes.isEmpty() == true)
						{
							defaultUserPreFailureSize++;
						}
						// Removed, aborted and flagged here; the close waits for the second loop
						// so that every match is first off the list.
						checkedOutConnectionList.removeElement(aCachedConn);
						abortConnection(aCachedConn);
						aCachedConn.needToAbort = true;
						needToAbortConnectionArray[needToAbortConnectionCount++] = aCachedConn;
					}
				}
				catch (global::System.Exception /*e*/)
				{
					;
				}
			}
			// now remove the cached connection from connection list
            for (int i = 0; i < needToAbortConnectionCount; i++)
            {
				try
				{
					closeCheckedOutConnection(needToAbortConnectionArray[i], false);
				}
				catch (global::java.sql.SQLException /*e*/)
				{
					;
				}
			}
			// Wake up requests waiting for a connection when checked-out connections were released
            if (checkedOutConnectionList.size() < len && cacheConnectionWaitTimeout > 0)
			{
				lock (this)
				{
					global::java.lang.Object.instancehelper_notifyAll(this);
				}
			}
			// Now clean up all cached connections that are marked down
			try
			{
				// Idle connections marked down by markDownLostConnections are closed here.
				doForEveryCachedConnection(CLOSE_AND_REMOVE_FAILOVER_CONNECTIONS);
			}
			catch (global::java.sql.SQLException /*e*/)
			{
				;
			}
			if (databaseInstancesList != null)
			{
                int instancesSize; 
				if ((instancesSize = databaseInstancesList.size()) > 0)
				{
					lock (databaseInstancesList)
					{
                        toBeCleanedConnectionArray = databaseInstancesList.toArray();
                        for (int i = 0; i < instancesSize; i++)
                        {
							OracleDatabaseInstance instance = (OracleDatabaseInstance) toBeCleanedConnectionArray[i];
							// Only the entry matching both names is removed; if it was usable, its
							// percent is taken out of dbInstancePercentTotal.
							if (instance.databaseUniqName == databaseName && instance.instanceName == instanceName)
							{
								if (instance.flag <= INSTANCE_VIOLATING)
								{
									dbInstancePercentTotal -= instance.percent;
								}
								databaseInstancesList.remove(instance);
							}
						}
					}
				}
			}
		}

		/// <summary>
		/// This method cleans up old connection and do load balancing based on priorities when an instance comes
		/// up after a down event.
		/// </summary>
		internal void processUpEvent(int upMechanism)
		{
			// Decides how many default-user connections to add after an up event and whether to
			// close some first; e.g. 12 lost connections with upMechanism 3 gives 4, and if 4 plus
			// the total exceeds cacheMaxLimit, 4 idle ones are closed first.
			int totalConnections = getTotalCachedConnections();
			int cleanFlag = 0;
			int normalUpConnRequired;
			lock (this)
			{
				// Values of 1 or less become 2, so at most half the lost count is restored per
				// event.
				if (upMechanism <= 1)
					upMechanism = 2;
				// Let us load balance the default user alone assuming application
				// uses one user most of the time
				// Get the total number of connections for default user
				int preFailureSize;
				// With no recorded events, a quarter of idle connections stands in for the lost
				// count, provided the default user has plain-list connections.
				if ((downEventCount == 0) && (upEventCount == 0) && (getNumberOfDefaultUserConnections() > 0))
				{
					preFailureSize = (int)(cacheSize * 0.25);
				}
				else
				{
					preFailureSize = defaultUserPreFailureSize;
				}
				if (preFailureSize <= 0)
				{
					if (getNumberOfDefaultUserConnections() > 0)
					{
						normalUpConnRequired = (int)(cacheSize * 0.25);
						cleanFlag = 1;
					}
					else
					{
						// Nothing to restore and no default-user connections to rebalance, so the
						// method ends without touching the counters.
						return;
					}
				}
				else
				{
					normalUpConnRequired = preFailureSize / upMechanism;
					if ((normalUpConnRequired + totalConnections) > cacheMaxLimit)
					{
						cleanFlag = 1;
					}
				}
				//5004665: Fix for bug3912754. Reset the counts after load balancing is done
				if (downEventCount == upEventCount)
				{
					defaultUserPreFailureSize = 0;
					downEventCount = 0;
					upEventCount = 0;
				}
			}

			if (normalUpConnRequired > 0)
			{
				loadBalanceConnections(normalUpConnRequired, cleanFlag != 0);
			}
		}

		/// <summary>
		/// Number of cached connections of the default user without connection attributes.
		/// </summary>
		private int getNumberOfDefaultUserConnections()
		{
			// Counts only idle attribute-free connections of the default user; checked-out ones
			// and bucket connections are not included.
			int connectionCount = 0;
			if (userMap != null && !userMap.isEmpty())
			{
				OracleConnectionCacheEntry cacheEntry = (OracleConnectionCacheEntry)this.userMap.get(new global::java.lang.StringBuffer().append(defaultUser).append(global::java.lang.String.instancehelper_toUpperCase(defaultPassword)).toString());
				if (cacheEntry != null && cacheEntry.userConnList != null && !cacheEntry.userConnList.isEmpty())
				{
					connectionCount = cacheEntry.userConnList.size();
				}
			}
			return connectionCount;
		}

		/// <since>release 10aLR2</since>
		private void loadBalanceConnections(int defaultUserPreFailureSize, bool doCleanUp)
		{
			// Closes as many idle connections as will be added when asked, then adds them at once
			// for 10 or fewer, or in four quarter-size chunks otherwise, e.g. 22 gives chunks of 5
			// and adds 20; each chunk's failure is swallowed so later chunks still run.
			if (doCleanUp == true)
			{    // Clean up for load balancing
				this.connectionsToRemove = defaultUserPreFailureSize;
				doForEveryCachedConnection(CLOSE_AND_REMOVE_N_CONNECTIONS);
				this.connectionsToRemove = 0;
			}
			if (defaultUserPreFailureSize <= 10)
			{
				try
				{
					defaultUserPrePopulateCache(defaultUserPreFailureSize);
				}
				catch (global::System.Exception /*se*/)
				{
					;
				}
			}
			else
			{
				// Chop the prepopulate Cache into 4 intervals.
				int populateIntervals = (int)(defaultUserPreFailureSize * 0.25);
				for (int i = 0; i < 4; i++)
				{
					try
					{
						defaultUserPrePopulateCache(populateIntervals);
					}
					catch (global::System.Exception /*se*/)
					{
						;
					}
				}
			}
		}

		/// <summary>
		/// A null instance name marks every connection regardless of database; otherwise both
		/// database and instance must match, and only connectionMarkedDown is set.
		/// </summary>
		private bool markDownConnectionsForServiceEvent(string instanceName, string databaseName, OraclePooledConnection poolConn)
		{
			bool markedDown = false;
			// A null instance name means the whole service is down
			if (instanceName == null || (databaseName == poolConn.dataSourceDbUniqNameKey && instanceName == poolConn.dataSourceInstanceNameKey))
			{
				poolConn.connectionMarkedDown = true;
				markedDown = true;
			}
			return markedDown;
		}

		/// <summary>
		/// Host matches are marked down and flagged for abort, so their later close aborts the
		/// physical connection.
		/// </summary>
		private bool markDownConnectionsForHostEvent(string hostName, OraclePooledConnection poolConn)
		{
			bool markedDown = false;
			if (hostName == poolConn.dataSourceHostNameKey)
			{
				poolConn.connectionMarkedDown = true;
				poolConn.needToAbort = true;
				markedDown = true;
			}
			return markedDown;
		}

		/// <summary>
		/// Remove the specified pooled connection from its cache entry and
		/// from the connection cache.
		/// </summary>
		/// <exception cref="global::java.sql.SQLException">global::java.sql.SQLException</exception>
		private void removeCacheConnection(global::oracle.jdbc.pool.OraclePooledConnection poolConn)
		{
			// Finds the bucket from the connection's cached attributes: the plain list when it has
			// none, else the attribute bucket via a rebuilt key; cacheSize falls only if the
			// connection was found in a list, so a checked-out connection leaves it unchanged.
			int sizeDec = 0;
			OracleConnectionCacheEntry cacheEntry = poolConn.removeFromImplictCache(userMap);
			if (cacheEntry != null)
			{
				global::java.util.Properties cachedConnAttr = null;
				cachedConnAttr = poolConn.cachedConnectionAttributes;

				// No connection attributes passed by user - connection is in attribute free bucket
				if (cachedConnAttr == null || cachedConnAttr.isEmpty())
				{
					if (cacheEntry.userConnList != null)
						sizeDec = cacheEntry.userConnList.removeElement(poolConn) == true ? 1 : 0;
				}
				// connection attributes passed by user - remove the connection from attrConnMap
				else if (cacheEntry.attrConnMap != null)
				{
					string attrKey = buildAttrKey(cachedConnAttr);
					global::java.util.Vector connectionList = (global::java.util.Vector)cacheEntry.attrConnMap.get(attrKey);
					if (connectionList != null)
					{
						// The attribute sets are cleared only after buildAttrKey has used them to
						// find the bucket.
						if (poolConn.unMatchedCachedConnAttr != null)
						{
							// Reset connection attribute information for this connection
                            poolConn.unMatchedCachedConnAttr.clear();
                            poolConn.unMatchedCachedConnAttr = null;
						}
						if (poolConn.cachedConnectionAttributes != null)
						{
							// Reset connection attribute information for this connection
							poolConn.cachedConnectionAttributes.clear();
                            poolConn.cachedConnectionAttributes = null;
						}
						sizeDec = connectionList.removeElement(poolConn) == true ? 1 : 0;
					}
				}
			}
			if (sizeDec != 0)
				cacheSize--;
		}

		private void releaseBasedOnPriority(int releasePriority, int minSize)
		{
			// Walks a copy of the checked-out list and, until idle connections reach minSize,
			// calls the release callback of each logical connection whose callback flag is 2 or 4
			// and whose release priority equals the one asked; the callbacks run while this
			// object's lock is held.
			object[] physicalConnections = checkedOutConnectionList.toArray();
			for (int i = 0; i < physicalConnections.Length; i++)
			{
				// If size is more than minSize it means we have reached
				// desired target connection to be released
				if (cacheSize >= minSize)
				{
					break;
				}
				OraclePooledConnection phyCon = ((OraclePooledConnection)physicalConnections[i]);
				oracle.jdbc.@internal.OracleConnection logCon = null;
				if (phyCon != null)
				{
					logCon = (oracle.jdbc.@internal.OracleConnection)phyCon.getLogicalHandle();
				}
				if (logCon != null)
				{
					OracleConnectionCacheCallback aCallback = logCon.getConnectionCacheCallbackObj();
					if (aCallback != null)
					{
						int flags = logCon.getConnectionCacheCallbackFlag();
						if ((flags == 2) || (flags == 4))
						{
							if (releasePriority == logCon.getConnectionReleasePriority())
							{
								{
									object proxyObject = logCon.getConnectionCacheCallbackPrivObj();
									// Call the user callback method
									aCallback.releaseConnection(logCon, proxyObject);
								}
							}
						}
					}
				}
			}
		}

		protected internal int getCacheTimeToLiveTimeout()
		{
			return cacheTimeToLiveTimeout;
		}

		protected internal int getCacheInactivityTimeout()
		{
			return cacheInactivityTimeout;
		}

		protected internal int getCachePropertyCheckInterval()
		{
			return cachePropertyCheckInterval;
		}

		protected internal int getCacheAbandonedTimeout()
		{
			return cacheAbandonedConnectionTimeout;
		}
	}
}
