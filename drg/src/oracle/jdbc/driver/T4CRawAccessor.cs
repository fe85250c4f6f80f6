/*
 * Reads raw column values from the wire engine into the shared row buffers inherited from
 * RawAccessor, one row per unmarshalOneRow call, and returns them as bytes, RAW objects or
 * strings. Each row slot of byteLength bytes starts with a two-byte big-endian length followed by
 * the value, so reads and copies are offset by 2. When underlyingLongRaw is set, the value is
 * pulled in chunks of up to 255 bytes through T4CLongRawAccessor.readStreamFromWire, and whatever
 * does not fit in the slot is read and dropped. getString and getBytes shorten results to the
 * defined column size when one is set.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;
namespace oracle.jdbc.driver
{
	[Modifiers(Modifiers.Super)]
	internal sealed class T4CRawAccessor : RawAccessor
	{
		/// <summary>
		/// Engine used for every read; its versionNumber chooses the indicator layout.
		/// </summary>
		internal T4CMAREngine mare;
		internal bool underlyingLongRaw;
		[Modifiers(Modifiers.Final)]
		internal int[] meta;
		[Modifiers(Modifiers.Final)]
		internal int[] escapeSequenceArr;
		[Modifiers(Modifiers.Final)]
		internal bool[] readHeaderArr;
		[Modifiers(Modifiers.Final)]
		internal bool[] readAsNonStreamArr;
		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		public const String BUILD_DATE = "Sat_Feb__2_11:39:39_PST_2008";
		
		/// <summary>
		/// Consumes the indicator fields after a value in the same way as processIndicator in the
		/// date and result set accessors. It skips two UB2 values for the listed type pairs, reads
		/// one or two SB2 values below version 9200 depending on sqlKind, and from 9200 on calls
		/// the engine only for sqlKind 1 or 4 or a DML returned parameter.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			18, 255, 8, 71, 108,
			145, 210, 140, 158, 142,
			191, 7, 116
		}), MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute(typeof(global::java.io.IOException), typeof(global::java.sql.SQLException))]
		internal void processIndicator(int length)
		{
			if (internalType == 1 && describeType == 112 || internalType == 23 && describeType == 113)
			{
				mare.unmarshalUB2();
				mare.unmarshalUB2();
			}
			else
			{
				if (mare.versionNumber < 9200)
				{
					mare.unmarshalSB2();
					if (statement.sqlKind != 1 && statement.sqlKind != 4)
					{
						mare.unmarshalSB2();
					}
				}
				else
				{
					if (statement.sqlKind != 1 && statement.sqlKind != 4 && !isDMLReturnedParam)
					{
						return;
					}
					mare.processIndicator(length <= 0, length);
				}
			}
		}
		
		/// <summary>
		/// The limit is twice definedColumnSize characters; for example, a size of 4 caps the
		/// string at 8 characters. A null string or a size of 0 is left alone.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 227, 200, 156, 
			144
		}), MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute(typeof(global::java.sql.SQLException))]
		internal override String getString(int currentRow)
		{
			String result = base.getString(currentRow);
			if (result != null && definedColumnSize > 0 && global::java.lang.String.instancehelper_length(result) > definedColumnSize * 2)
			{
				result = global::java.lang.String.instancehelper_substring(result, 0, definedColumnSize * 2);
			}
			return result;
		}
		
		/// <summary>
		/// Reads one raw value into the current row slot, writes its length prefix and indicators,
		/// advances lastRowProcessed by one and always returns false.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			69, 136, 142, 194, 
			110, 110, 149, 235, 
			69, 200, 139, 115, 
			142, 142, 226, 69, 
			136, 105, 105, 142, 
			114, 231, 69, 226, 
			69, 255, 8, 71, 
			179, 213, 137, 142, 
			210, 99, 99, 104, 
			133, 105, 137, 136, 
			188, 140, 106, 131, 
			223, 30, 136, 138, 
			103, 140, 209, 141, 
			178, 236, 69, 106, 
			130, 234, 69, 121, 
			249, 73, 104, 142, 
			202, 105, 203, 241, 
			69, 169, 206
		}), MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute(typeof(global::java.sql.SQLException), typeof(global::java.io.IOException))]
		internal override bool unmarshalOneRow()
		{
			if (isUseLess)
			{
				lastRowProcessed++;
				return false;
			}
			int indicatorPos = indicatorIndex + lastRowProcessed;
			int lengthPos = lengthIndex + lastRowProcessed;
			// The slot for row r starts at columnIndex + r × byteLength; the first two bytes hold
			// the length, so the value has byteLength − 2 bytes of room.
			int dataPos = columnIndex + lastRowProcessed * byteLength;
			if (!underlyingLongRaw)
			{
				if (rowSpaceIndicator == null)
				{
					byte[] discard = new byte[16000];
					mare.unmarshalCLR(discard, 0, meta);
					processIndicator(meta[0]);
					lastRowProcessed++;
					return false;
				}
				if (isNullByDescribe)
				{
					rowSpaceIndicator[indicatorPos] = -1;
					rowSpaceIndicator[lengthPos] = 0;
					lastRowProcessed++;
					if (mare.versionNumber < 9200)
					{
						processIndicator(0);
					}
					return false;
				}
				// The value is written after the two prefix bytes, with at most byteLength − 2
				// bytes of room.
				mare.unmarshalCLR(rowSpaceByte, dataPos + 2, meta, byteLength - 2);
			}
			else
			{
				// In the long raw path the first byte is tested as an escape code. For a null
				// escape the length becomes 0, the engine's processIndicator is called with false
				// and 0, and one UB4 is consumed.
				escapeSequenceArr[0] = mare.unmarshalUB1();
				if (mare.escapeSequenceNull(escapeSequenceArr[0]))
				{
					meta[0] = 0;
					mare.processIndicator(false, 0);
					mare.unmarshalUB4();
				}
				else
				{
					int bytesRead = 0;
					int totalRead = 0;
					byte[] buffer = rowSpaceByte;
					int offset = dataPos + 2;
					readHeaderArr[0] = true;
					readAsNonStreamArr[0] = false;
					// Reads chunks until readStreamFromWire returns -1. Bytes go straight into the
					// row slot while another 255-byte chunk still fits; after that a 255-byte
					// scratch buffer is used and only the part that fits is copied across. Example
					// with byteLength 602 (600 bytes of room) and full chunks: two reads fill 510
					// bytes, and 510 + 255 exceeds 600, so the scratch buffer takes over. The
					// third chunk then adds 90 bytes for a total of 600, and later chunks are
					// dropped.
					while (bytesRead != -1)
					{
						if (buffer == rowSpaceByte && totalRead + 255 > byteLength - 2)
						{
							buffer = new byte[255];
						}
						// With the scratch buffer every read starts at offset 0, overwriting the
						// previous chunk.
						if (buffer != rowSpaceByte)
						{
							offset = 0;
						}
						bytesRead = T4CLongRawAccessor.readStreamFromWire(buffer, offset, 255, escapeSequenceArr, readHeaderArr, readAsNonStreamArr, mare, ((T4CConnection)statement.connection).oer);
						if (bytesRead != -1)
						{
							if (buffer == rowSpaceByte)
							{
								totalRead += bytesRead;
								offset += bytesRead;
							}
							else
							{
								if (byteLength - 2 - totalRead > 0)
								{
									int remaining = Math.Min(byteLength - 2 - totalRead, bytesRead);
									byte[] src = buffer;
									int srcPos = 0;
									byte[] dest = rowSpaceByte;
									int destPos = dataPos + 2 + totalRead;
									int length = remaining;
									ByteCodeHelper.arraycopy_primitive_1(src, srcPos, dest, destPos, length);
									totalRead += remaining;
								}
							}
						}
					}
					// totalRead never exceeds byteLength − 2, so the stored length matches what is
					// actually in the slot.
					meta[0] = totalRead;
				}
			}
			// Writes the length as two big-endian bytes ahead of the value; a length of 300
			// becomes the bytes 1 and 44.
			rowSpaceByte[dataPos] = (byte)((meta[0] & 65280) >> 8);
			rowSpaceByte[dataPos + 1] = (byte)(meta[0] & 255);
			// The long raw path skips this call; only the regular path reads indicator fields
			// after the value here.
			if (!underlyingLongRaw)
			{
				processIndicator(meta[0]);
			}
			// A length of zero is recorded as null (indicator -1, length 0); any other length is
			// stored and the indicator set to 0.
			if (meta[0] == 0)
			{
				rowSpaceIndicator[indicatorPos] = -1;
				rowSpaceIndicator[lengthPos] = 0;
			}
			else
			{
				rowSpaceIndicator[lengthPos] = (short)meta[0];
				rowSpaceIndicator[indicatorPos] = 0;
			}
			lastRowProcessed++;
			return false;
		}
		
		/// <summary>
		/// Copies the previous row into the current slot, including the two prefix bytes, which is
		/// why the copy length is storedLength + 2. At the first row of a fetch, the source is the
		/// last row of the previous fetch, at index rowPrefetchInLastFetch − 1.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 169, 104, 142, 
			135, 117, 146, 110, 
			108, 111, 108, 139, 
			108, 177, 183, 110
		}), ThrowsAttribute(typeof(global::java.sql.SQLException), typeof(global::java.io.IOException))]
		internal override void copyRow()
		{
			int previousRow;
			if (lastRowProcessed == 0)
			{
				previousRow = statement.rowPrefetchInLastFetch;
			}
			else
			{
				previousRow = lastRowProcessed;
			}
			int targetData = columnIndex + lastRowProcessed * byteLength;
			int sourceData = columnIndex + (previousRow - 1) * byteLength;
			int targetIndicator = indicatorIndex + lastRowProcessed;
			int sourceIndicator = indicatorIndex + (previousRow - 1);
			int targetLength = lengthIndex + lastRowProcessed;
			int sourceLength = lengthIndex + (previousRow - 1);
			short storedLength = rowSpaceIndicator[sourceLength];
			rowSpaceIndicator[targetLength] = storedLength;
			rowSpaceIndicator[targetIndicator] = rowSpaceIndicator[sourceIndicator];
			byte[] src = rowSpaceByte;
			int srcPos = sourceData;
			byte[] dest = rowSpaceByte;
			int destPos = targetData;
			int length = (int)storedLength + 2;
			ByteCodeHelper.arraycopy_primitive_1(src, srcPos, dest, destPos, length);
			lastRowProcessed++;
		}
		
		/// <summary>
		/// Moves one row from older define buffers into the current ones using 1-based row indices.
		/// When the stored length is nonzero, it copies that many bytes plus the two prefix bytes.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 200, 147, 147, 
			108, 108, 109, 109, 
			134, 108, 171, 132, 
			210
		}), ThrowsAttribute(typeof(global::java.sql.SQLException))]
		internal override void saveDataFromOldDefineBuffers(byte[] oldDefineBytes, char[] oldDefineChars, short[] oldDefineIndicators, int rowIndexLastRow, int rowIndexCurrentRow)
		{
			int targetData = columnIndex + (rowIndexCurrentRow - 1) * byteLength;
			int sourceData = columnIndexLastRow + (rowIndexLastRow - 1) * byteLength;
			int targetIndicator = indicatorIndex + (rowIndexCurrentRow - 1);
			int sourceIndicator = indicatorIndexLastRow + (rowIndexLastRow - 1);
			int targetLength = lengthIndex + (rowIndexCurrentRow - 1);
			int sourceLength = lengthIndexLastRow + (rowIndexLastRow - 1);
			int storedLength = (int)oldDefineIndicators[sourceLength];
			rowSpaceIndicator[targetLength] = (short)storedLength;
			rowSpaceIndicator[targetIndicator] = oldDefineIndicators[sourceIndicator];
			if (storedLength != 0)
			{
				byte[] src = oldDefineBytes;
				int srcPos = sourceData;
				byte[] dest = rowSpaceByte;
				int destPos = targetData;
				int length = storedLength + 2;
				ByteCodeHelper.arraycopy_primitive_1(src, srcPos, dest, destPos, length);
			}
		}
		
		/// <summary>
		/// Returns null when the indicator is -1. Otherwise type -2 returns getRAW, -1, 1 and 12
		/// return getString, and other codes raise error 4. A defined type of 0 uses the base
		/// class, and missing indicator storage raises error 21.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 240, 104, 170, 
			130, 104, 135, 146, 
			255, 8, 72, 170, 
			170, 134, 194
		}), MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute(typeof(global::java.sql.SQLException))]
		internal override global::System.Object getObject(int i)
		{
			if (definedColumnType == 0)
			{
				return base.getObject(i);
			}
			if (rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (rowSpaceIndicator[indicatorIndex + i] != -1)
			{
				int columnType = definedColumnType;
				switch (columnType)
				{
					case -2:
						return getRAW(i);
					case -1:
					case 1:
					case 12:
						return getString(i);
					default:
						DatabaseError.throwSqlException(4);
						return null;
				}
			}
			return null;
		}
		
		/// <summary>
		/// Returns at most definedColumnSize bytes; with a size of 3, a 5-byte result becomes a new
		/// array holding its first 3 bytes. Null results, a size of 0 and results that are already
		/// short enough are returned unchanged.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161, 21, 136, 214, 
			140, 143, 162
		}), MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute(typeof(global::java.sql.SQLException))]
		internal override byte[] getBytes(int i)
		{
			byte[] array = base.getBytes(i);
			if (array != null && definedColumnSize > 0 && definedColumnSize < array.Length)
			{
				byte[] array2 = new byte[definedColumnSize];
				ByteCodeHelper.arraycopy_primitive_1(array, 0, array2, 0, definedColumnSize);
				array = array2;
			}
			return array;
		}
		
		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static String _Copyright_2004_Oracle_All_Rights_Reserved_;
	}
}
