/*
 * Reads one long column value at a time from the network engine, either into per-row byte buffers
 * while a row is fetched or chunk by chunk from the wire when the caller streams it.
 * unmarshalOneRow reads each row's escape byte; for a non-null row with useFetchSizeWithLongColumn
 * set, it loops readStreamFromWire until it returns -1, and readStream later hands out the
 * buffered bytes. Without that setting, unmarshalOneRow returns true, and each readStream call
 * pulls the next chunk straight from the wire. The three one-element arrays carry chunk-parsing
 * state between readStreamFromWire calls, so they must be reset before the first chunk of each
 * value.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;
using java.io;
using java.sql;
using oracle.net.ns;

namespace oracle.jdbc.driver
{
	[Modifiers(Modifiers.Super)]
	sealed class T4CLongAccessor : LongAccessor
	{
		internal T4CMAREngine mare;

		internal const int t4MaxLength = 2147483647;

		internal const int t4PlsqlMaxLength = 32760;

		/// <summary>
		/// One buffer per row. It is filled at index lastRowProcessed during the fetch and read
		/// back at statement.currentRow.
		/// </summary>
		internal byte[][] data;

		/// <summary>
		/// Number of valid bytes in each row's buffer.
		/// </summary>
		internal int[] nbBytesRead;

		/// <summary>
		/// Per-row read position for readStream; when it equals nbBytesRead, that row is exhausted.
		/// </summary>
		internal int[] bytesReadSoFar;

		/// <summary>
		/// Holds the row's escape byte, so readStreamFromWire can use it for the first chunk and
		/// clear it afterwards.
		/// </summary>
		[Modifiers(Modifiers.Final)]
		internal int[] escapeSequenceArr;

		/// <summary>
		/// True until the first chunk of the current value has been taken.
		/// </summary>
		[Modifiers(Modifiers.Final)]
		internal bool[] readHeaderArr;

		/// <summary>
		/// True when the escape byte itself served as the chunk length; the next call then reads no
		/// length byte and ends the value.
		/// </summary>
		[Modifiers(Modifiers.Final)]
		internal bool[] readAsNonStreamArr;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:39_PST_2008";

		/// <summary>
		/// Reads one chunk of at most 255 bytes into buffer at offset and returns its length, or -1
		/// once the value has ended.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 160, 197, 194, 198, 236, 72, 170, 230, 69, 234, 69, 202, 229, 70, 255, 7, 69, 101, 178, 101, 210, 243, 71, 208, 196, 205, 237, 81, 226, 49, 225, 73, 105, 132, 103, 231, 69, 132, 197, 104, 168 })]
		[Throws(new string[] { "java.sql.SQLException", "java.io.IOException" })]
		[Modifiers(Modifiers.Protected | Modifiers.Static | Modifiers.Final)]
		protected internal static int readStreamFromWire(byte[] buffer, int offset, int length, int[] escapeSequence, bool[] readHeader, bool[] readAsNonStream, T4CMAREngine engine, T4CTTIoer oer)
		{
			int num = -1;
			try
			{
				if (readAsNonStream[0])
				{
					readAsNonStream[0] = false;
				}
				else
				{
					// Any length outside 0..255 raises error 433.
					if (length > 255 || length < 0)
					{
						DatabaseError.throwSqlException(433);
					}
					// After the first chunk, each chunk starts with its own unsigned length byte.
					if (!readHeader[0])
					{
						num = engine.unmarshalUB1();
					}
					else
					{
						// For the first chunk, escape 254 means a separate length byte follows,
						// escape 0 returns 0 without reading more, and any other escape value is
						// used as the length.
						if (escapeSequence[0] == 254)
						{
							num = engine.unmarshalUB1();
						}
						else
						{
							if (escapeSequence[0] == 0)
							{
								return 0;
							}
							readAsNonStream[0] = true;
							num = escapeSequence[0];
						}
						readHeader[0] = false;
						escapeSequence[0] = 0;
					}
				}
				// A zero length byte ends the value.
				if (num > 0)
				{
					engine.unmarshalNBytes(buffer, offset, num);
				}
				else
				{
					num = -1;
				}
			}
			catch (BreakNetException)
			{
				// On a break, a signed byte is read, and value 4 makes the error object process
				// the error.
				num = (sbyte)engine.unmarshalSB1();
				if (num == 4)
				{
					oer.init();
					oer.processError();
				}
			}
			// At the end of a value, the header flag is set again for the next value, and two
			// trailing two-byte fields are consumed.
			if (num == -1)
			{
				readHeader[0] = true;
				engine.unmarshalUB2();
				engine.unmarshalUB2();
			}
			return num;
		}

		/// <summary>
		/// Consumes indicator fields after a value, in a layout chosen by type pair, engine version
		/// and statement kind.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 41, 255, 8, 71, 108, 145, 210, 140, 158, 142, 191, 7, 116 })]
		[Throws(new string[] { "java.io.IOException", "java.sql.SQLException" })]
		internal void processIndicator(int size)
		{
			if ((internalType == 1 && describeType == 112) || (internalType == 23 && describeType == 113))
			{
				mare.unmarshalUB2();
				mare.unmarshalUB2();
			}
			else if (mare.versionNumber < 9200)
			{
				mare.unmarshalSB2();
				if ((sbyte)statement.sqlKind != 1 && (sbyte)statement.sqlKind != 4)
				{
					mare.unmarshalSB2();
				}
			}
			else if ((sbyte)statement.sqlKind == 1 || (sbyte)statement.sqlKind == 4 || isDMLReturnedParam)
			{
				mare.processIndicator(size <= 0, size);
			}
		}

		/// <summary>
		/// Returns true only when the row's value is left on the wire for later streaming.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			89, 136, 142, 162, 98, 238, 70, 179, 213, 137, 142, 141, 98, 105, 243, 70,
			105, 105, 169, 245, 69, 130, 199, 191, 4, 150, 191, 3, 174, 255, 51, 71,
			135, 223, 2, 208, 226, 72
		})]
		[Throws(new string[] { "java.sql.SQLException", "java.io.IOException" })]
		internal override bool unmarshalOneRow()
		{
			if (isUseLess)
			{
				lastRowProcessed++;
				return false;
			}
			int num = 0;
			int num2 = indicatorIndex + lastRowProcessed;
			escapeSequenceArr[0] = mare.unmarshalUB1();
			// A null row is marked -1, and its indicator and a four-byte field are consumed.
			if (mare.escapeSequenceNull(escapeSequenceArr[0]))
			{
				rowSpaceIndicator[num2] = -1;
				mare.processIndicator(false, 0);
				mare.unmarshalUB4();
				num = 0;
				escapeSequenceArr[0] = 0;
				lastRowProcessed++;
			}
			else
			{
				rowSpaceIndicator[num2] = 0;
				readHeaderArr[0] = true;
				readAsNonStreamArr[0] = false;
				if (statement.connection.useFetchSizeWithLongColumn)
				{
					int num3 = 0;
					while (num3 != -1)
					{
						// Grows the buffer fourfold when fewer than 255 free bytes remain. For
						// example, a 300-byte buffer holding 100 bytes becomes 1200 bytes.
						if (data[lastRowProcessed].Length < nbBytesRead[lastRowProcessed] + 255)
						{
							byte[] array = new byte[data[lastRowProcessed].Length * 4];
							ByteCodeHelper.arraycopy_primitive_1(data[lastRowProcessed], 0, array, 0, nbBytesRead[lastRowProcessed]);
							data[lastRowProcessed] = array;
						}
						num3 = readStreamFromWire(data[lastRowProcessed], nbBytesRead[lastRowProcessed], 255, escapeSequenceArr, readHeaderArr, readAsNonStreamArr, mare, ((T4CConnection)statement.connection).oer);
						if (num3 != -1)
						{
							nbBytesRead[lastRowProcessed] += num3;
						}
					}
					lastRowProcessed++;
				}
				else
				{
					// lastRowProcessed is not advanced here, so the value stays unread until
					// readStream asks for it.
					num = 1;
				}
			}
			return num != 0;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 160, 127, 113 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override void fetchNextColumns()
		{
			statement.continueReadRow(columnPosition);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160, 144, 140, 149, 105, 105, 137, 100, 162, 130,
			102, 133, 133, 139, 152, 227, 69, 223, 24
		})]
		[Throws(new string[] { "java.sql.SQLException", "java.io.IOException" })]
		internal override int readStream(byte[] buffer, int length)
		{
			int currentRow = statement.currentRow;
			if (!statement.connection.useFetchSizeWithLongColumn)
			{
				return readStreamFromWire(buffer, 0, length, escapeSequenceArr, readHeaderArr, readAsNonStreamArr, mare, ((T4CConnection)statement.connection).oer);
			}
			byte[] array = data[currentRow];
			int num = nbBytesRead[currentRow];
			int num2 = bytesReadSoFar[currentRow];
			if (num2 == num)
			{
				return -1;
			}
			int num3;
			// Copies the smaller of length and the remaining bytes. For example, with 1000
			// buffered, 900 read and length 255, it copies 100.
			if (length <= num - num2)
			{
				num3 = length;
			}
			else
			{
				num3 = num - num2;
			}
			ByteCodeHelper.arraycopy_primitive_1(array, num2, buffer, 0, num3);
			bytesReadSoFar[currentRow] += num3;
			return num3;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 161, 56, 136, 154, 142 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override string getString(int position)
		{
			// When definedColumnSize is positive, a longer string is cut to that many characters;
			// for example, a 25-character value with size 10 keeps its first 10.
			string @string = base.getString(position);
			if (@string != null && definedColumnSize > 0 && java.lang.String.instancehelper_length(@string) > definedColumnSize)
			{
				@string = java.lang.String.instancehelper_substring(@string, 0, definedColumnSize);
			}
			return @string;
		}
	}
}
