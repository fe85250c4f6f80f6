/*
 * Gathers static helpers for the object-type layer: Java serialization of objects to and from byte
 * arrays, big-endian reads of shorts and longs from streams, byte-level stream reads, writes and
 * skips, and decoding of entries in a flat type descriptor. Stream helpers turn any IOException
 * into an SQLException through DatabaseError, so callers see only SQL errors. Descriptor lookups
 * depend on the entry count stored at index 5, and alignment rounding depends on the shift table
 * built in the static constructor.
 */
namespace oracle.jdbc.oracore
{
	using IKVM.Attributes;
	using System;
	using oracle.jdbc.driver;

	public class Util : global::java.lang.Object
	{
		[LineNumberTable(new byte[] {12, 136, 103, 38, 166})]
		public static int[] toJavaUnsignedBytes(byte[] barr)
		{
			int[] var_1 = new int[System.Convert.ToInt32(barr.Length)];
			for (int i = 0; i < System.Convert.ToInt32(barr.Length); i += 1)
			{
				// C# bytes are unsigned, so each result lies in 0 to 255.
				var_1[System.Convert.ToInt32(i)] = barr[System.Convert.ToInt32(i)];
			}
			return var_1;
		}

		[LineNumberTable(new byte[] {160, 123, 99, 130, 102, 135, 103, 134})]
		[Throws(new string[] {"java.io.IOException"})]
		public static byte[] serializeObject(object obj)
		{
			byte[] var_2;
			// A null object yields a null array rather than a serialized null.
			if (!(System.Convert.ToBoolean(obj != null)))
			{
				var_2 = null;
			}
			else
			{
				global::java.io.ByteArrayOutputStream baos = new global::java.io.ByteArrayOutputStream();
				global::java.io.ObjectOutputStream oos = new global::java.io.ObjectOutputStream((global::java.io.OutputStream)baos);
				oos.writeObject(obj);
				oos.flush();
				var_2 = baos.toByteArray();
			}
			return var_2;
		}

		[LineNumberTable(new byte[] {81, 199, 136, 191, 25, 129, 166})]
		[Throws(new string[] {"java.sql.SQLException"})]
		internal static long readLong(global::java.io.InputStream infile)
		{
			byte[] a = new byte[4];
			try
			{
				infile.read(a);
				// Combines four bytes most significant first, e.g. {0, 0, 1, 2} gives (1 << 8) + 2
				// = 258.
				return System.Convert.ToInt64((((a[0] << 8) + a[1] << 8) + a[2] << 8) + a[3]);
			}
			catch (global::java.io.IOException l)
			{
				DatabaseError.throwSqlException(l);
				// Not reached after throwSqlException throws; it only satisfies the compiler.
				return 0L;
			}
		}

		[LineNumberTable(new byte[] {160, 138, 99, 130, 135})]
		[Throws(new string[] {"java.io.IOException", "java.lang.ClassNotFoundException"})]
		public static object deserializeObject(byte[] barr)
		{
			object var_2;
			// A null array yields null without opening a stream.
			if (!(System.Convert.ToBoolean(barr != null)))
			{
				var_2 = null;
			}
			else
			{
				global::java.io.ByteArrayInputStream bais = new global::java.io.ByteArrayInputStream(barr);
				global::java.io.ObjectInputStream ois = new global::java.io.ObjectInputStream((global::java.io.InputStream)bais);
				object var_3 = ois.readObject();
				var_2 = var_3;
			}
			return var_2;
		}

		[LineNumberTable(new byte[] {160, 150, 111})]
		public static void printByteArray(byte[] barr)
		{
			// Prints a fixed message and ignores the array contents.
			global::java.lang.System.@out.println("DONT CALL THIS -- oracle.jdbc.oracore.Util.printByteArray");
		}

		[LineNumberTable(new byte[] {160, 71, 169})]
		internal static byte fdoGetSize(byte[] flatdesc, int relative_offset)
		{
			// Takes bits 3 to 7 of the entry; for an entry of 43 (binary 101011) the size is 5.
			byte result = (byte)(((sbyte)fdoGetEntry(flatdesc, relative_offset) >> 3 & 31));
			return result;
		}

		[LineNumberTable(new byte[] {160, 82, 169})]
		internal static byte fdoGetAlign(byte[] flatdesc, int relative_offset)
		{
			// Keeps the low three bits; the same entry of 43 gives an alignment of 3.
			byte result = (byte)((sbyte)fdoGetEntry(flatdesc, relative_offset) & 7);
			return result;
		}

		public static short getUnsignedByte(byte b)
		{
			return (short)((sbyte)b & 255);
		}

		[LineNumberTable(new byte[] {160, 95, 136})]
		internal static int ldsRound(int offset, int align)
		{
			// Looks up a shift for the alignment code; codes missing from the table give shift 0.
			int shift = ldsRoundTable[align];
			// Drops the low bits and adds one step, e.g. offset 5 with align 3 uses shift 2: (5 >>
			// 2) + 1 = 2, then 2 << 2 = 8; an offset of 8 likewise becomes 12.
			return (offset >> shift) + 1 << shift;
		}

		[LineNumberTable(new byte[] {160, 105, 105, 136})]
		private static byte fdoGetEntry(byte[] flatdesc, int relative_offset)
		{
			// Byte 5 holds the count of table-of-contents bytes that follow the six header bytes,
			// so entries start after them.
			int toc_ct = getUnsignedByte(flatdesc[5]);
			byte entry = flatdesc[6 + toc_ct + relative_offset];
			return entry;
		}

		[LineNumberTable(new byte[] {159, 133, 164, 105, 254, 70, 226, 61, 129, 134})]
		[Throws(new string[] {"java.sql.SQLException"})]
		internal static void checkNextByte(global::java.io.InputStream infile, byte expected_byte)
		{
			try
			{
				if (infile.read() != (sbyte)expected_byte)
				{
					// A differing byte raises error 47 tagged with the parser name "parseTDS".
					DatabaseError.throwSqlException(47, (object)"parseTDS");
				}
			}
			catch (global::java.io.IOException t)
			{
				DatabaseError.throwSqlException(t);
			}
		}

		[LineNumberTable(new byte[] {25, 199, 136, 132, 135, 138, 253, 70, 226, 61, 130, 167})]
		[Throws(new string[] {"java.sql.SQLException"})]
		internal static byte[] readBytes(global::java.io.InputStream infile, int length)
		{
			byte[] buffer = new byte[length];
			try
			{
				// A single read call is made; a short read returns a trimmed copy of just the
				// bytes received.
				int bytes_read = infile.read(buffer);
				if (bytes_read != length)
				{
					byte[] string_bytes = new byte[bytes_read];
					global::System.Array.Copy(buffer, 0, string_bytes, 0, bytes_read);
					return string_bytes;
				}
			}
			catch (global::java.io.IOException t)
			{
				DatabaseError.throwSqlException(t);
			}
			return buffer;
		}

		[LineNumberTable(new byte[] {56, 249, 69, 226, 61, 129, 134})]
		[Throws(new string[] {"java.sql.SQLException"})]
		internal static void writeBytes(global::java.io.OutputStream outfile, byte[] buffer)
		{
			try
			{
				outfile.write(buffer);
			}
			catch (global::java.io.IOException t)
			{
				DatabaseError.throwSqlException(t);
			}
		}

		[LineNumberTable(new byte[] {71, 251, 69, 226, 61, 129, 134})]
		[Throws(new string[] {"java.sql.SQLException"})]
		internal static void skipBytes(global::java.io.InputStream infile, int length)
		{
			try
			{
				infile.skip((long)length);
			}
			catch (global::java.io.IOException t)
			{
				DatabaseError.throwSqlException(t);
			}
		}

		[LineNumberTable(new byte[] {100, 199, 136, 159, 5, 129, 166})]
		[Throws(new string[] {"java.sql.SQLException"})]
		internal static short readShort(global::java.io.InputStream infile)
		{
			byte[] a = new byte[2];
			try
			{
				infile.read(a);
				// Combines two bytes most significant first, e.g. {1, 2} gives 258.
				return (short)((a[0] << 8) + a[1]);
			}
			catch (global::java.io.IOException l)
			{
				DatabaseError.throwSqlException(l);
				return 0;
			}
		}

		[LineNumberTable(new byte[] {120, 157, 129, 166})]
		[Throws(new string[] {"java.sql.SQLException"})]
		internal static byte readByte(global::java.io.InputStream infile)
		{
			int value;
			try
			{
				value = infile.read();
			}
			catch (global::java.io.IOException t)
			{
				DatabaseError.throwSqlException(t);
				return 0;
			}
			// The int from read() is narrowed to a byte, keeping its low eight bits.
			return (byte)value;
		}

		[LineNumberTable(new byte[] {160, 111, 255, 17, 126})]
		static Util()
		{
			// Indexed by alignment code: code 1 gives shift 1, code 3 gives shift 2, code 7 gives
			// shift 3, and every other index gives 0.
			ldsRoundTable = new int[] {0, 1, 0, 2, 0, 0, 0, 3, 0};
			_Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		}

		static int[] ldsRoundTable;

		private static string _Copyright_2004_Oracle_All_Rights_Reserved_;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:34_PST_2008";

		public const bool PRIVATE_TRACE = false;

		public const bool TRACE = false;

		[LineNumberTable(27)]
		public Util()
		{
		}
	}
}
