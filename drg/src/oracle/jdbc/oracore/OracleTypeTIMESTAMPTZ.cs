/*
 * Describes the TIMESTAMPTZ SQL type for the object layer, with scale fixed at 0. Its precision
 * comes from a type descriptor and round-trips as one byte in Java serialization. Two connections
 * are in play: toObject's Timestamp conversion uses the connection stored at construction, while
 * toDatum passes its own oc argument to the constructors. The stored field is not serialized and
 * this class has no setter for it, so a deserialized instance holds a null connection. Both
 * unpickle entry points raise error 90.
 */
using System;
using oracle.jdbc.driver;
using oracle.jdbc.oracore;
using java.sql;
using java.io;
using java.lang;
using java.util;


namespace oracle.jdbc.oracore
{
	[Serializable]
	public class OracleTypeTIMESTAMPTZ : OracleType
	{
		internal const long serialVersionUID = (long)5643686037837085645L;

		/// <summary>
		/// Defaults to 0 until parseTDSrec or readObject sets it.
		/// </summary>
		internal int precision;
		[NonSerialized]
		internal oracle.jdbc.@internal.OracleConnection connection;

		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		public const string BUILD_DATE = "Sat_Feb__2_11:39:34_PST_2008";

		public OracleTypeTIMESTAMPTZ(oracle.jdbc.@internal.OracleConnection oc)
		{
			this.precision = 0;
			this.connection = oc;
		}

		public override void parseTDSrec(TDSReader tdsr)
		{
			// Consumes one descriptor byte and needs the reader positioned at this type's record.
			precision = tdsr.readByte();
		}

		protected internal OracleTypeTIMESTAMPTZ()
		{
			this.precision = 0;
		}

		public override int getTypeCode()
		{
			return OracleTypes.TIMESTAMPTZ;
		}

		public override int getScale()
		{
			return 0;
		}

		public override int getPrecision()
		{
			return precision;
		}

		/// <summary>
		/// Pairs with writeObject, which writes one byte, so the two must change together.
		/// </summary>
		public virtual void readObject(ObjectInputStream ois)
		{
			precision = ois.readByte();
		}

		private void writeObject(ObjectOutputStream os)
		{
			os.writeByte(precision);
		}

		protected internal override object toObject(byte[] barr, int i, Map m)
		{
			// A null or empty image yields null for every code.
			if (barr == null || barr.Length == 0)
			{
				return null;
			}
			switch (i)
			{
			case 1:
				return new oracle.sql.TIMESTAMPTZ(barr);
			case 2:
				// Code 2 needs the stored connection, unlike codes 1 and 3.
				return oracle.sql.TIMESTAMPTZ.toTimestamp(connection, barr);
			case 3:
				return barr;
			default:
				DatabaseError.throwSqlException(59);
				return null;
			}
		}

		public override oracle.sql.Datum toDatum(object obj, oracle.jdbc.@internal.OracleConnection oc)
		{
			oracle.sql.TIMESTAMPTZ data = null;

			// Null returns null and an existing TIMESTAMPTZ is returned unchanged. Each other type
			// calls dvs() and then a constructor, which for all but byte[] also takes oc.
			if (obj != null)
			{
				try
				{
					if (obj is oracle.sql.TIMESTAMPTZ)
					{
						data = (oracle.sql.TIMESTAMPTZ) obj;
					}
					else if (obj is byte[])
					{
						oracle.sql.TIMESTAMPTZ.dvs();
						data = new oracle.sql.TIMESTAMPTZ((byte[]) obj);
					}
					else if (obj is Timestamp)
					{
						oracle.sql.TIMESTAMPTZ.dvs();
						data = new oracle.sql.TIMESTAMPTZ(oc, (Timestamp) obj);
					}
					else if (obj is oracle.sql.DATE)
					{
						oracle.sql.TIMESTAMPTZ.dvs();
						data = new oracle.sql.TIMESTAMPTZ(oc, (oracle.sql.DATE) obj);
					}
                    else if (obj is string)
					{
						oracle.sql.TIMESTAMPTZ.dvs();
						data = new oracle.sql.TIMESTAMPTZ(oc, (string) obj);
					}
					else if (obj is java.sql.Date)
					{
						oracle.sql.TIMESTAMPTZ.dvs();
						data = new oracle.sql.TIMESTAMPTZ(oc, (java.sql.Date) obj);
					}
					else if (obj is Time)
					{
						oracle.sql.TIMESTAMPTZ.dvs();
						data = new oracle.sql.TIMESTAMPTZ(oc, (Time) obj);
					}
					else
					{
						// Unlisted types raise error 59.
						DatabaseError.throwSqlException(59, obj);
					}
				}
				catch (System.Exception)
				{
					// Conversion failures, such as a bad string, are reported as error 59 with the
					// input object.
					DatabaseError.throwSqlException(59, obj);
				}
			}

			return data;
		}

		protected internal override object unpickle80rec(UnpickleContext uc, int i1, int i2, Map m)
		{
			// Values of this type cannot be unpickled here.
			DatabaseError.throwSqlException(90);
			return null;
		}

		protected internal virtual object unpickle81rec(UnpickleContext uc, int i1, int i2, Map m)
		{
			DatabaseError.throwSqlException(90);
			return null;
		}
	}

}
