/*
 * Holds an XA transaction identifier: a format id, a global transaction id and a branch qualifier
 * of at most 64 bytes each, an optional context array, and an integer state that starts at 0. The
 * constructors enforce the length limit. The getters return the stored arrays themselves rather
 * than copies. Serialization is handed to IKVM's writeObject and readObject helpers.
 */
using System.Runtime.Serialization;

using java.lang;
using javax.transaction.xa;


namespace oracle.jdbc.xa
{
	[System.Serializable]
	public class OracleXid : Object, ISerializable, java.io.Serializable.__Interface, Xid
	{
		// This class implements the Xid interface.  Xid is an abstraction of a XA transaction identifier.
		// The XA spec allows the Xid to have a global transaction identifier, and a branch qualifier.
		private int formatId;
		
		private byte[] gtrid;
		
		private byte[] bqual;
		
		private byte[] txctx;
		
		public const int MAXGTRIDSIZE = 64;
		
		public const int MAXBQUALSIZE = 64;
		
		private int state;
		
		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:41_PST_2008";

		public OracleXid(int i, byte[] barr1, byte[] barr2) : this(i, barr1, barr2, null)
		{
		}
		
		public virtual void setState(int i_0)
		{
			state = i_0;
		}
		
		public virtual int getState()
		{
			return state;
		}
		
		public virtual int getFormatId()
		{
			return formatId;
		}
		
		public virtual byte[] getGlobalTransactionId()
		{
			return gtrid;
		}
		
		public virtual byte[] getBranchQualifier()
		{
			return bqual;
		}
		
		public virtual byte[] getTxContext()
		{
			return txctx;
		}
		
		public virtual void setTxContext(byte[] barr_0)
		{
			txctx = barr_0;
		}

		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		public OracleXid(int formatId, byte[] gtrid, byte[] bqual, byte[] txctx)
		{
			this.gtrid = null;
			this.bqual = null;
			this.txctx = null;
			this.formatId = formatId;
			// Null arrays are allowed; a 64-byte array passes, while a 65-byte one raises
			// XAException(-4), so no object is built.
			if (gtrid != null && gtrid.Length > 64)
			{
				int errcode = -4;
				throw new XAException(errcode);
			}
			this.gtrid = gtrid;
			if (bqual != null && bqual.Length > 64)
			{
				int errcode2 = -4;
				throw new XAException(errcode2);
			}
			this.bqual = bqual;
			this.txctx = txctx;
			this.state = 0;
		}


		/// <summary>
		/// Treats a null or all-zero global id as local: {0,0} returns true, {0,1} returns false at
		/// the second byte, and an empty array returns true.
		/// </summary>
		public static bool isLocalTransaction(Xid x)
		{
			byte[] gTrid = x.getGlobalTransactionId();
			if (gTrid == null)
			{
				return true;
			}
			int i = 0;
			while (i < gTrid.Length)
			{
				if (gTrid[i] != 0)
				{
					return false;
				}
				i++;
			}
			return true;
		}

		[System.Security.SecurityCritical]
		protected virtual void GetObjectData(SerializationInfo info, StreamingContext context)
		{
			ikvm.@internal.Serialization.writeObject(this, info);
		}

		/// <summary>
		/// The explicit interface method forwards to the protected virtual one, so subclasses can
		/// override what gets written.
		/// </summary>
		void ISerializable.GetObjectData(SerializationInfo p0, StreamingContext p1)
		{
			this.GetObjectData(p0, p1);
		}

		protected OracleXid(SerializationInfo info, StreamingContext context)
		{
			ikvm.@internal.Serialization.readObject(this, info);
		}
    }
}
