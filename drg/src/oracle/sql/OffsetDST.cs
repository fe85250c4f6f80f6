/*
 * Holds a timestamp together with an integer offset and a one-byte DST flag.
 */
using System;
using java.sql;
namespace oracle.sql
{
	public class OffsetDST : Object
	{
		private Timestamp timestamp;

		private int offset;

		private byte DSTflag;

		public OffsetDST()
		{
			// A new default object holds epoch millisecond 0 with a zero offset and flag.
			this.timestamp = new Timestamp(0L);
			this.offset = 0;
			this.DSTflag = 0;
		}

		public virtual int getOFFSET()
		{
			return this.offset;
		}

		public virtual void setOFFSET(int i)
		{
			this.offset = i;
		}

		/// <summary>
		/// Keeps the given Timestamp reference. The class has no setter for it, unlike the offset
		/// and the flag.
		/// </summary>
		public OffsetDST(Timestamp t, int i, byte b)
		{
			this.timestamp = t;
			this.offset = i;
			this.DSTflag = b;
		}

		public virtual byte getDSTFLAG()
		{
			return this.DSTflag;
		}

		public virtual Timestamp getTimestamp()
		{
			return this.timestamp;
		}

		public virtual void setDSTFLAG(byte b)
		{
			this.DSTflag = b;
		}
	}
}
