/*
 * Reads a long binary column from the wire in chunks of at most 255 bytes. It either buffers the
 * whole value per row while unmarshalling, or leaves it on the wire for the caller to stream.
 * unmarshalOneRow reads the value's first byte into escapeSequenceArr and sets readHeaderArr, so
 * the next readStreamFromWire call uses that byte instead of reading a fresh chunk length.
 * readStreamFromWire keeps its state between calls in three one-element arrays. In buffered mode
 * readStream later serves each row from data, tracked by nbBytesRead and bytesReadSoFar.
 */
using System.Runtime.CompilerServices;
using oracle.jdbc.util;
using IKVM.Attributes;
using IKVM.Runtime;
using oracle.net.ns;
using java.lang;

namespace oracle.jdbc.driver
{
	[Modifiers(Modifiers.Super)]
	internal sealed class T4CLongRawAccessor : LongRawAccessor
	{
		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:39_PST_2008";

		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		internal T4CMAREngine mare;

		/// <summary>
		/// Per-row buffers, filled only when fetch size is used with long columns.
		/// </summary>
		internal byte[][] data;

		internal int[] nbBytesRead;

		/// <summary>
		/// Bytes of each row already handed out by readStream; reaching nbBytesRead ends that row's
		/// stream.
		/// </summary>
		internal int[] bytesReadSoFar;

		/// <summary>
		/// Holds the first byte read by unmarshalOneRow until readStreamFromWire consumes it, then
		/// is reset to 0.
		/// </summary>
		[Modifiers(Modifiers.Final)]
		internal int[] escapeSequenceArr;

		/// <summary>
		/// True while the pending header byte in escapeSequenceArr has not yet been used as a chunk
		/// length.
		/// </summary>
		[Modifiers(Modifiers.Final)]
		internal bool[] readHeaderArr;

		/// <summary>
		/// Set when the header byte itself was the length of the only chunk, so the following call
		/// ends the value.
		/// </summary>
		[Modifiers(Modifiers.Final)]
		internal bool[] readAsNonStreamArr;

		[LineNumberTable(new byte[]
		{
			160, 195, 194, 198, 236, 72, 170, 230, 69, 234,
			69, 202, 229, 70, 255, 7, 69, 101, 178, 101,
			210, 243, 71, 208, 196, 205, 237, 81, 226, 49,
			225, 73, 105, 132, 103, 231, 69, 132, 197, 104,
			168
		})]
		[Modifiers(Modifiers.Protected | Modifiers.Static | Modifiers.Final)]
		[Throws(new string[] { "java.sql.SQLException", "java.io.IOException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		protected internal static int readStreamFromWire(byte[] targetBytesArray, int offset, int size, int[] escapeSequenceArr, bool[] readHeaderArr, bool[] readAsNonStreamArr, T4CMAREngine mare, T4CTTIoer oer)
		{
			// -1 is the end-of-value result; any path that leaves it at -1 also consumes the two
			// UB2 values read at the end.
			int num = -1;
			try
			{
				if (!readAsNonStreamArr[0])
				{
					// Chunk lengths fit one byte, so a requested size outside 0..255 is rejected
					// before anything is read.
					if (size > 255 || size < 0)
					{
						DatabaseError.throwSqlException(433);
					}
					if (!readHeaderArr[0])
					{
						num = mare.unmarshalUB1();
					}
					else
					{
						// A pending header of 254 means the real chunk length is the next byte.
						// Any other nonzero header is itself the length of a single chunk, e.g. 10
						// means read 10 bytes now and end on the next call.
						if (escapeSequenceArr[0] == 254)
						{
							num = mare.unmarshalUB1();
						}
						else
						{
							if (escapeSequenceArr[0] == 0)
							{
								// A zero header returns 0 without reading the wire or clearing the
								// flags.
								return 0;
							}
							readAsNonStreamArr[0] = true;
							num = escapeSequenceArr[0];
						}
						readHeaderArr[0] = false;
						escapeSequenceArr[0] = 0;
					}
				}
				else
				{
					// This is the call after a single-chunk value: the flag is cleared and num
					// stays -1 to end the stream.
					readAsNonStreamArr[0] = false;
				}
				// A zero length from the wire also ends the value; e.g. chunk lengths 255, 255,
				// 40, 0 give results 255, 255, 40, -1.
				if (num > 0)
				{
					mare.unmarshalNBytes(targetBytesArray, offset, num);
				}
				else
				{
					num = -1;
				}
			}
			catch (BreakNetException)
			{
				// After a break, the next signed byte is read, and a value of 4 makes oer
				// reinitialise and process the error that follows.
				num = (sbyte)mare.unmarshalSB1();
				if (num == 4)
				{
					oer.init();
					oer.processError();
				}
			}
			if (num == -1)
			{
				// Re-arms the header flag for the next value before consuming the two trailing UB2
				// values.
				readHeaderArr[0] = true;
				mare.unmarshalUB2();
				mare.unmarshalUB2();
			}
			return num;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.io.IOException", "java.sql.SQLException" })]
		[LineNumberTable(new byte[]
		{
			39, 255, 8, 71, 108, 145, 210, 140, 158, 142,
			191, 7, 116
		})]
		internal void processIndicator(int num)
		{
			// Which trailing indicator fields are read depends on the type pair, the protocol
			// version and the statement kind. For other statement kinds on version 9200 or later,
			// nothing is read.
			if (internalType == 1 && describeType == 112 || internalType == 23 && describeType == 113)
			{
				mare.unmarshalUB2();
				mare.unmarshalUB2();
			}
			else if (mare.versionNumber < 9200)
			{
				mare.unmarshalSB2();
				if ((sbyte) statement.sqlKind != 1 && (sbyte) statement.sqlKind != 4)
				{
					mare.unmarshalSB2();
				}
			}
			else if ((sbyte) statement.sqlKind == 1 || (sbyte) statement.sqlKind == 4 || isDMLReturnedParam)
			{
				mare.processIndicator(num <= 0, num);
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException", "java.io.IOException" })]
		[LineNumberTable(new byte[]
		{
			87, 136, 142, 162, 98, 238, 70, 179, 213, 137,
			142, 141, 98, 105, 243, 70, 105, 105, 169, 245,
			69, 130, 199, 191, 4, 150, 191, 3, 174, 255,
			51, 71, 135, 223, 2, 208, 226, 72
		})]
		internal override bool unmarshalOneRow()
		{
			// Accessors flagged isUseLess read nothing and only advance the row counter.
			if (isUseLess)
			{
				lastRowProcessed++;
				return false;
			}
			bool result = false;
			int num = indicatorIndex + lastRowProcessed;
			// This first byte is kept in escapeSequenceArr and reused as the header by
			// readStreamFromWire.
			escapeSequenceArr[0] = mare.unmarshalUB1();
			// A null value still has its indicator and a UB4 consumed, so the stream stays
			// aligned. The header is cleared so no stale byte leaks into the next row.
			if (mare.escapeSequenceNull(escapeSequenceArr[0]))
			{
				rowSpaceIndicator[num] = -1;
				mare.processIndicator(false, 0);
				mare.unmarshalUB4();
				escapeSequenceArr[0] = 0;
				lastRowProcessed++;
				return false;
			}
			rowSpaceIndicator[num] = 0;
			readHeaderArr[0] = true;
			readAsNonStreamArr[0] = false;
			// Only in fetch-size mode is the whole value pulled in now. Otherwise true is returned
			// and lastRowProcessed is not advanced, leaving the bytes on the wire for readStream.
			if (statement.connection.useFetchSizeWithLongColumn)
			{
				int num2;
				while (true)
				{
					// Ensures room for a full 255-byte chunk; e.g. a 1000-byte buffer holding 800
					// bytes grows to 4000 first.
					if (data[lastRowProcessed].Length < nbBytesRead[lastRowProcessed] + 255)
					{
						byte[] array = new byte[data[lastRowProcessed].Length * 4];
						ByteCodeHelper.arraycopy_primitive_1(data[lastRowProcessed], 0, array, 0, nbBytesRead[lastRowProcessed]);
						data[lastRowProcessed] = array;
					}
					num2 = T4CLongRawAccessor.readStreamFromWire(data[lastRowProcessed], nbBytesRead[lastRowProcessed], 255, escapeSequenceArr, readHeaderArr, readAsNonStreamArr, mare, ((T4CConnection) statement.connection).oer);
					if (num2 == -1)
					{
						break;
					}
					nbBytesRead[lastRowProcessed] += num2;
				}
				lastRowProcessed++;
			}
			else
			{
				result = true;
			}
			return result;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[] { 160, 125, 113 })]
		internal override void fetchNextColumns()
		{
			statement.continueReadRow(columnPosition);
		}

		[LineNumberTable(new byte[]
		{
			160, 142, 140, 149, 105, 105, 137, 100, 162, 130,
			102, 133, 133, 139, 152, 227, 69, 223, 24
		})]
		[Throws(new string[] { "java.sql.SQLException", "java.io.IOException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override int readStream(byte[] outputBuffer, int outputLength)
		{
			// The buffered branch reads the current row's data; the other branch pulls the next
			// chunk straight from the wire.
			int currentRow = statement.currentRow;
			if (((T4CConnection) statement.connection).useFetchSizeWithLongColumn)
			{
				byte[] array = data[currentRow];
				int num = nbBytesRead[currentRow];
				int num2 = bytesReadSoFar[currentRow];
				if (num2 == num)
				{
					return -1;
				}
				int num3;
				// Copies the smaller of outputLength and what remains; e.g. 1000 buffered, 900
				// already given, outputLength 512 returns 100.
				if (outputLength > num - num2)
				{
					num3 = num - num2;
				}
				else
				{
					num3 = outputLength;
				}
				ByteCodeHelper.arraycopy_primitive_1(array, num2, outputBuffer, 0, num3);
				bytesReadSoFar[currentRow] += num3;
				return num3;
			}
			// outputLength must lie in 0..255 here, because readStreamFromWire checks it as a
			// one-byte chunk length.
			int result = T4CLongRawAccessor.readStreamFromWire(outputBuffer, 0, outputLength, escapeSequenceArr, readHeaderArr, readAsNonStreamArr, mare, ((T4CConnection) statement.connection).oer);
			return result;
		}

		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[]
		{
			161, 49, 200, 156, 144
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override string getString(int row)
		{
			// Cuts the text to twice definedColumnSize characters, e.g. size 4 keeps at most 8; a
			// size of 0 or less applies no limit.
			string text = base.getString(row);
			if (text != null && definedColumnSize > 0 && text.Length > 2 * definedColumnSize)
			{
				text = text.Substring(0, 2 * definedColumnSize);
			}
			return text;
		}
	}
}
