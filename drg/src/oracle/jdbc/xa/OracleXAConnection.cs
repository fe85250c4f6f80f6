/*
 * Extends the pooled connection with an XA resource, and leaves resource creation and statement
 * listeners to subclasses. When a resource is set, getConnection hands each new logical connection
 * to it, so the resource follows the connection handed out last.
 */
using System;
using System.Runtime.Serialization;

using java.sql;
using oracle.jdbc.pool;
using javax.transaction.xa;
using javax.sql;


namespace oracle.jdbc.xa
{
	[Serializable]
	public abstract class OracleXAConnection : OraclePooledConnection, PooledConnection, XAConnection
		{
		protected internal XAResource xaResource;
		
		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:41_PST_2008";

		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		public OracleXAConnection(Connection c) : base(c)
			{
			xaResource = null;
		}
		
		public OracleXAConnection() : this(null)
		{
		}
		
		/// <summary>
		/// Synchronized so that getting a connection and passing it to the resource happen as one
		/// step; xaResource is cast to OracleXAResource, so when it is not null it must hold that
		/// type.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public override Connection getConnection()
		{
			Connection conn = base.getConnection();
			if (xaResource != null)
			{
				((OracleXAResource) xaResource).setLogicalConnection(conn);
			}
			return conn;
		}
		
		internal virtual bool getAutoCommit()
		{
			return base.autoCommit;
		}
		
		internal virtual void setAutoCommit(bool enabled)
		{
			autoCommit = enabled;
		}
		
		public abstract override XAResource getXAResource();


		protected OracleXAConnection(SerializationInfo serializationInfo, StreamingContext streamingContext) : base(serializationInfo, streamingContext)
		{
		}

		public abstract void addStatementEventListener(StatementEventListener listener);

		public abstract void removeStatementEventListener(StatementEventListener listener);
	}
}
