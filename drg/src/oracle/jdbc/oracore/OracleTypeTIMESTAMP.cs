/*
 * Describes the TIMESTAMP SQL type for the object layer, with scale fixed at 0. Its precision
 * comes from a type descriptor through parseTDSrec and round-trips as one byte in Java
 * serialization. toObject maps a byte image to an oracle.sql.TIMESTAMP, a java.sql.Timestamp or
 * the raw bytes according to a conversion code. toDatum builds an oracle.sql.TIMESTAMP from
 * several Java date and time types. Both unpickle entry points raise error 90, and the public
 * constructor ignores its connection argument.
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
	public class OracleTypeTIMESTAMP : OracleType
	{
		internal const long serialVersionUID = (long)3948043338303602796L;

		internal int precision;

		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		public const string BUILD_DATE = "Sat_Feb__2_11:39:34_PST_2008";

		public OracleTypeTIMESTAMP(oracle.jdbc.@internal.OracleConnection oc)
		{
			this.precision = 0;
		}

		public override void parseTDSrec(TDSReader tdsr)
		{
			// Consumes one byte from the descriptor reader, which must already be positioned at
			// this type's record.
			precision = tdsr.readByte();
		}

		protected internal OracleTypeTIMESTAMP()
		{
			this.precision = 0;
		}

		public override int getTypeCode()
		{
			return OracleTypes.TIMESTAMP;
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
		/// Must read exactly what writeObject writes: a single byte, of which
		/// ObjectOutputStream.writeByte keeps only the low 8 bits.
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
			// Code 1 wraps the bytes, code 2 converts them with the static toTimestamp, and code 3
			// returns the same array unchanged.
			case 1:
				return new oracle.sql.TIMESTAMP(barr);
			case 2:
				return oracle.sql.TIMESTAMP.toTimestamp(barr);
			case 3:
				return barr;
			default:
				DatabaseError.throwSqlException(59);
				return null;
			}
		}

		public override oracle.sql.Datum toDatum(object obj, oracle.jdbc.@internal.OracleConnection oc)
		{
			// Null input returns null and an existing TIMESTAMP is returned as is. Each other
			// accepted type calls dvr() and then the matching constructor.
			oracle.sql.TIMESTAMP data = null;

			if (obj != null)
			{
				try
				{
					if (obj is oracle.sql.TIMESTAMP)
					{
						data = (oracle.sql.TIMESTAMP) obj;
					}
					else if (obj is byte[])
					{
						oracle.sql.TIMESTAMP.dvr();
						data = new oracle.sql.TIMESTAMP((byte[]) obj);
					}
					else if (obj is Timestamp)
					{
                        oracle.sql.TIMESTAMP.dvr();
                        data = new oracle.sql.TIMESTAMP((Timestamp) obj);
					}
					else if (obj is oracle.sql.DATE)
					{
						oracle.sql.TIMESTAMP.dvr();
						data = new oracle.sql.TIMESTAMP((oracle.sql.DATE) obj);
					}
                    else if (obj is string)
					{
						oracle.sql.TIMESTAMP.dvr();
						data = new oracle.sql.TIMESTAMP((string) obj);
					}
					else if (obj is java.sql.Date)
					{
						oracle.sql.TIMESTAMP.dvr();
						data = new oracle.sql.TIMESTAMP((java.sql.Date) obj);
					}
					else if (obj is Time)
					{
						oracle.sql.TIMESTAMP.dvr();
						data = new oracle.sql.TIMESTAMP((Time) obj);
					}
					else
					{
						// Types not listed here, such as a number, raise error 59.
						DatabaseError.throwSqlException(59, obj);
					}
				}
				catch (System.Exception)
				{
					DatabaseError.throwSqlException(59, obj);
				}
			}

			return data;
		}

		protected internal override object unpickle80rec(UnpickleContext uc, int i1, int i2, Map m)
		{
			// Values of this type cannot be read through this path.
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
