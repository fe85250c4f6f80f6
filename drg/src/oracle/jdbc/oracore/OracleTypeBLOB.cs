/*
 * Converts BLOB values between client objects and server byte images for the object-type layer.
 * toDatum accepts only an oracle.sql.BLOB or null. toObject turns a byte image into a BLOB created
 * through the stored connection, or returns the raw bytes, depending on a conversion code.
 * lobUnpickle80rec reads one LOB field from an UnpickleContext in one of three record formats and
 * passes the bytes to toObject.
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
	public class OracleTypeBLOB : OracleType
	{
		internal const long serialVersionUID = (long)-2311211431562030662L;

		/// <summary>
		/// Not serialized, so a deserialized instance has no connection until setConnection is
		/// called.
		/// </summary>
		[NonSerialized]
		internal oracle.jdbc.@internal.OracleConnection connection;
		/// <summary>
		/// Width in bytes of a LOB slot in formats 2 and 3; unpickle80rec passes it as i5.
		/// </summary>
		internal static int fixedDataSize = 86;

		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		public const string BUILD_DATE = "Sat_Feb__2_11:39:34_PST_2008";

		public OracleTypeBLOB(oracle.jdbc.@internal.OracleConnection oc)
		{
			this.connection = oc;
		}

		/// <summary>
		/// i1 is the null-indicator offset, i2 indexes ldsOffsets, i3 is the record format, i4 is
		/// the conversion code and i5 is the slot width. A null field, or i4 of 9, yields null.
		/// </summary>
		protected internal static object lobUnpickle80rec(OracleType ot, int i1, int i2, UnpickleContext uc, int i3, int i4, int i5)
		{
			switch (i3)
			{
			case 1:
				if (uc.isNull(i1))
				{
					return null;
				}
				else
				{
					// Format 1 positions the reader at the field's stored offset before reading.
					uc.skipTo(uc.ldsOffsets[i2]);
					if (i4 == 9)
					{
						// BNULL uses a full word
						uc.skipBytes(4);
						return null;
					}
					else
					{
						uc.markAndSkip();
						byte[] _bytes = uc.readPtrBytes();
						uc.reset();
						return ot.toObject(_bytes, i4, null);
					}
				}
			case 2:
			case 3:
				// Only format 2 has a leading flag byte, and its low bit marks null. The pointer
				// bytes are still skipped so the reader ends past the field.
				if (i3 == 2 && (uc.readByte() & 0x1) == 0x1)
				{
					uc.skipPtrBytes();
					return null;
				}
				// l2 is the slot end. For example, offset 100 plus 86 gives 186, and the reader is
				// moved there even when the pointer bytes were shorter.
				long l2 = uc.offset() + i5;
				if (i4 == 9)
				{
					// BNULL uses a full word
					uc.skipTo(l2);
					return null;
				}
				else
				{
					byte[] _bytes = uc.readPtrBytes();
					// The reader only moves forward, so a read that already passed l2 is left
					// where it is.
					if (uc.offset() < l2)
					{
						uc.skipTo(l2);
					}
					return ot.toObject(_bytes, i4, null);
				}
			default:
				DatabaseError.throwSqlException(1, "format=" + i3);
				return null;
			}
		}

		protected internal OracleTypeBLOB()
		{
		}

		/// <summary>
		/// No conversion is attempted: any non-null object other than oracle.sql.BLOB raises error
		/// 59, and oc is not used.
		/// </summary>
		public override oracle.sql.Datum toDatum(object obj, oracle.jdbc.@internal.OracleConnection oc)
		{
			oracle.sql.BLOB data = null;

			if (obj != null)
			{
				if (obj is oracle.sql.BLOB)
				{
					data = (oracle.sql.BLOB)obj;
				}
				else
				{
					DatabaseError.throwSqlException(59, obj);
				}
			}

			return data;
		}

		public override int getTypeCode()
		{
			return OracleTypes.BLOB;
		}

		protected internal override object unpickle80rec(UnpickleContext uc, int i1, int i2, Map m)
		{
			return lobUnpickle80rec(this, nullOffset, ldsOffset, uc, i1, i2, fixedDataSize);
		}

		protected internal override object toObject(byte[] barr, int i, Map m)
		{
			// A null or empty image yields null, not an empty BLOB.
			if (barr == null || barr.Length == 0)
			{
				return null;
			}
			switch (i)
			{
			// Convert to temporary lob
			case 1:
			// Codes 1 and 2 both create a BLOB through the stored connection, so one must be set
			// first.
			case 2:
				return connection.createBlob(barr);
			// Convert raw bytes
			case 3:
				return barr;
			default:
				DatabaseError.throwSqlException(59, (object)barr);
				return null;
			}
		}

		private void writeObject(ObjectOutputStream @output)
		{
		}

		private void readObject(ObjectInputStream @input)
		{
		}

		public override void setConnection(oracle.jdbc.@internal.OracleConnection oc)
		{
			this.connection = oc;
		}
	}
}
