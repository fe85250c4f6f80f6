/*
 * Describes a binary attribute of a database object type and converts values between Java objects,
 * RAW datums and pickled bytes. parseTDSrec takes the maximum byte length from the type descriptor
 * record. toDatum and toDatumArray build RAW datums from objects and char arrays. pickle81 checks
 * that limit and writes a length-prefixed value, and unpickle80rec decodes stored bytes into a RAW
 * or a byte array through toObject. Only the length is serialized.
 */
using System;
using System.Runtime.CompilerServices;
using ikvm.@internal;
using ikvm.runtime;
using IKVM.Attributes;
using java.io;
using java.sql;
using java.util;
using oracle.jdbc.driver;
using oracle.sql;

namespace oracle.jdbc.oracore
{
	[Implements(new string[] { "java.io.Serializable" })]
	[System.Serializable]
	public class OracleTypeRAW : OracleType, java.io.Serializable.__Interface
	{
		internal const long serialVersionUID = -6083664758336974576L;

		// Maximum byte count that pickle81 allows for a value.
		internal int length;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:34_PST_2008";

		[ModifiersAttribute(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_;

		public virtual int getLength()
		{
			return length;
		}

		[LineNumberTable(new byte[]
		{
			159,
			178,
			230,
			69
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public OracleTypeRAW()
		{
		}

		[LineNumberTable(new byte[]
		{
			94,
			199,
			108
		}), MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public override void parseTDSrec(TDSReader tdsr)
		{
			base.parseTDSrec(tdsr);
			// The length is read after the base record fields.
			length = tdsr.readShort();
		}

		[LineNumberTable(new byte[]
		{
			14,
			130,
			195,
			104,
			137,
			242,
			70,
			226,
			60,
			129,
			232,
			69
		}), MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public override oracle.sql.Datum toDatum(global::System.Object obj, oracle.jdbc.@internal.OracleConnection oc)
		{
			// null gives null and a RAW passes through unchanged. Other objects go to the RAW
			// constructor, and an SQLException from it is reported as error 59 naming the object.
			oracle.sql.RAW raw = null;
			if (obj != null)
			{
				try
				{
					raw = (obj is oracle.sql.RAW) ? ((oracle.sql.RAW)obj) : new oracle.sql.RAW(obj);
				}
				catch (SQLException)
				{
					DatabaseError.throwSqlException(59, obj);
				}
			}
			return raw;
		}

		[LineNumberTable(new byte[]
		{
			160,
			158,
			103,
			130,
			214,
			233,
			69,
			162,
			200
		}), MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		protected internal override global::System.Object toObject(byte[] barr, int type, java.util.Map m)
		{
			// type 1 wraps the bytes in a RAW; types 2 and 3 return the same array; any other type
			// raises error 59.
			if (barr == null || barr.Length == 0)
			{
				return null;
			}
			switch (type)
			{
			case 1:
				return new oracle.sql.RAW(barr);
			case 2:
			case 3:
				return barr;
			default:
				DatabaseError.throwSqlException(59, barr);
				return null;
			}
		}

		[LineNumberTable(new byte[]
		{
			159,
			187,
			231,
			69
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public OracleTypeRAW(int i)
			: base(i)
		{
		}

		[LineNumberTable(new byte[]
		{
			47,
			130,
			134,
			139,
			103,
			188,
			135,
			102,
			55,
			198,
			136,
			174,
			200
		}), MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public override oracle.sql.Datum[] toDatumArray(global::System.Object obj, oracle.jdbc.@internal.OracleConnection oc, long start, int arrLen)
		{
			oracle.sql.Datum[] arrDat = null;
			if (obj != null)
			{
				// char[][] is tested first because it is also an object[]. Each row becomes a
				// string passed through toDatum, using the same 1-based start and arrLen rule as
				// the CHAR type. A non-array object raises error 59.
				if (obj is char[][])
				{
					char[][] arr = (char[][])obj;
					int size = (int)((arrLen == -1) ? arr.Length - start + 1 : global::System.Math.Min(arr.Length - start + 1, arrLen));
					arrDat = new oracle.sql.Datum[size];
					for (int i = 0; i < size; i++)
					{
						arrDat[i] = toDatum(new string(arr[start + i - 1]), oc);
					}
				}
				else
				{
					if (obj is global::System.Object[])
					{
						return base.toDatumArray(obj, oc, start, arrLen);
					}
					DatabaseError.throwSqlException(59, obj);
				}
			}
			return arrDat;
		}

		public override int getTypeCode()
		{
			// -2 is the value of java.sql.Types.BINARY.
			return -2;
		}

		[LineNumberTable(new byte[]
		{
			118,
			217,
			110,
			130,
			147,
			133,
			135,
			162,
			134,
			135,
			134,
			173,
			145,
			134,
			194,
			210,
			133,
			134,
			194,
			210,
			255,
			1,
			69
		}), MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		protected internal override global::System.Object unpickle80rec(UnpickleContext uc, int format1, int format2, java.util.Map m)
		{
			// Layout 1 uses a null indicator and a jump to the attribute's slot, and format2 9
			// skips 4 bytes. markAndSkip and reset bracket the out-of-line read. Layout 2 skips
			// the length-prefixed value when its flag byte's low bit is set or format2 is 9.
			// Layout 3 checks only format2 9.
			switch (format1)
			{
			case 1:
				if (uc.isNull(nullOffset))
				{
					return null;
				}
				uc.skipTo(uc.ldsOffsets[ldsOffset]);
				if (format2 == 9)
				{
					uc.skipBytes(4);
					return null;
				}
				uc.markAndSkip();
				byte[] barr = uc.readLengthBytes();
				uc.reset();
				return toObject(barr, format2, m);
			case 2:
				if (((((sbyte)uc.readByte()) & 1) == 1) || format2 == 9)
				{
					uc.skipLengthBytes();
					return null;
				}
				return toObject(uc.readLengthBytes(), format2, m);
			case 3:
				if (format2 == 9)
				{
					uc.skipLengthBytes();
					return null;
				}
				return toObject(uc.readLengthBytes(), format2, m);
			default:
				DatabaseError.throwSqlException(1, new java.lang.StringBuffer().append("format=").append(format1).toString());
				return null;
			}
		}

		[LineNumberTable(new byte[]
		{
			160,
			135,
			111,
			136,
			142,
			143
		}), MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		protected internal override int pickle81(PickleContext pc, oracle.sql.Datum d)
		{
			// A value longer than length raises error 72 naming this type. The return value is the
			// byte count of the length prefix plus the data.
			if (d.getLength() > (long)length)
			{
				DatabaseError.throwSqlException(72, this);
			}
			int numBytesWritten = pc.writeLength((int)d.getLength());
			numBytesWritten += pc.writeData(d.shareBytes());
			return numBytesWritten;
		}

		[LineNumberTable(new byte[]
		{
			160,
			190,
			108
		}), MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.io.IOException" })]
		private void writeObject(ObjectOutputStream os)
		{
			// Only length is serialized, and readObject restores it in the same order.
			os.writeInt(length);
		}

		[LineNumberTable(new byte[]
		{
			160,
			200,
			108
		}), MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.io.IOException", "java.lang.ClassNotFoundException" })]
		private void readObject(ObjectInputStream os)
		{
			length = os.readInt();
		}
	}
}
