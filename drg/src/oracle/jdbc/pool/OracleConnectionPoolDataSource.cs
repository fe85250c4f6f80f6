/*
 * Produces pooled connections on top of the data source's plain connection logic. Each
 * getPooledConnection overload opens a physical connection through the base getConnection, wraps
 * it in an OraclePooledConnection, and stores a user name and password on the wrapper. Stored
 * names are lowercased unless they begin with a double quote, and stored passwords are uppercased.
 * The constructor turns off connection caching and fast connection failover and marks the instance
 * as not an OracleDataSource. Calls to getParentLogger, unwrap or isWrapperFor through their
 * interfaces throw AbstractMethodError.
 */
using System;
using System.Runtime.Serialization;
using java.lang;
using java.sql;
using java.util;
using javax.sql;
using oracle.jdbc.driver;
using IKVM.Attributes;
using IKVM.Runtime;
using Connection = java.sql.Connection;

namespace oracle.jdbc.pool
{
	[Serializable]
	[Implements(new string[]
	{
		"javax.sql.ConnectionPoolDataSource"
	})]
	public class OracleConnectionPoolDataSource : OracleDataSource, ConnectionPoolDataSource, CommonDataSource
	{
		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:41_PST_2008";

		public static void edj()
		{
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			65, 104, 135, 108, 99, 108, 108, 99, 
			103, byte.MaxValue, 3, 70
		})]
		internal virtual PooledConnection getPooledConnection(Properties cacheScheme)
		{
			Connection physicalConnection = this.getPhysicalConnection(cacheScheme);
			OraclePooledConnection oraclePooledConnection = new OraclePooledConnection(physicalConnection);
			// Credentials come from the properties first. Without a user entry the name is read
			// back from the opened connection, and without a password entry the data source's own
			// password is used.
			string username = cacheScheme.getProperty("user");
			if (username == null)
			{
				username = ((OracleConnection)physicalConnection).getUserName();
			}
			string property = cacheScheme.getProperty("password");
			if (property == null)
			{
				property = this.password;
			}
			// A quoted name such as "Scott" is kept as given, while Scott is stored as scott; the
			// password is stored uppercased either way.
			oraclePooledConnection.setUserName((java.lang.String.instancehelper_startsWith(username, "\"") ? username : java.lang.String.instancehelper_toLowerCase(username)), java.lang.String.instancehelper_toUpperCase(property));
			return oraclePooledConnection;
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			159, 183, 232, 69, 107, 167, 167, 103
		})]
		public OracleConnectionPoolDataSource()
		{
			this.dataSourceName = "OracleConnectionPoolDataSource";
			this.isOracleDataSource = false;
			this.connCachingEnabled = false;
			this.fastConnFailover = false;
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			44, 111, 167, 99, 104, byte.MaxValue, 3, 70
		})]
		public virtual PooledConnection getPooledConnection(string user, string password)
		{
			// Passing this.url makes the url assignment inside getPhysicalConnection leave the
			// field unchanged here.
			Connection physicalConnection = this.getPhysicalConnection(this.url, user, password);
			OraclePooledConnection oraclePooledConnection = new OraclePooledConnection(physicalConnection);
			// This fallback runs after the connection is opened, so it changes only the password
			// stored on the wrapper, not the one used to connect.
			if (password == null)
			{
				password = this.password;
			}
			oraclePooledConnection.setUserName((java.lang.String.instancehelper_startsWith(user, "\"") ? user : java.lang.String.instancehelper_toLowerCase(user)), java.lang.String.instancehelper_toUpperCase(password));
			return oraclePooledConnection;
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			105, 135
		})]
		protected internal virtual Connection getPhysicalConnection(string url, string user, string password)
		{
			// The url stays on the data source, so later connections from this instance use it
			// too.
			this.url = url;
			return base.getConnection(user, password);
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			18, 98, 98, 136, 103, 103, 111
		})]
		public virtual PooledConnection getPooledConnection()
		{
			OracleConnectionPoolDataSource obj = this;
			string text;
			string password;
			// User and password are read together under the instance lock so they form a
			// consistent pair; the connection itself is opened outside the lock.
			System.Threading.Monitor.Enter(obj);
			try
			{
				text = this.user;
				password = this.password;
			}
			finally
			{
				System.Threading.Monitor.Exit(obj);
			}
			return this.getPooledConnection(text, password);
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(142)]
		protected internal virtual Connection getPhysicalConnection()
		{
			return base.getConnection(this.user, this.password);
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(170)]
		protected internal virtual Connection getPhysicalConnection(string user, string password)
		{
			return base.getConnection(user, password);
		}

		static OracleConnectionPoolDataSource()
		{
			OracleDataSource.asy();
			OracleConnectionPoolDataSource._Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		}

		[HideFromJava]
		java.util.logging.Logger CommonDataSource.getParentLogger()
		{
			throw new AbstractMethodError("oracle.jdbc.pool.OracleConnectionPoolDataSource.getParentLogger()Ljava.util.logging.Logger;");
		}

		[HideFromJava]
		object Wrapper.unwrap(Class iface)
		{
			throw new AbstractMethodError("oracle.jdbc.pool.OracleConnectionPoolDataSource.unwrap(Ljava.lang.Class;)Ljava.lang.Object;");
		}

		[HideFromJava]
		bool Wrapper.isWrapperFor(Class iface)
		{
			throw new AbstractMethodError("oracle.jdbc.pool.OracleConnectionPoolDataSource.isWrapperFor(Ljava.lang.Class;)Z");
		}

		[HideFromJava]
		protected OracleConnectionPoolDataSource(SerializationInfo A_0, StreamingContext A_1) : base(A_0, A_1)
		{
		}
	}
}
