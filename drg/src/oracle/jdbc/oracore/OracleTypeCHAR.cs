/*
 * Describes a character attribute of a database object type and converts values between Java
 * objects, CHAR datums and pickled bytes. parseTDSrec reads the attribute's length, form,
 * semantics flag and charset from a type descriptor record. For an NCHAR form, it also switches
 * the pickle character set to the connection's NCHAR set. toDatum and toDatumArray wrap Java
 * values and arrays as CHAR datums in that set. pickle81 re-encodes and length-checks a datum
 * before writing it, and unpickle80rec reads bytes back and hands them to toObject. Serialization
 * writes the numeric state and rebuilds the CharacterSet on read.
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
	public class OracleTypeCHAR : OracleType, java.io.Serializable.__Interface
	{
		internal const long serialVersionUID = -6899444518695804629L;

		// Charset form taken from the descriptor with its high bit removed. Forms 1 and 2 decode
		// with pickleCharacterSet in toObject, forms 3 to 5 decode with no character set, and form
		// 2 marks NCHAR.
		internal int form;

		internal int charset;

		// Upper limit enforced by pickle81. It is compared with the character count when
		// characterSemantic is set and the form is not 2, and with dbc.getLength() otherwise.
		internal int length;

		// Holds only the 128 bit of the form byte, so its value is 0 or 128.
		internal int characterSemantic;

		// Not serialized, so it stays null after deserialization until setConnection is called.
		[NonSerialized]
		private oracle.jdbc.@internal.OracleConnection connection;

		// Character set id used for pickling, or -1 when the connection lookup failed. getDbCHAR
		// compares incoming CHAR values against it.
		private short pickleCharaterSetId;

		[NonSerialized]
		private oracle.sql.CharacterSet pickleCharacterSet;

		// Zero means the NCHAR set has not been resolved yet. readObject uses a nonzero value to
		// choose the NCHAR set.
		private short pickleNcharCharacterSet;

		// These values are the same numbers 1 to 5 that toObject switches on for form.
		internal const int SQLCS_IMPLICIT = 1;

		internal const int SQLCS_NCHAR = 2;

		internal const int SQLCS_EXPLICIT = 3;

		internal const int SQLCS_FLEXIBLE = 4;

		internal const int SQLCS_LIT_NULL = 5;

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
			60,
			201,
			103,
			103,
			103,
			103,
			103,
			103,
			199,
			252,
			87,
			226,
			43,
			225,
			84,
			167,
			113
		}), MethodImpl(MethodImplOptions.NoInlining)]
		protected internal OracleTypeCHAR(oracle.jdbc.@internal.OracleConnection oc, int i)
			: base(i)
		{
			// oc is dereferenced below, so a null connection fails here instead of reaching the -1
			// fallback.
			form = 0;
			charset = 0;
			length = 0;
			connection = oc;
			pickleCharaterSetId = 0;
			pickleNcharCharacterSet = 0;
			pickleCharacterSet = null;
			try
			{
				pickleCharaterSetId = connection.getStructAttrCsId();
			}
			catch (SQLException)
			{
				pickleCharaterSetId = -1;
			}
			pickleCharacterSet = oracle.sql.CharacterSet.make((int)pickleCharaterSetId);
		}

		[LineNumberTable(new byte[]
		{
			160,
			121,
			231,
			69,
			108,
			109,
			114,
			111,
			247,
			70,
			226,
			60,
			129,
			204,
			113,
			225,
			72,
			252,
			87,
			226,
			43,
			225,
			84,
			171,
			108,
			113
		}), MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public override void parseTDSrec(TDSReader tdsr)
		{
			base.parseTDSrec(tdsr);
			try
			{
				// The fields are read in wire order: length, form byte, then charset.
				length = tdsr.readShort();
				// The sbyte cast sign-extends the byte. For example, byte 0x82 becomes -126;
				// masking with 128 gives 128 (character semantics) and masking with 127 gives 2
				// (NCHAR).
				form = (sbyte)tdsr.readByte();
				characterSemantic = (form & 128);
				form &= 127;
				charset = tdsr.readShort();
			}
			catch (SQLException)
			{
				// Read failures are rethrown as driver error 47 tagged "parseTDS".
				DatabaseError.throwSqlException(47, (object)"parseTDS");
			}
			if (form == 2)
			{
				// The NCHAR set is resolved only the first time an NCHAR record is parsed by this
				// instance. The fallback id 2000 is used if the lookup throws. The main id is
				// overwritten so that getDbCHAR compares against the NCHAR id.
				if (pickleNcharCharacterSet == 0)
				{
					try
					{
						pickleNcharCharacterSet = connection.getStructAttrNCsId();
					}
					catch (SQLException)
					{
						pickleNcharCharacterSet = 2000;
					}
					pickleCharaterSetId = pickleNcharCharacterSet;
					pickleCharacterSet = oracle.sql.CharacterSet.make((int)pickleCharaterSetId);
				}
			}
		}

		[LineNumberTable(new byte[]
		{
			161,
			182,
			130,
			134,
			139,
			103,
			188,
			135,
			105,
			63,
			1,
			198,
			139,
			104,
			190,
			135,
			105,
			63,
			7,
			198,
			139,
			104,
			190,
			199,
			105,
			63,
			7,
			230,
			69,
			139,
			104,
			190,
			135,
			105,
			63,
			7,
			198,
			139,
			104,
			190,
			135,
			105,
			63,
			7,
			198,
			139,
			104,
			190,
			135,
			105,
			63,
			7,
			198,
			139,
			104,
			190,
			135,
			102,
			63,
			7,
			230,
			70,
			232,
			69
		}), MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		private oracle.sql.Datum[] cArrayToDatumArray(global::System.Object obj, oracle.jdbc.@internal.OracleConnection oc, long start, int arrLen)
		{
			// start is 1-based. An arrLen of -1 takes every element from start to the end; any
			// other value is capped at the remaining count. A null obj returns null, and each
			// element becomes a CHAR in pickleCharacterSet.
			oracle.sql.Datum[] arrDat = null;
			if (obj != null)
			{
				if (obj is char[][])
				{
					char[][] arr = (char[][])obj;
					// Example: a 5-element array with start 2 gives size 4 (elements 1 to 4) when
					// arrLen is -1, and size min(4, 2) = 2 when arrLen is 2.
					int size = (int)((arrLen == -1) ? arr.Length - start + 1 : global::System.Math.Min(arr.Length - start + 1, arrLen));
					arrDat = new oracle.sql.Datum[size];
					for (int i = 0; i < size; i++)
					{
						arrDat[i] = new oracle.sql.CHAR(new string(arr[start + i - 1]), pickleCharacterSet);
					}
				}
				else if (obj is bool[])
				{
					bool[] arr2 = (bool[])obj;
					int size2 = (int)((arrLen == -1) ? arr2.Length - start + 1 : global::System.Math.Min(arr2.Length - start + 1, arrLen));
					arrDat = new oracle.sql.Datum[size2];
					for (int j = 0; j < size2; j++)
					{
						arrDat[j] = new oracle.sql.CHAR(new java.lang.Boolean(arr2[start + j - 1]), pickleCharacterSet);
					}
				}
				else if (obj is short[])
				{
					short[] arr3 = (short[])obj;
					int size3 = (int)((arrLen == -1) ? arr3.Length - start + 1 : global::System.Math.Min(arr3.Length - start + 1, arrLen));
					arrDat = new oracle.sql.Datum[size3];
					for (int k = 0; k < size3; k++)
					{
						// Short values are boxed as java.lang.Integer before being converted to
						// CHAR.
						arrDat[k] = new oracle.sql.CHAR(new java.lang.Integer(arr3[start + k - 1]), pickleCharacterSet);
					}
				}
				else if (obj is int[])
				{
					int[] arr4 = (int[])obj;
					int size4 = (int)((arrLen == -1) ? arr4.Length - start + 1 : global::System.Math.Min(arr4.Length - start + 1, arrLen));
					arrDat = new oracle.sql.Datum[size4];
					for (int l = 0; l < size4; l++)
					{
						arrDat[l] = new oracle.sql.CHAR(new java.lang.Integer(arr4[start + l - 1]), pickleCharacterSet);
					}
				}
				else if (obj is long[])
				{
					long[] arr5 = (long[])obj;
					int size5 = (int)((arrLen == -1) ? arr5.Length - start + 1 : global::System.Math.Min(arr5.Length - start + 1, arrLen));
					arrDat = new oracle.sql.Datum[size5];
					for (int m = 0; m < size5; m++)
					{
						arrDat[m] = new oracle.sql.CHAR(new java.lang.Long(arr5[start + m - 1]), pickleCharacterSet);
					}
				}
				else if (obj is float[])
				{
					float[] arr6 = (float[])obj;
					int size6;
					if (arrLen == -1)
					{
						size6 = (int)(arr6.Length - start + 1);
					}
					else
					{
						size6 = (int)global::System.Math.Min(arr6.Length - start + 1, arrLen);
					}
					int size7 = size6;
					arrDat = new oracle.sql.Datum[size7];
					for (int n = 0; n < size7; n++)
					{
						arrDat[n] = new oracle.sql.CHAR(new java.lang.Float(arr6[start + n - 1]), pickleCharacterSet);
					}
				}
				else if (obj is double[])
				{
					double[] arr7 = (double[])obj;
					int size8 = (int)((arrLen == -1) ? arr7.Length - start + 1 : global::System.Math.Min(arr7.Length - start + 1, arrLen));
					arrDat = new oracle.sql.Datum[size8];
					for (int p = 0; p < size8; p++)
					{
						arrDat[p] = new oracle.sql.CHAR(new java.lang.Double(arr7[start + p - 1]), pickleCharacterSet);
					}
				}
				else
				{
					// Any other array or object type raises error 59.
					DatabaseError.throwSqlException(59, obj);
				}
			}
			return arrDat;
		}

		[LineNumberTable(new byte[]
		{
			161,
			58,
			103,
			194,
			130,
			255,
			4,
			72,
			146,
			226,
			71,
			232,
			69,
			100,
			98,
			100,
			105,
			100,
			130,
			168
		}), MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		protected internal override global::System.Object toObject(byte[] barr, int type, java.util.Map m)
		{
			// Null or empty bytes give null for every requested type.
			if (barr != null && barr.Length != 0)
			{
				oracle.sql.CHAR ch = null;
				switch (form)
				{
				case 1:
				case 2:
					ch = new oracle.sql.CHAR(barr, pickleCharacterSet);
					break;
				case 3:
				case 4:
				case 5:
					// Forms 3 to 5 are built with a null character set rather than the pickle set.
					ch = new oracle.sql.CHAR(barr, (oracle.sql.CharacterSet)null);
					break;
				}
				// type 1 returns the CHAR, type 2 its string value, type 3 the raw bytes
				// unchanged, and any other type raises error 59.
				if (type != 1)
				{
					if (type == 2)
					{
						return ch.stringValue();
					}
					if (type == 3)
					{
						return barr;
					}
					DatabaseError.throwSqlException(59, barr);
					return null;
				}
				return ch;
			}
			return null;
		}

		[LineNumberTable(new byte[]
		{
			161,
			111,
			103,
			130,
			147,
			228,
			70,
			255,
			3,
			88,
			226,
			42,
			225,
			85,
			226,
			70
		}), MethodImpl(MethodImplOptions.NoInlining)]
		private oracle.sql.CHAR getDbCHAR(oracle.sql.Datum d)
		{
			// d must be a CHAR, because the cast throws otherwise. A value already in the pickle
			// set is reused as is. Any other value is re-encoded through its string into the
			// pickle set, and the original is kept if that conversion throws.
			oracle.sql.CHAR ochar = (oracle.sql.CHAR)d;
			oracle.sql.CHAR result;
			if (ochar.getCharacterSet().getOracleId() == pickleCharaterSetId)
			{
				result = ochar;
			}
			else
			{
				try
				{
					result = new oracle.sql.CHAR(ochar.toString(), pickleCharacterSet);
				}
				catch (SQLException)
				{
					result = ochar;
				}
			}
			return result;
		}

		[LineNumberTable(new byte[]
		{
			5,
			102
		}), MethodImpl(MethodImplOptions.NoInlining)]
		protected internal OracleTypeCHAR()
		{
		}

		[LineNumberTable(new byte[]
		{
			16,
			200,
			103,
			103,
			103,
			103,
			103,
			103,
			199,
			252,
			87,
			226,
			43,
			225,
			84,
			167,
			113
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public OracleTypeCHAR(oracle.jdbc.@internal.OracleConnection oc)
		{
			form = 0;
			charset = 0;
			length = 0;
			connection = oc;
			pickleCharaterSetId = 0;
			pickleNcharCharacterSet = 0;
			pickleCharacterSet = null;
			try
			{
				pickleCharaterSetId = connection.getStructAttrCsId();
			}
			catch (SQLException)
			{
				pickleCharaterSetId = -1;
			}
			pickleCharacterSet = oracle.sql.CharacterSet.make((int)pickleCharaterSetId);
		}

		[LineNumberTable(new byte[]
		{
			126,
			99,
			130,
			255,
			3,
			69
		}), MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public override oracle.sql.Datum toDatum(global::System.Object obj, oracle.jdbc.@internal.OracleConnection oc)
		{
			// A CHAR passes through in whatever set it already has, and getDbCHAR converts it at
			// pickle time. Any other object is wrapped as a CHAR in the pickle set.
			if (obj == null)
			{
				return null;
			}
			oracle.sql.CHAR ch;
			if (obj is oracle.sql.CHAR)
			{
				ch = (oracle.sql.CHAR)obj;
			}
			else
			{
				ch = new oracle.sql.CHAR(obj, pickleCharacterSet);
			}
			oracle.sql.CHAR result = ch;
			return result;
		}

		[LineNumberTable(new byte[]
		{
			160,
			94,
			130,
			131,
			112,
			142,
			172
		}), MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public override oracle.sql.Datum[] toDatumArray(global::System.Object obj, oracle.jdbc.@internal.OracleConnection oc, long start, int arrLen)
		{
			oracle.sql.Datum[] arrDat = null;
			if (obj != null)
			{
				// char[][] is also an object[] through array covariance, so it is excluded here to
				// reach cArrayToDatumArray. Other object arrays go to the base conversion.
				if (obj is global::System.Object[] && !(obj is char[][]))
				{
					return base.toDatumArray(obj, oc, start, arrLen);
				}
				arrDat = cArrayToDatumArray(obj, oc, start, arrLen);
			}
			return arrDat;
		}

		[LineNumberTable(new byte[]
		{
			160,
			192,
			249,
			69,
			110,
			130,
			147,
			133,
			135,
			194,
			135,
			133,
			103,
			168,
			135,
			135,
			134,
			205,
			140,
			135,
			226,
			71,
			133,
			134,
			194,
			210,
			223,
			1
		}), MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		protected internal override global::System.Object unpickle80rec(UnpickleContext uc, int format1, int format2, java.util.Map m)
		{
			// format1 selects the record layout. Any value other than 1, 2 or 3 raises error 1
			// naming the format.
			switch (format1)
			{
			case 1:
				// In layout 1, a null indicator at nullOffset short-circuits. Otherwise the reader
				// jumps to this attribute's slot in ldsOffsets, and format2 9 skips the 6-byte
				// slot and returns null.
				if (uc.isNull(nullOffset))
				{
					return null;
				}
				uc.skipTo(uc.ldsOffsets[ldsOffset]);
				if (format2 == 9)
				{
					uc.skipBytes(6);
					return null;
				}
				// A zero l means the data follows inline after 2 more bytes. A nonzero l is passed
				// to markAndSkip, which marks the current position and moves forward by l.
				long l = uc.readLong();
				if (l == 0)
				{
					uc.skipBytes(2);
					uc.mark();
				}
				else
				{
					uc.markAndSkip(l);
				}
				byte[] barr = uc.readLengthBytes();
				// Returns the reader to the marked position so that reading continues from the
				// slot rather than from the data that was read.
				uc.reset();
				return toObject(barr, format2, m);
			case 2:
			case 3:
				// Only layout 2 carries a flag byte; when its low bit is set the value is null and
				// 4 bytes are skipped.
				if (format1 == 2 && (((sbyte)uc.readByte()) & 1) == 1)
				{
					uc.skipBytes(4);
					return null;
				}
				if (format2 == 9)
				{
					// format2 9 skips the length-prefixed value and returns null.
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
			161,
			25,
			136,
			209,
			118,
			255,
			19,
			71,
			111,
			223,
			17
		}), MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		protected internal override int pickle81(PickleContext pc, oracle.sql.Datum d)
		{
			// The value is converted to the pickle set first, so both checks and the write use the
			// bytes actually sent. Example: with length 10 and character semantics, a 5-character
			// string passes whatever its byte size. An oversized value raises error 72 quoting the
			// string.
			oracle.sql.CHAR dbc = getDbCHAR(d);
			if (characterSemantic != 0 && form != 2)
			{
				if (dbc.getString().Length > length)
				{
					DatabaseError.throwSqlException(72, new java.lang.StringBuffer().append("\"").append(dbc.getString()).append("\"").toString());
				}
			}
			else if (dbc.getLength() > (long)length)
			{
				DatabaseError.throwSqlException(72, new java.lang.StringBuffer().append("\"").append(dbc.getString()).append("\"").toString());
			}
			return base.pickle81(pc, dbc);
		}

		[LineNumberTable(new byte[]
		{
			162,
			42,
			108,
			108,
			108,
			108,
			108,
			108
		}), MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.io.IOException" })]
		private void writeObject(ObjectOutputStream os)
		{
			// Six fields are written in a fixed order that readObject must read back identically.
			// connection and pickleCharacterSet are not written.
			os.writeInt(form);
			os.writeInt(charset);
			os.writeInt(length);
			os.writeInt(characterSemantic);
			os.writeShort((int)pickleCharaterSetId);
			os.writeShort((int)pickleNcharCharacterSet);
		}

		[LineNumberTable(new byte[]
		{
			162,
			57,
			108,
			108,
			108,
			108,
			108,
			140,
			104,
			147,
			113
		}), MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.io.IOException", "java.lang.ClassNotFoundException" })]
		private void readObject(ObjectInputStream os)
		{
			form = os.readInt();
			charset = os.readInt();
			length = os.readInt();
			characterSemantic = os.readInt();
			pickleCharaterSetId = os.readShort();
			pickleNcharCharacterSet = os.readShort();
			// A nonzero NCHAR id takes precedence over the main id when the transient CharacterSet
			// is rebuilt.
			if (pickleNcharCharacterSet != 0)
			{
				pickleCharacterSet = oracle.sql.CharacterSet.make((int)pickleNcharCharacterSet);
			}
			else
			{
				pickleCharacterSet = oracle.sql.CharacterSet.make((int)pickleCharaterSetId);
			}
		}

		[Throws(new string[] { "java.sql.SQLException" })]
		public override void setConnection(oracle.jdbc.@internal.OracleConnection oc)
		{
			// Only the connection is replaced; the charset ids and pickleCharacterSet keep their
			// current values.
			connection = oc;
		}

		[Throws(new string[] { "java.sql.SQLException" })]
		public override bool isNCHAR()
		{
			return form == 2;
		}
	}
}
