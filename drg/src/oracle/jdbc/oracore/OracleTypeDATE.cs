/* IKVM Java implementation of Oracle JDBC specific classes */

namespace oracle.jdbc.oracore
{
	using System;
	using Serializable = java.io.Serializable;
	using ByteArrayInputStream = java.io.ByteArrayInputStream;
	using ObjectOutputStream = java.io.ObjectOutputStream;
	using ObjectInputStream = java.io.ObjectInputStream;
	using Calendar = java.util.Calendar;
	using GregorianCalendar = java.util.GregorianCalendar;
	using TimeZone = java.util.TimeZone;
	using Time = java.sql.Time;
	using Timestamp = java.sql.Timestamp;
	using Date = java.sql.Date;
	using Types = java.sql.Types;
	using Map = java.util.Map;
	using BigDecimal = java.math.BigDecimal;
	using LineNumberTable = IKVM.Attributes.LineNumberTableAttribute;
	using HideFromJava = IKVM.Attributes.HideFromJavaAttribute;
	using Implements = IKVM.Attributes.ImplementsAttribute;
	using Throws = IKVM.Attributes.ThrowsAttribute;
	using Modifiers = IKVM.Attributes.Modifiers;

	using SQLException = java.sql.SQLException;
	using DriverManager = java.sql.DriverManager;
	using DatabaseError = oracle.jdbc.driver.DatabaseError;
	using OracleConnection = oracle.jdbc.@internal.OracleConnection;
	using DbAccess = oracle.jdbc.driver.DbAccess;
	using CLOB = oracle.sql.CLOB;
	using BLOB = oracle.sql.BLOB;
	using BFILE = oracle.sql.BFILE;
	using TIMESTAMP = oracle.sql.TIMESTAMP;
	using DATE = oracle.sql.DATE;
	using RAW = oracle.sql.RAW;
	using NUMBER = oracle.sql.NUMBER;
	using CHAR = oracle.sql.CHAR;
	using Datum = oracle.sql.Datum;
	using ArrayDescriptor = oracle.sql.ArrayDescriptor;
	using StructDescriptor = oracle.sql.StructDescriptor;
	using Assert = oracle.jdbc.driver.Assert;

	/// <summary>
	/// Maps the Oracle DATE type in both directions: it turns Java values into DATE datums, turns a
	/// 7-byte internal image into a DATE, a Timestamp or raw bytes, and decodes the pickled date
	/// layout into that 7-byte image before converting it.
	/// </summary>
	[System.Serializable]
	[Implements(new string[] { "java.io.Serializable" })]
	public class OracleTypeDATE : OracleType, Serializable.__Interface
	{
		[LineNumberTable(new byte[]
		{ 159, 177, 102 })]
		public OracleTypeDATE() : base()
		{
		}

		public override int getTypeCode()
		{
			return OracleTypes_Fields.DATE;
		}

		// Null input yields null. A DATE is returned as is, a TIMESTAMP is rebuilt from its
		// Timestamp value, and anything else is handed to the DATE constructor. Any SQLException
		// raised along the way is discarded and replaced by error 59 naming the object.
		[LineNumberTable(new byte[] { 5, 130, 195, 104, 105, 104, 147, 242, 70, 226, 60, 129, 232, 71 })]
		[Throws("java.sql.SQLException")]
		public override Datum toDatum(object obj, OracleConnection oc)
		{
			DATE d = null;
			if (obj != null)
			{
				try
				{
					if (obj is DATE)
					{
						d = (DATE)obj;
					}
					else if (obj is TIMESTAMP)
					{
						d = new DATE(((TIMESTAMP)obj).timestampValue());
					}
					else
					{
						d = new DATE(obj);
					}
					return d;
				}
				catch (SQLException e)
				{
				}
				DatabaseError.throwSqlException(59, obj);

			}
			return d;
		}

		// The output code picks the result: 1 gives a DATE wrapping the bytes, 2 a Timestamp built
		// from them, and 3 the bytes themselves. A null or empty array yields null before the code
		// is checked, and any other code raises error 59.
		[LineNumberTable(new byte[] {  160, 167, 103, 130, 100, 105, 100, 105, 100,
                         130, 168 })]
		[Throws("java.sql.SQLException")]
		protected internal override object toObject(byte[] barr, int i, Map m)
		{
			if (barr == null || barr.Length == 0)
				return null;

			if (i == 1)
				return new DATE(barr);
			else if (i == 2)
				return DATE.toTimestamp(barr);
			else if (i == 3)
				return barr;

			DatabaseError.throwSqlException(59, barr);
			return null;
		}

		internal const long serialVersionUID = -5858803341118747965L;

		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:34_PST_2008";
		[IKVM.Attributes.ModifiersAttribute(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_;

		[LineNumberTable(new byte[] {  160, 71, 214, 110, 130, 147, 194, 140, 135, 194, 
                162, 255, 1, 69, 133, 135, 194, 103, 199, 167, 104, 146, 144, 228, 
                69, 108, 215, 107, 180, 104, 104, 107, 107, 139, 135 })]
		[Throws("java.sql.SQLException")]
		protected internal override object unpickle80rec(UnpickleContext uc, int i1, int i2, Map m)
		{
			// The pickle format decides how nullness is found. Format 1 tests the null flag at
			// nullOffset and then jumps to this attribute's LDS offset. Format 2 reads a one-byte
			// flag whose low bit marks null. Format 3 is a bare image, and any other format raises
			// error 1.
			switch (i1)
			{
			case 1:
				if (uc.isNull(this.nullOffset))
					return null;
				//  datum with reference semantics
				uc.skipTo(uc.ldsOffsets[this.ldsOffset]);
				break;

			case 2:
				if ((((byte)uc.readByte()) & 0x01) == 0x01)
				{
					// A null value still occupies the 8-byte date slot, so the slot is skipped to
					// leave the context at the next value.
					uc.skipBytes(8);
					return null;
				}
				break;

			case 3:
				//  raw byte array
				// handled below
				break;

			default:
				DatabaseError.throwSqlException(1, "format=" + i1);
				break;
			}

			/* Output type 9 yields no value.  Otherwise,
      * convert the pickled date format to the standard 7-byte internal
      * format, and then synthesize the appropriate Java type.
      */
			if (i2 == 9)
			{
				// Output type 9 wants no value, but the 8 bytes are still consumed so the context
				// stays in step.
				uc.skipBytes(8);
				return null;
			}

			byte[] image = uc.image();
			int offset = uc.absoluteOffset();

			// endianness of pickle format happens to match the server's
			int first = uc.bigEndian ? ((((sbyte)image[offset]) << 8) + image[offset + 1]) : ((((sbyte)image[offset + 1]) << 8) + image[offset]);

			// The first two bytes hold a signed year in the context's byte order, which is split
			// into a century byte and a year-of-century byte, each offset by 100. For 2024,
			// barr[0] = 20 + 100 = 120 and barr[1] = 24 + 100 = 124. For -250, barr[0] = 100 - 2 =
			// 98 and barr[1] = 100 - 50 = 50.
			byte[] barr = new byte[7];

			if (first < 0)
			{
				// (years before 4713) = 100*(100 - (centuries before 4713))
				// i.e., years before 4713 are always multiple of 100
				barr[0] = (byte)(100 - (-first / 100));
				// (years before XX13) = 100 - (years after 00%)
				barr[1] = (byte)(100 - ((-first) % 100));
			}
			else
			{
				// (years after 4713) = 100*(94 + centuries after 4713)
				// i.e., years after 4713 are always multiple of 100
				barr[0] = (byte)((first) / 100 + 100);
				// (years after XX13) = 100 - (years before 00%)
				barr[1] = (byte)(((first) % 100) + 100);
			}
			// month
			barr[2] = (byte)(image[offset + 2]);
			// day
			barr[3] = (byte)(image[offset + 3]);
			// internal byte[] mandates 1-based indexing
			barr[4] = (byte)(image[offset + 4] + 1);
			// Minute and second, like the hour, arrive zero-based and are stored one higher, so
			// hour 0 becomes 1 and hour 23 becomes 24.
			barr[5] = (byte)(image[offset + 5] + 1);
			barr[6] = (byte)(image[offset + 6] + 1);

			// The pickled date spans 8 bytes from the absolute offset, one more than the 7 read.
			// The context moves past all of them before toObject converts the image to the
			// requested output type.
			uc.skipBytes(8);

			return toObject(barr, i2, m);
		}

		[LineNumberTable(new byte[] {  159, 182, 103 })]
		public OracleTypeDATE(int i) : base(i)
		{
		}

		// l is a 1-based start index and i a maximum count, with -1 meaning all remaining entries.
		// For 5 entries with l = 2, i = -1 gives 4 datums from indexes 1 to 4, and i = 3 gives 3.
		// Each char[] becomes a String and goes through toDatum. Other object arrays use the base
		// conversion, and anything else raises error 59.
		[LineNumberTable(new byte[] {  42, 130, 134, 139, 103, 188, 135, 102, 55, 198, 
                136, 174, 232, 70 })]
		[Throws("java.sql.SQLException")]
		public override Datum[] toDatumArray(object obj, OracleConnection oc, long l, int i)
		{
			Datum[] ad = null;
			if (obj != null)
			{
				if (obj is char[][])
				{

					char[][] ac = (char[][])obj;
					int j = (i == -1) ? (int)((ac.Length - l) + 1) : (int)java.lang.Math.min((ac.Length - l) + 1, i);
					ad = new Datum[j];
					for (int k = 0; k < j; k++)
						ad[k] = toDatum(java.lang.String.newhelper(ac[(int)l + k - 1]), oc);

				}
				else if (obj is Object[])
				{
					return base.toDatumArray(obj, oc, l, i);
				}
				else
				{
					DatabaseError.throwSqlException(59, obj);
				}
			}
			return ad;
		}

		[LineNumberTable(new byte[] {  92, 136, 111, 239, 69 })]
		public override int getSizeLDS(byte[] barr)
		{
			// A sizeForLds of 0 marks the cache as empty. Size and alignment are filled together,
			// so either getter primes the other and later calls skip the lookup.
			if (this.sizeForLds == 0)
			{
				this.sizeForLds = (sbyte)Util.fdoGetSize(barr, 11);
				this.alignForLds = (sbyte)Util.fdoGetAlign(barr, 11);
			}
			return this.sizeForLds;
		}

		[LineNumberTable(new byte[] {  109, 136, 111, 239, 69 })]
		public override int getAlignLDS(byte[] barr)
		{
			// Same lazy fill as getSizeLDS, keyed on sizeForLds, so alignment is never looked up
			// on its own.
			if (this.sizeForLds == 0)
			{
				this.sizeForLds = (sbyte)Util.fdoGetSize(barr, 11);
				this.alignForLds = (sbyte)Util.fdoGetAlign(barr, 11);
			}
			return this.alignForLds;
		}

		[Throws("java.io.IOException")]
		private void writeObject(ObjectOutputStream s)
		{
		}

		[Throws("java.io.IOException", "java.lang.ClassNotFoundException")]
		private void readObject(ObjectInputStream s)
		{
		}
	}
}
