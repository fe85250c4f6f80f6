/*
 * Encodes and decodes the primitive values of a database wire protocol over the input and output
 * streams of a Communication object. Integers go through value2Buffer and buffer2Value, which
 * consult per-type flags in types.rep to choose between a compressed form and a fixed-width form,
 * and whether byte order is reversed. In the compressed form a length byte precedes only the
 * significant bytes, and on input its high bit marks a negative value. Byte strings carry a length
 * byte that either covers the whole value or, when it equals TTCC_LNG, opens a run of
 * length-prefixed chunks ended by a zero length. The tmpBuffer arrays, retLen and ignored are
 * scratch space shared across calls, so calls on one engine must not overlap. End of stream raises
 * SQL exceptions through DatabaseError, and a BreakNetException first triggers net.sendReset() and
 * is then rethrown.
 */
using IKVM.Attributes;
using IKVM.Runtime;
using java.io;
using java.lang;
using java.sql;
using java.util;
using oracle.net.ns;
using oracle.sql;
using System.Runtime.CompilerServices;


namespace oracle.jdbc.driver
{
	/// <summary>
	/// One engine wraps the streams of one Communication: every read goes through inStream and
	/// every write through outStream.
	/// </summary>
	[Modifiers(Modifiers.Super)]
	internal sealed class T4CMAREngine : Object
	{
		/// <summary>
		/// Length-byte values with special meaning: 1 to TTCC_MXL are plain lengths, TTCC_ESC is
		/// rejected by escapeSequenceNull, TTCC_LNG opens a chunked value and TTCC_ERR reads as
		/// null.
		/// </summary>
		internal const int TTCC_MXL = 252;

		internal const int TTCC_ESC = 253;

		internal const int TTCC_LNG = 254;

		internal const int TTCC_ERR = 255;

		/// <summary>
		/// Equals the chunk size marshalCLR uses, though that method writes the literal 64.
		/// </summary>
		internal const int TTCC_MXIN = 64;

		internal const byte TTCLXMULTI = 1;

		internal const byte TTCLXMCONV = 2;

		/// <summary>
		/// Flags read through types.rep[index]: bit 1 selects the compressed length-prefixed form
		/// and bit 2 reverses byte order. Index 1 is used for 2-byte values, 2 for 4-byte, 3 for
		/// 8-byte and 4 for pointers.
		/// </summary>
		internal T4CTypeRep types;

		internal Communication net;

		/// <summary>
		/// Supplies c2sNlsRatio for sizing receive buffers in unmarshalCLR(int, int[]); the
		/// constructor leaves it unset, so it must be assigned before any call reaches that method.
		/// </summary>
		internal DBConversion conv;

		internal short versionNumber;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		internal byte proSvrVer;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:39_PST_2008";

		internal bool sentCancel;

		internal const int FREE = -1;

		internal const int SEND = 1;

		internal const int RECEIVE = 2;

		/// <summary>
		/// Starts at FREE (-1); SEND and RECEIVE are its other named values.
		/// </summary>
		internal int pipeState;

		internal InputStream inStream;

		internal OutputStream outStream;

		/// <summary>
		/// Discard target for bytes that do not fit a caller's buffer; its 255 bytes cover the
		/// largest length a single length byte can announce.
		/// </summary>
		[Modifiers(Modifiers.Final)]
		internal byte[] ignored;

		/// <summary>
		/// tmpBuffer1 to tmpBuffer8 are fixed-size scratch arrays picked by byte count in
		/// buffer2Value and filled by value2Buffer; the next call that uses the same size
		/// overwrites them.
		/// </summary>
		[Modifiers(Modifiers.Final)]
		internal byte[] tmpBuffer1;

		[Modifiers(Modifiers.Final)]
		internal byte[] tmpBuffer2;

		[Modifiers(Modifiers.Final)]
		internal byte[] tmpBuffer3;

		[Modifiers(Modifiers.Final)]
		internal byte[] tmpBuffer4;

		[Modifiers(Modifiers.Final)]
		internal byte[] tmpBuffer5;

		[Modifiers(Modifiers.Final)]
		internal byte[] tmpBuffer6;

		[Modifiers(Modifiers.Final)]
		internal byte[] tmpBuffer7;

		[Modifiers(Modifiers.Final)]
		internal byte[] tmpBuffer8;

		/// <summary>
		/// One-element out parameter that unmarshalCHR and the no-argument unmarshalDALC hand to
		/// unmarshalCLR to receive the number of bytes actually copied.
		/// </summary>
		[Modifiers(Modifiers.Final)]
		internal int[] retLen;

		/// <summary>
		/// Sends the low 8 bits of val as one raw byte, with no length prefix and no type flags.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			159,
			54,
			67,
			115
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void marshalUB1(short val)
		{
			outStream.write(val & 0xFF);
		}

		/// <summary>
		/// Reinterprets the next raw byte as signed, so 0xFF comes back as -1.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			163,
			193,
			200
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal byte unmarshalSB1()
		{
			int num = (sbyte)unmarshalUB1();
			return (byte)num;
		}

		/// <summary>
		/// Reads a 2-byte-class integer and keeps its low 16 bits; a compressed -1 (length byte
		/// 0x81, then 01) yields 65535.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			164,
			44,
			233,
			75
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal int unmarshalUB2()
		{
			int num = (int)buffer2Value(1);
			return num & 0xFFFF;
		}

		/// <summary>
		/// When types.isConvNeeded() is true, the value arrives length-prefixed and is read by
		/// unmarshalCLR into an array sized by the conversion ratio, then trimmed to the count left
		/// in retLen[0]. Otherwise exactly size raw bytes are read with no prefix.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			166,
			39,
			130,
			141,
			142,
			140,
			142,
			145,
			228,
			69,
			232,
			69
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal byte[] unmarshalCHR(int size)
		{
			byte[] array;
			if (types.isConvNeeded())
			{
				array = unmarshalCLR(size, retLen);
				if (array.Length != retLen[0])
				{
					byte[] array2 = new byte[retLen[0]];
					ByteCodeHelper.arraycopy_primitive_1((System.Array)array, 0, (System.Array)array2, 0, retLen[0]);
					array = array2;
				}
			}
			else
			{
				array = getNBytes(size);
			}
			return array;
		}

		/// <summary>
		/// Uses the 4-byte entry of types.rep. The long result holds fixed-width values up to
		/// 2^32-1 as positive, while a compressed value with the sign bit set comes back negative.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			164,
			157,
			232,
			70
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal long unmarshalUB4()
		{
			long num = buffer2Value(2);
			return num;
		}

		/// <summary>
		/// Writes a pointer marker through addPtr: 1 when val is true, 0 when it is false.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			158,
			254,
			131,
			99,
			137,
			103
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void marshalO2U(bool val)
		{
			int num = (val ? 1 : 0);
			if (num == 1)
			{
				addPtr(1);
			}
			else
			{
				addPtr(0);
			}
		}

		[LineNumberTable(new byte[]
		{
			161,
			100,
			103
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void marshalSWORD(int val)
		{
			marshalSB4(val);
		}

		/// <summary>
		/// Reads a UB4 length and then a length-prefixed value. The returned array can be longer
		/// than the data, because unmarshalCLR sizes it by the conversion ratio; the real count is
		/// left in retLen[0].
		/// </summary>
		[LineNumberTable(new byte[]
		{
			168,
			124,
			103,
			139,
			133,
			143,
			227,
			69,
			204,
			231,
			99
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal byte[] unmarshalDALC()
		{
			long num = unmarshalUB4();
			// Lengths outside 0..Integer.MAX_VALUE are rejected before the int cast below.
			if (num < 0L || num > 2147483647L)
			{
				DatabaseError.throwSqlException(401);
			}
			int num2 = (int)(-1L & num);
			byte[] array;
			// A zero length reads nothing more and returns an empty array.
			if (num2 > 0)
			{
				array = unmarshalCLR(num2, retLen);
				if (array == null)
				{
					DatabaseError.throwSqlException(401);
				}
			}
			else
			{
				array = new byte[0];
			}
			return array;
		}

		[LineNumberTable(new byte[]
		{
			162,
			6,
			106
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void marshalCHR(byte[] v)
		{
			marshalCHR(v, 0, v.Length);
		}

		/// <summary>
		/// Sends each element's low 32 bits through marshalSB4, so 4294967295 goes out exactly like
		/// -1.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161,
			163,
			103,
			45,
			134
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void marshalUB4Array(long[] val)
		{
			for (int i = 0; i < val.Length; i++)
			{
				marshalSB4(((int)val[i]) & (-1));
			}
		}

		/// <summary>
		/// Truncates to 32 bits and reuses the SB4 encoding, so values above 2^31-1 go out as the
		/// bit pattern of a negative int.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161,
			61,
			107
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void marshalUB4(long unsb4)
		{
			marshalSB4((int)(unsb4 & -1));
		}

		/// <summary>
		/// Pointer markers are only 0 or 1, and they go out in whichever pointer form addPtr
		/// selects.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161,
			229,
			103
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void marshalNULLPTR()
		{
			addPtr(0);
		}

		[LineNumberTable(new byte[]
		{
			161,
			249,
			103
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void marshalPTR()
		{
			addPtr(1);
		}

		/// <summary>
		/// value2Buffer fills tmpBuffer4 and may already have written a length byte; only the
		/// returned count of significant bytes is then sent. In compressed, unreversed form, 300
		/// goes out as 02 01 2C, and zero sends just its zero length byte.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161,
			40,
			240,
			70,
			99,
			115
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void marshalSB4(int num)
		{
			int num2 = (sbyte)value2Buffer(num, tmpBuffer4, 2);
			if (num2 != 0)
			{
				outStream.write(tmpBuffer4, 0, num2);
			}
		}

		/// <summary>
		/// Same scheme as marshalSB4, using tmpBuffer8 and the 8-byte entry of types.rep.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161,
			79,
			240,
			70,
			99,
			115
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void marshalSB8(long sb8)
		{
			int num = (sbyte)value2Buffer(sb8, tmpBuffer8, 3);
			if (num != 0)
			{
				outStream.write(tmpBuffer8, 0, num);
			}
		}

		/// <summary>
		/// Writes the bytes raw with no length prefix; an empty array writes nothing.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161,
			129,
			101,
			108
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void marshalB1Array(byte[] val)
		{
			if (val.Length > 0)
			{
				outStream.write(val);
			}
		}

		/// <summary>
		/// Keeps the low 16 bits and sends them with the 2-byte encoding, so 65535 and -1 encode
		/// alike.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161,
			22,
			110
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void marshalUB2(int val)
		{
			marshalSB2((short)(val & 0xFFFF));
		}

		/// <summary>
		/// Performs one read into bArray and returns the byte count, which may be less than len;
		/// unmarshalNBytes loops on it to fill a range. End of stream raises an SQL exception.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			165,
			125,
			226,
			70,
			243,
			69,
			188,
			130,
			225,
			69,
			107,
			231,
			72
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal int getNBytes(byte[] bArray, int offset, int len)
		{
			int num;
			try
			{
				if ((num = inStream.read(bArray, offset, len)) < 0)
				{
					DatabaseError.throwSqlException(410);
				}
			}
			catch (BreakNetException)
			{
				net.sendReset();
				throw;
			}
			return num;
		}

		/// <summary>
		/// Narrows the 16-bit unsigned value back to signed, so 65535 becomes -1.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			164,
			16,
			232,
			69
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal short unmarshalSB2()
		{
			int num = (short)unmarshalUB2();
			return (short)num;
		}

		/// <summary>
		/// Allocates blen bytes and fills them with a single read call.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			165,
			51,
			231,
			70,
			239,
			69,
			188,
			130,
			225,
			69,
			107,
			231,
			70
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal byte[] unmarshalNBytes(int blen)
		{
			byte[] array = new byte[blen];
			try
			{
				if (inStream.read(array) < 0)
				{
					DatabaseError.throwSqlException(410);
				}
			}
			catch (BreakNetException)
			{
				net.sendReset();
				throw;
			}
			return array;
		}

		/// <summary>
		/// Reads an 8-byte-class integer; compressed input may carry up to 8 significant bytes.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			164,
			216,
			232,
			69
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal long unmarshalSB8()
		{
			long num = buffer2Value(3);
			return num;
		}

		/// <summary>
		/// Reads one raw byte as 0..255 with no length prefix; -1 from the stream means end of data
		/// and raises an SQL exception.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			163,
			216,
			226,
			70,
			159,
			0,
			130,
			193,
			107,
			231,
			69,
			228,
			69,
			234,
			75
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal short unmarshalUB1()
		{
			int num;
			try
			{
				num = (short)inStream.read();
			}
			catch (BreakNetException)
			{
				net.sendReset();
				throw;
			}
			if (num < 0)
			{
				DatabaseError.throwSqlException(410);
			}
			return (short)num;
		}

		/// <summary>
		/// Writes len bytes from offset with no prefix; the emptiness test is on the whole array,
		/// not on len.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161,
			148,
			101,
			110
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void marshalB1Array(byte[] val, int offset, int len)
		{
			if (val.Length > 0)
			{
				outStream.write(val, offset, len);
			}
		}

		/// <summary>
		/// Reads a 2-byte-class value and splits it into high and low bytes. It stores them at
		/// offset and offset+1 only when both positions fit in bArray. Returns 3 when the high byte
		/// is non-zero, 2 when only the low byte is, and 1 for zero; for 0x0041 it stores 00 41 and
		/// returns 2.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			164,
			74,
			135,
			114,
			176,
			201,
			108,
			238,
			90
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal int unmarshalUCS2(byte[] bArray, long offset)
		{
			int num = unmarshalUB2();
			tmpBuffer2[0] = (byte)((num & 0xFF00) >> 8);
			tmpBuffer2[1] = (byte)(num & 0xFF);
			if (offset + 1L < bArray.Length)
			{
				bArray[(int)offset] = tmpBuffer2[0];
				bArray[(int)offset + 1] = tmpBuffer2[1];
			}
			return (sbyte)tmpBuffer2[0] != 0 ? 3 : ((sbyte)tmpBuffer2[1] != 0 ? 2 : 1);
		}

		/// <summary>
		/// Reads one byte at a time until a zero byte or until len bytes have arrived, then returns
		/// the bytes before that point. For input a, b, 0 with len 10, num ends at 3, drops to 2,
		/// and two bytes are copied out; the terminator is consumed from the stream but not
		/// returned.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			165,
			224,
			194,
			167,
			231,
			70,
			241,
			69,
			188,
			130,
			225,
			69,
			107,
			199,
			108,
			194,
			137,
			197,
			136,
			235,
			69
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal byte[] unmarshalTEXT(int len)
		{
			int num = 0;
			byte[] array = new byte[len];
			do
			{
				if (num >= len)
				{
					break;
				}
				try
				{
					if (inStream.read(array, num, 1) < 0)
					{
						DatabaseError.throwSqlException(410);
					}
				}
				catch (BreakNetException)
				{
					net.sendReset();
					throw;
				}
			}
			while (((sbyte)array[num++]) != 0);
			int num2 = array.Length;
			num += -1;
			byte[] array2;
			// The working array is returned as is only when its length equals the trimmed count;
			// otherwise a copy of that length is made.
			if (num2 == num)
			{
				array2 = array;
			}
			else
			{
				array2 = new byte[num];
				ByteCodeHelper.arraycopy_primitive_1((System.Array)array, 0, (System.Array)array2, 0, num);
			}
			return array2;
		}

		/// <summary>
		/// Same as the no-argument form, except the copied byte count goes to the caller's outLen
		/// instead of the shared retLen.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			168,
			184,
			103,
			171,
			133,
			138,
			227,
			69,
			204,
			231,
			103
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal byte[] unmarshalDALC(int[] outLen)
		{
			long num = unmarshalUB4();
			if (num < 0L || num > 2147483647L)
			{
				DatabaseError.throwSqlException(401);
			}
			int num2 = (int)(-1L & num);
			byte[] array;
			if (num2 > 0)
			{
				array = unmarshalCLR(num2, outLen);
				if (array == null)
				{
					DatabaseError.throwSqlException(401);
				}
			}
			else
			{
				array = new byte[0];
			}
			return array;
		}

		/// <summary>
		/// Always consumes one SB2 indicator, even when isNull is true, so the stream stays in
		/// step; a null value returns 0. Otherwise 0 means the full length len, -2 and positive
		/// indicators are returned unchanged, and any other negative is read as an unsigned 16-bit
		/// count, so -1 becomes 65535.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			157,
			101,
			163,
			103,
			226,
			70,
			131,
			99,
			100,
			105,
			196,
			232,
			69
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal int processIndicator(bool isNull, int len)
		{
			int num = isNull ? 1 : 0;
			int num2 = unmarshalSB2();
			int num3 = 0;
			if (num == 0)
			{
				if (num2 == 0)
				{
					num3 = len;
				}
				else if (num2 == -2 || num2 > 0)
				{
					num3 = num2;
				}
				else
				{
					num3 = 65536 + num2;
				}
			}
			return num3;
		}

		/// <summary>
		/// Passes no extra cap, so only the length of buffer limits how much is kept.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			166,
			68,
			110
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void unmarshalCLR(byte[] buffer, int offset, int[] outByteLen)
		{
			unmarshalCLR(buffer, offset, outByteLen, 2147483647);
		}

		/// <summary>
		/// Decodes one length-prefixed value into buffer from offset, keeping at most bufferlen
		/// bytes. Bytes beyond that limit, or past the end of buffer, are read into ignored, so the
		/// stream still moves past the whole value. A length byte of 0, or one that
		/// escapeSequenceNull treats as null, sets outByteLen[0] to 0.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			166,
			93,
			98,
			98,
			98,
			98,
			226,
			70,
			130,
			167,
			228,
			69,
			170,
			227,
			70,
			132,
			161,
			233,
			70,
			132,
			161,
			232,
			71,
			108,
			107,
			165,
			134,
			104,
			213,
			227,
			71,
			133,
			167,
			100,
			165,
			136,
			247,
			72,
			131,
			226,
			71,
			130,
			162,
			227,
			70,
			130,
			226,
			71,
			131,
			226,
			72,
			132,
			241,
			73,
			108,
			107,
			165,
			134,
			101,
			208,
			131,
			107,
			231,
			70,
			131,
			100,
			166,
			231,
			73
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void unmarshalCLR(byte[] buffer, int offset, int[] outByteLen, int bufferlen)
		{
			int num = offset;
			int num2 = 0;
			int num3 = 0;
			int num4 = unmarshalUB1();
			if (num4 < 0)
			{
				DatabaseError.throwSqlException(401);
			}
			if (num4 == 0)
			{
				outByteLen[0] = 0;
				return;
			}
			if (escapeSequenceNull(num4))
			{
				outByteLen[0] = 0;
				return;
			}
			// Any other single length byte is the whole value; for length 10 with bufferlen 4,
			// four bytes are kept and six are discarded.
			if (num4 != TTCC_LNG)
			{
				int val = Math.min(bufferlen - num3, num4);
				num = unmarshalBuffer(buffer, num, val);
				num3 += val;
				int num6 = num4 - val;
				if (num6 > 0)
				{
					unmarshalBuffer(ignored, 0, num6);
				}
			}
			else
			{
				// Chunked form. num7 is -1 while the opening TTCC_LNG is handled, 1 right after
				// it, and 0 once a data chunk has been read; chunks are read until a length of
				// zero or less. For FE 03 a b c 02 d e 00, the FE only moves num7 to 1, both
				// chunks are copied, and 00 ends the loop with num3 = 5.
				int num7 = -1;
				while (true)
				{
					if (num7 != -1)
					{
						num4 = unmarshalUB1();
						if (num4 <= 0)
						{
							break;
						}
					}
					if (num4 == TTCC_LNG)
					{
						// A length of TTCC_LNG counts as a real 254-byte chunk when it directly
						// follows the opening marker, or when an earlier chunk exceeded TTCC_MXL
						// (num2 set); otherwise it is skipped and the next length is read.
						switch (num7)
						{
						case -1:
							num7 = 1;
							continue;
						case 1:
							break;
						case 0:
							if (num2 != 0)
							{
								break;
							}
							num7 = 0;
							continue;
						}
					}
					// Once num is -1 the buffer has overflowed, so every later chunk is discarded
					// whole.
					if (num == -1)
					{
						unmarshalBuffer(ignored, 0, num4);
					}
					else
					{
						int val2 = Math.min(bufferlen - num3, num4);
						num = unmarshalBuffer(buffer, num, val2);
						num3 += val2;
						int num8 = num4 - val2;
						if (num8 > 0)
						{
							unmarshalBuffer(ignored, 0, num8);
						}
					}
					num7 = 0;
					if (num4 > TTCC_MXL)
					{
						num2 = 1;
					}
				}
			}
			// Reports the bytes kept; after an overflow that is the space from offset to the end
			// of buffer, which was completely filled.
			if (outByteLen != null)
			{
				if (num != -1)
				{
					outByteLen[0] = num3;
				}
				else
				{
					outByteLen[0] = buffer.Length - offset;
				}
			}
		}

		/// <summary>
		/// Decodes cursorBytes as a 4-byte-class integer through the in-memory overload of
		/// buffer2Value, without touching the network stream.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			164,
			233,
			200
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal int unmarshalRefCursor(byte[] cursorBytes)
		{
			int result = unmarshalSB4(cursorBytes);
			return result;
		}

		/// <summary>
		/// A null net raises an SQL exception before any stream is fetched. A NetException while
		/// the streams are fetched is rethrown as an IOException with the same message. The
		/// T4CTypeRep created last is what value2Buffer, buffer2Value and addPtr consult, so it
		/// must exist before any marshal call.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160,
			153,
			232,
			159,
			86,
			167,
			199,
			231,
			97,
			112,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			236,
			160,
			126,
			227,
			69,
			202,
			199,
			108,
			254,
			69,
			226,
			61,
			129,
			177,
			139,
			205
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal T4CMAREngine(Communication net)
		{
			versionNumber = -1;
			sentCancel = false;
			pipeState = -1;
			ignored = new byte[255];
			tmpBuffer1 = new byte[1];
			tmpBuffer2 = new byte[2];
			tmpBuffer3 = new byte[3];
			tmpBuffer4 = new byte[4];
			tmpBuffer5 = new byte[5];
			tmpBuffer6 = new byte[6];
			tmpBuffer7 = new byte[7];
			tmpBuffer8 = new byte[8];
			retLen = new int[1];
			if (net == null)
			{
				DatabaseError.throwSqlException(433);
			}
			this.net = net;
			try
			{
				inStream = net.getInputStream();
				outStream = net.getOutputStream();
			}
			catch (NetException ex)
			{
				string message = ex.getMessage();
				throw new IOException(message);
			}
			types = new T4CTypeRep();
			types.setRep(1, 2);
		}

		/// <summary>
		/// Classifies a length byte. 0 and TTCC_ERR mean null (true), while TTCC_LNG and ordinary
		/// lengths return false. TTCC_ESC raises an SQL exception.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			167,
			235,
			130,
			255,
			13,
			75,
			130,
			226,
			71,
			234,
			76,
			130,
			226,
			76,
			226,
			76
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal bool escapeSequenceNull(int length)
		{
			bool result = false;
			switch (length)
			{
			case 0:
				result = true;
				break;
			case TTCC_ESC:
				DatabaseError.throwSqlException(401);
				result = true;
				break;
			case TTCC_LNG:
				break;
			case TTCC_ERR:
				result = true;
				break;
			}
			return result;
		}

		/// <summary>
		/// Repeats reads until exactly blen bytes are in place, since one read may return fewer;
		/// end of stream ends the loop through the exception getNBytes raises. A blen of 0 reads
		/// nothing.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			165,
			98,
			130,
			100,
			210
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal int unmarshalNBytes(byte[] bArray, int offset, int blen)
		{
			int num = 0;
			while (num < blen)
			{
				num += getNBytes(bArray, offset + num, blen - num);
			}
			return num;
		}

		/// <summary>
		/// Formats the low nb bytes of v as 0x followed by exactly 2*nb hex digits: the masked
		/// value is left-padded with zeros and the last 2*nb characters are kept. For v = 0xABC and
		/// nb = 2 the padded text is 0000abc, giving 0x0abc.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			110,
			223,
			14,
			159,
			10,
			165,
			159,
			10,
			165,
			159,
			10,
			165,
			159,
			10,
			165,
			159,
			13,
			165,
			159,
			13,
			162,
			191,
			13,
			162,
			223,
			15,
			166
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string toHex(long v, int nb)
		{
			string str;
			switch (nb)
			{
			case 1:
				str = new StringBuilder().append("00").append(Long.toString(v & 0xFF, 16)).toString();
				return new StringBuilder().append("0x").append(String.instancehelper_substring(str, String.instancehelper_length(str) - 2 * nb)).toString();
			case 2:
				str = new StringBuilder().append("0000").append(Long.toString(v & 0xFFFF, 16)).toString();
				return new StringBuilder().append("0x").append(String.instancehelper_substring(str, String.instancehelper_length(str) - 2 * nb)).toString();
			case 3:
				str = new StringBuilder().append("000000").append(Long.toString(16777215 & v, 16)).toString();
				return new StringBuilder().append("0x").append(String.instancehelper_substring(str, String.instancehelper_length(str) - 2 * nb)).toString();
			case 4:
				str = new StringBuilder().append("00000000").append(Long.toString(4294967295L & v, 16)).toString();
				return new StringBuilder().append("0x").append(String.instancehelper_substring(str, String.instancehelper_length(str) - 2 * nb)).toString();
			case 5:
				str = new StringBuilder().append("0000000000").append(Long.toString(1099511627775L & v, 16)).toString();
				return new StringBuilder().append("0x").append(String.instancehelper_substring(str, String.instancehelper_length(str) - 2 * nb)).toString();
			case 6:
				str = new StringBuilder().append("000000000000").append(Long.toString(281474976710655L & v, 16)).toString();
				return new StringBuilder().append("0x").append(String.instancehelper_substring(str, String.instancehelper_length(str) - 2 * nb)).toString();
			case 7:
				str = new StringBuilder().append("00000000000000").append(Long.toString(72057594037927935L & v, 16)).toString();
				return new StringBuilder().append("0x").append(String.instancehelper_substring(str, String.instancehelper_length(str) - 2 * nb)).toString();
			// Eight bytes are built from two four-byte halves, with the 0x prefix stripped from
			// the low half.
			case 8:
				return new StringBuilder().append(toHex(v >> 32, 4)).append(String.instancehelper_substring(toHex(v, 4), 2)).toString();
			// Widths outside 1..8 return a fixed message instead of digits.
			default:
				return "more than 8 bytes";
			}
		}

		/// <summary>
		/// Formats one byte as 0x plus two lowercase hex digits, so -1 gives 0xff.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			159,
			89,
			68,
			159,
			7
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string toHex(byte v)
		{
			int i = v & 0xFF;
			string text = new StringBuilder().append("00").append(Integer.toHexString(i & 0xFF)).toString();
			return new StringBuilder().append("0x").append(String.instancehelper_substring(text, String.instancehelper_length(text) - 2)).toString();
		}

		/// <summary>
		/// Lists bytes as space-separated hex inside brackets, showing at most 64 and ending with
		/// ... when more were requested; {1, 255} with a count of 2 gives [0x01 0xff ]. A null
		/// array, or a count larger than the array, returns a message instead.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160,
			115,
			99,
			134,
			101,
			134,
			102,
			137,
			134,
			31,
			9,
			230,
			69,
			100,
			155
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string toHex(byte[] v, int noOfBytes)
		{
			if (v == null)
			{
				return "null";
			}
			if (noOfBytes > v.Length)
			{
				return "byte array not long enough";
			}
			string text = "[";
			int val = Math.min(64, noOfBytes);
			int num = 0;
			while (true)
			{
				if (num >= val)
				{
					break;
				}
				text = new StringBuilder().append(text).append(toHex(v[num])).append(" ").toString();
				num++;
			}
			if (val < noOfBytes)
			{
				text = new StringBuilder().append(text).append("...").toString();
			}
			return new StringBuilder().append(text).append("]").toString();
		}

		/// <summary>
		/// Writes v into nbuf most significant byte first, one byte per element, so the buffer
		/// length sets the width and nlen only picks the types.rep entry. In compressed form
		/// leading zero bytes are skipped: the next byte overwrites the same slot. The kept count
		/// is then written to the stream, and bit 2 reverses the kept bytes. For 300 in tmpBuffer4,
		/// 00 00 01 2C leaves 01 2C, and 2 is written and returned. Callers send the bytes
		/// themselves.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			158,
			178,
			132,
			98,
			194,
			137,
			242,
			71,
			146,
			136,
			98,
			199,
			229,
			46,
			230,
			86,
			114,
			204,
			114,
			232,
			90
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal byte value2Buffer(int v, byte[] nbuf, byte nlen)
		{
			int num = nlen;
			int num2 = 1;
			int num3 = 0;
			for (int num4 = nbuf.Length - 1; num4 >= 0; num4 += -1)
			{
				nbuf[num3] = (byte)((uint)(v >> 8 * num4) & 0xFF);
				// num2 stays 1 while only zero bytes have been seen; after the first non-zero byte
				// every later byte is kept, including zeros.
				if (((sbyte)types.rep[num] & 1) > 0)
				{
					if (num2 == 0 || (sbyte)nbuf[num3] != 0)
					{
						num2 = 0;
						num3 = (sbyte)(num3 + 1);
					}
				}
				else
				{
					num3 = (sbyte)(num3 + 1);
				}
			}
			// The length byte carries no sign flag; an int -1 keeps all four FF bytes and sends
			// length 4.
			if (((sbyte)types.rep[num] & 1) > 0)
			{
				outStream.write(num3);
			}
			if (((sbyte)types.rep[num] & 2) > 0)
			{
				reverseArray(nbuf, (byte)num3);
			}
			return (byte)num3;
		}

		/// <summary>
		/// Encodes through the 2-byte entry of types.rep into tmpBuffer2, then sends the
		/// significant bytes.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			159,
			50,
			163,
			240,
			69,
			99,
			115
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void marshalSB2(short val)
		{
			int v = (short)val;
			int num = (sbyte)value2Buffer(v, tmpBuffer2, 1);
			if (num != 0)
			{
				outStream.write(tmpBuffer2, 0, num);
			}
		}

		/// <summary>
		/// Same algorithm as the int overload, applied to a long; with tmpBuffer8 the shifts reach
		/// 56 bits.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			158,
			161,
			164,
			98,
			194,
			137,
			244,
			71,
			146,
			136,
			98,
			199,
			229,
			46,
			230,
			86,
			114,
			204,
			114,
			232,
			90
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal byte value2Buffer(long v, byte[] nbuf, byte nlen)
		{
			int num = nlen;
			int num2 = 1;
			int num3 = 0;
			for (int num4 = nbuf.Length - 1; num4 >= 0; num4 += -1)
			{
				nbuf[num3] = (byte)((uint)(v >> 8 * num4) & 0xFF);
				if (((sbyte)types.rep[num] & 1) > 0)
				{
					if (num2 == 0 || (sbyte)nbuf[num3] != 0)
					{
						num2 = 0;
						num3 = (sbyte)(num3 + 1);
					}
				}
				else
				{
					num3 = (sbyte)(num3 + 1);
				}
			}
			if (((sbyte)types.rep[num] & 1) > 0)
			{
				outStream.write(num3);
			}
			if (((sbyte)types.rep[num] & 2) > 0)
			{
				reverseArray(nbuf, (byte)num3);
			}
			return (byte)num3;
		}

		/// <summary>
		/// In compressed pointer form the marker is one raw byte. Otherwise it is encoded as a full
		/// 4-byte value through rep[4], reversed when that entry has bit 2 set.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			158,
			188,
			164,
			114,
			238,
			72,
			176,
			99,
			243,
			70
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void addPtr(byte val)
		{
			int num = val;
			if (((sbyte)types.rep[4] & 1) > 0)
			{
				outStream.write(num);
			}
			else
			{
				int num2 = (sbyte)value2Buffer(num, tmpBuffer4, 4);
				if (num2 != 0)
				{
					outStream.write(tmpBuffer4, 0, num2);
				}
			}
		}

		/// <summary>
		/// Sends nothing when len is 0 or less. When conversion is needed the bytes go out
		/// length-prefixed through marshalCLR; otherwise they go out raw with no length.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			162,
			15,
			132,
			109,
			139,
			142
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void marshalCHR(byte[] bArr, int offset, int len)
		{
			if (len > 0)
			{
				if (types.isConvNeeded())
				{
					marshalCLR(bArr, offset, len);
				}
				else
				{
					outStream.write(bArr, offset, len);
				}
			}
		}

		/// <summary>
		/// Values of up to 64 bytes get one length byte followed by the data. Longer values are
		/// sent as the TTCC_LNG marker (write(-2) sends the low byte 0xFE), then chunks of at most
		/// 64 bytes, each with its own length byte, then a zero byte. 150 bytes go out as FE, 0x40
		/// plus 64 bytes, 0x40 plus 64 bytes, 0x16 plus 22 bytes, then 00.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			162,
			51,
			136,
			226,
			70,
			205,
			100,
			235,
			78,
			115,
			176,
			132,
			132,
			238,
			76,
			243,
			71,
			100,
			238,
			69
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void marshalCLR(byte[] bArr, int offset, int len)
		{
			if (len > 64)
			{
				int num = 0;
				outStream.write(-2);
				do
				{
					int num2 = len - num;
					int num3 = (num2 > 64) ? 64 : num2;
					outStream.write(num3 & 0xFF);
					outStream.write(bArr, offset + num, num3);
					num += num3;
				}
				while (num < len);
				outStream.write(0);
				return;
			}
			outStream.write(len & 0xFF);
			// An empty array sends only its length byte.
			if (bArr.Length != 0)
			{
				outStream.write(bArr, offset, len);
			}
		}

		/// <summary>
		/// For each of the first numElements entries, sends the key length and key bytes, the value
		/// length and value bytes, then the flag as 1 or 0. A null or empty key or value is sent as
		/// length 0 with no bytes. All five arrays must hold at least numElements entries.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			162,
			123,
			138,
			139,
			106,
			175,
			136,
			140,
			107,
			176,
			168,
			102,
			138,
			232,
			42,
			233,
			90
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void marshalKEYVAL(byte[][] keyList, int[] keylen, byte[][] valList, int[] valLen, byte[] flagList, int numElements)
		{
			for (int i = 0; i < numElements; i++)
			{
				if (keyList[i] != null && keylen[i] > 0)
				{
					marshalUB4(keylen[i]);
					marshalCLR(keyList[i], 0, keylen[i]);
				}
				else
				{
					marshalUB4(0L);
				}
				if (valList[i] != null && valLen[i] > 0)
				{
					marshalUB4(valLen[i]);
					marshalCLR(valList[i], 0, valLen[i]);
				}
				else
				{
					marshalUB4(0L);
				}
				if ((sbyte)flagList[i] != 0)
				{
					marshalUB4(1L);
				}
				else
				{
					marshalUB4(0L);
				}
			}
		}

		[LineNumberTable(new byte[]
		{
			162,
			36,
			201
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void marshalCLR(byte[] buffer, int nbChars2Write)
		{
			marshalCLR(buffer, 0, nbChars2Write);
		}

		/// <summary>
		/// Reverses the first tokenlen bytes in place by swapping from both ends toward the middle;
		/// bytes after tokenlen stay where they are.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			158,
			141,
			68,
			136,
			100,
			106,
			232,
			60,
			230,
			73
		})]
		internal void reverseArray(byte[] token, byte tokenlen)
		{
			int num = tokenlen;
			for (int num2 = 0; num2 < num / 2; num2++)
			{
				sbyte b = (sbyte)token[num2];
				token[num2] = (byte)(sbyte)token[num - 1 - num2];
				token[num - 1 - num2] = (byte)b;
			}
		}

		/// <summary>
		/// Reads one integer of class nType (1 for 2-byte, 2 for 4-byte, 3 for 8-byte). In
		/// compressed form a length byte comes first: its high bit marks a negative value and its
		/// low seven bits count the bytes that follow. A zero length returns 0, and counts wider
		/// than the type allows raise an SQL exception. Otherwise nType fixes the width. Input 82
		/// 01 2C gives -300.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			157,
			46,
			68,
			130,
			99,
			162,
			245,
			70,
			159,
			1,
			130,
			226,
			69,
			107,
			232,
			69,
			138,
			101,
			226,
			72,
			228,
			69,
			234,
			70,
			227,
			70,
			195,
			248,
			71,
			236,
			69,
			100,
			100,
			100,
			100,
			100,
			162,
			223,
			11,
			136,
			162,
			136,
			162,
			136,
			162,
			136,
			162,
			136,
			162,
			136,
			162,
			136,
			162,
			136,
			162,
			232,
			78,
			240,
			69,
			190,
			130,
			226,
			69,
			107,
			200,
			237,
			73,
			242,
			69,
			247,
			72,
			175,
			243,
			39,
			235,
			95,
			196,
			165,
			99,
			227,
			69
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal long buffer2Value(byte nType)
		{
			int num = nType;
			int num2 = 0;
			long num3 = 0L;
			int num4 = 0;
			if (((sbyte)types.rep[num] & 1) > 0)
			{
				try
				{
					num2 = inStream.read();
				}
				catch (BreakNetException)
				{
					net.sendReset();
					throw;
				}
				if ((num2 & 0x80) > 0)
				{
					num2 &= 127;
					num4 = 1;
				}
				if (num2 < 0)
				{
					DatabaseError.throwSqlException(410);
				}
				if (num2 == 0)
				{
					return 0L;
				}
				if ((num == 1 && num2 > 2) || (num == 2 && num2 > 4) || (num == 3 && num2 > 8))
				{
					DatabaseError.throwSqlException(412);
				}
			}
			else
			{
				if (num == 1)
				{
					num2 = 2;
				}
				else if (num == 2)
				{
					num2 = 4;
				}
				else if (num == 3)
				{
					num2 = 8;
				}
			}
			byte[] array;
			// Sizes 1 to 8 reuse the shared tmpBuffers, so no array is allocated per call; any
			// other size gets a new array.
			switch (num2)
			{
			case 1:
				array = tmpBuffer1;
				break;
			case 2:
				array = tmpBuffer2;
				break;
			case 3:
				array = tmpBuffer3;
				break;
			case 4:
				array = tmpBuffer4;
				break;
			case 5:
				array = tmpBuffer5;
				break;
			case 6:
				array = tmpBuffer6;
				break;
			case 7:
				array = tmpBuffer7;
				break;
			case 8:
				array = tmpBuffer8;
				break;
			default:
				array = new byte[num2];
				break;
			}
			try
			{
				if (inStream.read(array) < 0)
				{
					DatabaseError.throwSqlException(410);
				}
			}
			catch (BreakNetException)
			{
				net.sendReset();
				throw;
			}
			// With bit 2 set, the last byte read is the most significant, so 2C 01 also yields
			// 300.
			for (int num5 = 0; num5 < array.Length; num5++)
			{
				long num6 = (((sbyte)types.rep[num] & 2) > 0) ? (array[array.Length - 1 - num5] & 0xFFL) : (array[num5] & 0xFFL);
				num3 |= num6 << 8 * (array.Length - 1 - num5);
			}
			if (num != 3)
			{
				num3 &= -1;
			}
			if (num4 != 0)
			{
				num3 = -num3;
			}
			return num3;
		}

		/// <summary>
		/// Same decoding as buffer2Value(byte), but it reads from an in-memory stream, handles the
		/// widths of types 1 and 2, and allocates a fresh array on each call.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			156,
			246,
			132,
			130,
			99,
			162,
			149,
			167,
			138,
			101,
			226,
			72,
			228,
			69,
			234,
			70,
			227,
			70,
			195,
			240,
			70,
			236,
			70,
			100,
			100,
			100,
			226,
			72,
			232,
			71,
			235,
			69,
			170,
			234,
			72,
			114,
			144,
			136,
			244,
			51,
			232,
			84,
			133,
			99,
			227,
			69
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal long buffer2Value(byte nType, ByteArrayInputStream stream)
		{
			int num = nType;
			int num2 = 0;
			long num3 = 0L;
			int num4 = 0;
			if (((sbyte)types.rep[num] & 1) > 0)
			{
				num2 = stream.read();
				if ((num2 & 0x80) > 0)
				{
					num2 &= 127;
					num4 = 1;
				}
				if (num2 < 0)
				{
					DatabaseError.throwSqlException(410);
				}
				if (num2 == 0)
				{
					return 0L;
				}
				if ((num == 1 && num2 > 2) || (num == 2 && num2 > 4))
				{
					DatabaseError.throwSqlException(412);
				}
			}
			else
			{
				if (num == 1)
				{
					num2 = 2;
				}
				else if (num == 2)
				{
					num2 = 4;
				}
			}
			byte[] array = new byte[num2];
			if (((InputStream)stream).read(array) < 0)
			{
				DatabaseError.throwSqlException(410);
			}
			for (int num5 = 0; num5 < array.Length; num5++)
			{
				int num6 = (((sbyte)types.rep[num] & 2) > 0) ? array[array.Length - 1 - num5] : array[num5];
				num3 |= num6 << 8 * (array.Length - 1 - num5);
			}
			num3 &= -1;
			if (num4 != 0)
			{
				num3 = -num3;
			}
			return num3;
		}

		/// <summary>
		/// Decodes bArray with the same types.rep flags as network reads, then narrows the result
		/// to int.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			164,
			188,
			238,
			70
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal int unmarshalSB4(byte[] bArray)
		{
			long num = buffer2Value(2, new ByteArrayInputStream(bArray));
			return (int)num;
		}

		/// <summary>
		/// Allocates byteLengthOfElement times conv.c2sNlsRatio bytes and reads a length-prefixed
		/// value into them, keeping at most byteLengthOfElement bytes. With a ratio of 3 and a
		/// length of 10 the array has 30 bytes, while outByteLength[0] reports the bytes actually
		/// kept. Negative lengths and sizes past Integer.MAX_VALUE raise an SQL exception before
		/// allocation.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			167,
			22,
			147,
			202
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal byte[] unmarshalCLR(int byteLengthOfElement, int[] outByteLength)
		{
			long num = (long)byteLengthOfElement * conv.c2sNlsRatio;
			if (byteLengthOfElement < 0 || num < 0L || num > 2147483647L)
			{
				DatabaseError.throwSqlException(401);
			}
			byte[] array = new byte[(int)num];
			unmarshalCLR(array, 0, outByteLength, byteLengthOfElement);
			return array;
		}

		[LineNumberTable(new byte[]
		{
			165,
			173,
			231,
			70,
			239,
			69,
			188,
			130,
			225,
			69,
			107,
			231,
			70
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal byte[] getNBytes(int blen)
		{
			byte[] array = new byte[blen];
			try
			{
				if (inStream.read(array) < 0)
				{
					DatabaseError.throwSqlException(410);
				}
			}
			catch (BreakNetException)
			{
				net.sendReset();
				throw;
			}
			return array;
		}

		/// <summary>
		/// Fills buffer from offset with len stream bytes and returns the next offset; a len of 0
		/// or less returns offset unchanged. When buffer is too short, it fills to the end, reads
		/// the excess into ignored so the stream stays aligned, and returns -1, which unmarshalCLR
		/// treats as overflow. A 10-byte buffer with offset 8 and len 5 keeps two bytes, discards
		/// three and returns -1.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			167,
			84,
			100,
			130,
			135,
			173,
			244,
			69,
			229,
			70,
			138,
			229,
			69
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal int unmarshalBuffer(byte[] buffer, int offset, int len)
		{
			if (len > 0)
			{
				if (buffer.Length < offset + len)
				{
					unmarshalNBytes(buffer, offset, buffer.Length - offset);
					unmarshalNBytes(ignored, 0, offset + len - buffer.Length);
					offset = -1;
				}
				else
				{
					unmarshalNBytes(buffer, offset, len);
					offset += len;
				}
			}
			return offset;
		}

		/// <summary>
		/// Reinterprets the 4-byte-class value as int, so a fixed-width 0xFFFFFFFF becomes -1.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			164,
			131,
			200
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal int unmarshalSB4()
		{
			long num = unmarshalUB4();
			return (int)num;
		}

		[LineNumberTable(219)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string toHex(short v)
		{
			int v2 = v;
			return toHex(v2, 2);
		}

		[LineNumberTable(224)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string toHex(int v)
		{
			return toHex(v, 4);
		}

		[LineNumberTable(new byte[]
		{
			160,
			137,
			99,
			134
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static string toHex(byte[] v)
		{
			if (v == null)
			{
				return "null";
			}
			return toHex(v, v.Length);
		}

		internal void initBuffers()
		{
		}

		/// <summary>
		/// The stream keeps only the low 8 bits, so -1 goes out as 0xFF.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			159,
			58,
			100,
			108
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void marshalSB1(byte v)
		{
			int num = v;
			outStream.write(num);
		}

		/// <summary>
		/// Same wire form as marshalUB4.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161,
			114,
			107
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void marshalUWORD(long uword)
		{
			marshalSB4((int)(uword & -1));
		}

		/// <summary>
		/// Takes each length from the entry's own array length; null entries keep the 0 of the new
		/// int arrays. Then delegates to the six-argument overload.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			162,
			156,
			104,
			104,
			135,
			101,
			103,
			101,
			231,
			59,
			230,
			71,
			109
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void marshalKEYVAL(byte[][] keyList, byte[][] valList, byte[] flagList, int numElements)
		{
			int[] array = new int[numElements];
			int[] array2 = new int[numElements];
			for (int i = 0; i < numElements; i++)
			{
				if (keyList[i] != null)
				{
					array[i] = keyList[i].Length;
				}
				if (valList[i] != null)
				{
					array2[i] = valList[i].Length;
				}
			}
			marshalKEYVAL(keyList, array, valList, array2, flagList, numElements);
		}

		/// <summary>
		/// A null or empty array is sent as one zero byte. Otherwise the length goes out as an SB4
		/// and the bytes follow in length-prefixed form. Three bytes with compressed, unreversed
		/// rep[2] send 01 03, then 03 and the data.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			162,
			185,
			136,
			206,
			106,
			233,
			69
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void marshalDALC(byte[] bArr)
		{
			if (bArr == null || bArr.Length < 1)
			{
				outStream.write(0);
			}
			else
			{
				marshalSB4(-1 & bArr.Length);
				marshalCLR(bArr, bArr.Length);
			}
		}

		[LineNumberTable(new byte[]
		{
			165,
			3,
			200
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal int unmarshalSWORD()
		{
			int num = (int)unmarshalUB4();
			return num;
		}

		[LineNumberTable(new byte[]
		{
			165,
			28,
			199
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal long unmarshalUWORD()
		{
			long num = unmarshalUB4();
			return num;
		}

		/// <summary>
		/// Reads numElements key, value and flag triples into keyBytes and valBytes, leaving an
		/// entry untouched when its announced length is not positive. Each value passes through a
		/// 1000-byte scratch array, so anything longer is cut to 1000 bytes and unmarshalCLR
		/// discards the rest. Returns the flag of the last element, or 0 when numElements is 0.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			167,
			39,
			107,
			103,
			162,
			137,
			136,
			133,
			137,
			139,
			174,
			136,
			133,
			137,
			139,
			174,
			231,
			40,
			233,
			91,
			162
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal int unmarshalKEYVAL(byte[][] keyBytes, byte[][] valBytes, int numElements)
		{
			byte[] array = new byte[1000];
			int[] array2 = new int[1];
			int result = 0;
			for (int i = 0; i < numElements; i++)
			{
				int num = unmarshalSB4();
				if (num > 0)
				{
					// unmarshalCLR reads its own length prefix; the SB4 read above only decides
					// whether a value follows.
					unmarshalCLR(array, 0, array2);
					keyBytes[i] = new byte[array2[0]];
					ByteCodeHelper.arraycopy_primitive_1((System.Array)array, 0, (System.Array)keyBytes[i], 0, array2[0]);
				}
				num = unmarshalSB4();
				if (num > 0)
				{
					unmarshalCLR(array, 0, array2);
					valBytes[i] = new byte[array2[0]];
					ByteCodeHelper.arraycopy_primitive_1((System.Array)array, 0, (System.Array)valBytes[i], 0, array2[0]);
				}
				// Each element's flag overwrites result, so only the last one is returned.
				result = unmarshalSB4();
			}
			return result;
		}

		/// <summary>
		/// Reads one length-prefixed value into a new array sized exactly to its data; a zero
		/// length or a null escape returns null. A plain length reads one chunk. TTCC_LNG opens
		/// chunks that are read until a length of zero or less; each is collected in the vector,
		/// then all are concatenated in order. A chunk length of 254 is skipped when
		/// types.isServerConversion() is true.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			167,
			120,
			98,
			98,
			98,
			138,
			231,
			72,
			228,
			69,
			170,
			227,
			69,
			194,
			140,
			200,
			238,
			70,
			136,
			109,
			162,
			229,
			69,
			136,
			107,
			234,
			69,
			130,
			136,
			107,
			232,
			71,
			136,
			131,
			137,
			143,
			179,
			199,
			233,
			70,
			227,
			69
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal byte[] unmarshalCLRforREFS()
		{
			int num = 0;
			Vector vector = new Vector(10, 10);
			int num2 = unmarshalUB1();
			if (num2 < 0)
			{
				DatabaseError.throwSqlException(401);
			}
			if (num2 == 0)
			{
				return null;
			}
			byte[] array;
			if (!escapeSequenceNull(num2))
			{
				int num3;
				if (num2 == 254)
				{
					while (true)
					{
						num3 = unmarshalUB1();
						if (num3 <= 0)
						{
							break;
						}
						if (num3 == 254 && types.isServerConversion())
						{
							continue;
						}
						num = (short)(num + num3);
						byte[] array2 = new byte[num3];
						unmarshalBuffer(array2, 0, num3);
						vector.addElement(array2);
					}
				}
				else
				{
					num = num2;
					byte[] array3 = new byte[num2];
					unmarshalBuffer(array3, 0, num2);
					vector.addElement(array3);
				}
				// Copies the head chunk to position num4 and removes it from the vector, repeating
				// until the vector is empty.
				array = new byte[num];
				int num4 = 0;
				while (true)
				{
					if (vector.size() <= 0)
					{
						break;
					}
					int num5 = ((byte[])vector.elementAt(0)).Length;
					java.lang.System.arraycopy(vector.elementAt(0), 0, array, num4, num5);
					num4 += num5;
					vector.removeElementAt(0);
				}
			}
			else
			{
				array = null;
			}
			return array;
		}

		/// <summary>
		/// Reads the UB4 length and, only when it is positive, the length-prefixed value into
		/// buffer. Returns the announced length, which can differ from the byte count left in
		/// outByteLen[0]; for zero, outByteLen is left unchanged.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			168,
			107,
			135,
			101,
			233,
			69
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal long unmarshalDALC(byte[] buffer, int offset, int[] outByteLen)
		{
			long num = unmarshalUB4();
			if (num > 0L)
			{
				unmarshalCLR(buffer, offset, outByteLen);
			}
			return num;
		}
	}
}
