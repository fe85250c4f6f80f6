/*
 * Extends the XA connection with a resource manager id and an XA close string, each read and
 * written under the instance lock. On the first getXAResource call it builds a single
 * OracleXAHeteroResource and caches it, handing over the physical connection, this connection, the
 * current rmid and, if set, the logical handle. Later calls return the cached resource.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization;
using IKVM.Attributes;
using java.sql;
using javax.transaction.xa;
using oracle.jdbc.xa;


#pragma warning disable 109


namespace oracle.jdbc.xa.client
{
	[Serializable]
	public class OracleXAHeteroConnection : OracleXAConnection
	{
		[LineNumberTable(new byte[] {12, 233, 39, 103, 231, 92})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"javax.transaction.xa.XAException"
		})]
		public OracleXAHeteroConnection(Connection c) : base(c)
		{
			// -1 is the initial rmid until setRmid assigns one.
			this.rmid = -1;
			this.xaCloseString = null;
		}

		/// <summary>
		/// This shares the instance lock with getXAResource, so rmid cannot change while the
		/// resource is being built.
		/// </summary>
		[MethodImpl(MethodImplOptions.Synchronized)]
		internal virtual void setRmid(int rmid)
		{
			this.rmid = rmid;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		internal virtual void setXaCloseString(string xaCloseString)
		{
			this.xaCloseString = xaCloseString;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		internal virtual int getRmid()
		{
			return this.rmid;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		internal virtual string getXaCloseString()
		{
			return this.xaCloseString;
		}

		[Throws(new string[]
		{
			"javax.transaction.xa.XAException"
		})]
		[LineNumberTable(new byte[] {159, 189, 232, 54, 103, 231, 77})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public OracleXAHeteroConnection()
		{
			this.rmid = -1;
			this.xaCloseString = null;
		}

		[LineNumberTable(new byte[]
		{
			32,
			232,
			69,
			247,
			70,
			150,
			200,
			byte.MaxValue,
			2,
			71,
			226,
			61,
			129,
			231,
			70
		})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override XAResource getXAResource()
		{
			try
			{
				// Creation happens once; later calls return the cached resource.
				if (this.xaResource == null)
				{
					OracleXAHeteroResource.efp();
					// The rmid is copied only here, so later setRmid calls do not reach an already
					// built resource.
					this.xaResource = new OracleXAHeteroResource(this.physicalConn, this);
					((OracleXAHeteroResource)this.xaResource).setRmid(this.rmid);
					// A logical handle is attached only if one exists when the resource is built.
					if (this.logicalHandle != null)
					{
						((OracleXAResource)this.xaResource).setLogicalConnection(this.logicalHandle);
					}
				}
			}
			catch (XAException)
			{
				// When creation fails, the cache is cleared and null is returned, so the next call
				// tries again.
				this.xaResource = null;
			}
			return this.xaResource;
		}

		[HideFromJava]
		protected OracleXAHeteroConnection(SerializationInfo info, StreamingContext context) : base(info, context)
		{
		}
	}
}
