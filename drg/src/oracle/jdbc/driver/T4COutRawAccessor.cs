/*
 * Reads a binary out value per row from the wire into shared row buffers and returns it as bytes,
 * text or an object. Each row's bytes sit in rowSpaceByte at columnIndex + row * byteLength.
 * rowSpaceIndicator holds that row's null flag at indicatorIndex + row and its length at
 * lengthIndex + row. unmarshalOneRow fills these three slots, copyRow repeats the previous row,
 * and saveDataFromOldDefineBuffers carries a row over from older buffers. getBytes and getObject
 * read the slots back using the same offsets.
 */
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;
using java.lang;

namespace oracle.jdbc.driver
{
	[Modifiers(Modifiers.Super)]
	internal sealed class T4COutRawAccessor : OutRawAccessor
	{
		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:39_PST_2008";

		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		internal T4CMAREngine mare;

		[Modifiers(Modifiers.Final)]
		internal int[] meta;

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 159, 189, 255, 8, 71, 108, 145, 210, 140, 158, 142, 191, 7, 116 })]
		[Throws(new string[] { "java.io.IOException", "java.sql.SQLException" })]
		internal void processIndicator(int num)
		{
			// Called after each value with its length, so that the trailing indicator fields on
			// the wire are consumed.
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

		[LineNumberTable(new byte[] { 160, 123, 136, 154, 142 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override string getString(int row)
		{
			// Truncates the base text to definedColumnSize characters when that size is positive.
			string text = base.getString(row);
			if (text != null && definedColumnSize > 0 && text.Length > definedColumnSize)
			{
				text = text.Substring(0, definedColumnSize);
			}
			return text;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[]
		{
			160, 136, 130, 104, 199, 146, 112, 144, 135, 175
		})]
		internal override byte[] getBytes(int row)
		{
			byte[] result = null;
			if (rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			// An indicator of -1 gives null. Otherwise exactly the stored length is copied into a
			// new array, e.g. 6 bytes starting at columnIndex + 2 * byteLength for row 2.
			if (rowSpaceIndicator[indicatorIndex + row] != -1)
			{
				int num = rowSpaceIndicator[lengthIndex + row];
				int srcStart = columnIndex + byteLength * row;
				result = new byte[num];
				ByteCodeHelper.arraycopy_primitive_1(rowSpaceByte, srcStart, result, 0, num);
			}
			return result;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException", "java.io.IOException" })]
		[LineNumberTable(new byte[]
		{
			45, 136, 142, 226, 69, 200, 139, 115, 142, 142,
			194, 110, 206, 136, 105, 105, 142, 114, 231, 69,
			162, 213, 254, 69, 142, 202, 105, 203, 113, 169,
			206
		})]
		internal override bool unmarshalOneRow()
		{
			if (isUseLess)
			{
				lastRowProcessed++;
				return false;
			}
			// Without row buffers the value is still read into a throwaway 16000-byte array, so
			// the stream stays aligned.
			if (rowSpaceIndicator == null)
			{
				byte[] array = new byte[16000];
				mare.unmarshalCLR(array, 0, meta);
				processIndicator(meta[0]);
				lastRowProcessed++;
				return false;
			}
			int num = indicatorIndex + lastRowProcessed;
			int num2 = lengthIndex + lastRowProcessed;
			// For a null known from describe, no value bytes are read; only versions below 9200
			// still carry indicator fields to consume.
			if (isNullByDescribe)
			{
				rowSpaceIndicator[num] = -1;
				rowSpaceIndicator[num2] = 0;
				lastRowProcessed++;
				if (mare.versionNumber < 9200)
				{
					processIndicator(0);
				}
				return false;
			}
			int dstOffset = columnIndex + lastRowProcessed * byteLength;
			// At most byteLength bytes land in this row's slot, e.g. row 3 with byteLength 100
			// starts at columnIndex + 300.
			mare.unmarshalCLR(rowSpaceByte, dstOffset, meta, byteLength);
			processIndicator(meta[0]);
			// A zero length is recorded as null with length 0.
			if (meta[0] == 0)
			{
				rowSpaceIndicator[num] = -1;
				rowSpaceIndicator[num2] = 0;
			}
			else
			{
				rowSpaceIndicator[num2] = (short)meta[0];
				rowSpaceIndicator[num] = 0;
			}
			lastRowProcessed++;
			return false;
		}

		[Throws(new string[] { "java.sql.SQLException", "java.io.IOException" })]
		[LineNumberTable(new byte[]
		{
			124, 104, 142, 135, 117, 146, 110, 108, 111, 108,
			139, 108, 177, 181, 110
		})]
		internal override void copyRow()
		{
			int num;
			// At row 0 the source is the last row of the previous fetch; otherwise it is the row
			// just before.
			if (lastRowProcessed == 0)
			{
				num = statement.rowPrefetchInLastFetch;
			}
			else
			{
				num = lastRowProcessed;
			}
			int dstStart = columnIndex + lastRowProcessed * byteLength;
			int srcStart = columnIndex + (num - 1) * byteLength;
			int num2 = indicatorIndex + lastRowProcessed;
			int num3 = indicatorIndex + num - 1;
			int num4 = lengthIndex + lastRowProcessed;
			int num5 = lengthIndex + num - 1;
			int num6 = rowSpaceIndicator[num5];
			rowSpaceIndicator[num4] = (short)num6;
			rowSpaceIndicator[num2] = rowSpaceIndicator[num3];
			// Copies only the stored length of bytes, after the length and null flag have been
			// copied.
			ByteCodeHelper.arraycopy_primitive_1(rowSpaceByte, srcStart, rowSpaceByte, dstStart, num6);
			lastRowProcessed++;
		}

		[LineNumberTable(new byte[]
		{
			160, 91, 147, 147, 108, 108, 109, 109, 134, 108,
			171, 132, 208
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override void saveDataFromOldDefineBuffers(byte[] oldRawDataOfDefineBytes, char[] oldRawDataOfDefineChars, short[] oldRawDataOfDefineIndicator, int lastRow, int currentRow)
		{
			// Row numbers here count from 1, hence the -1. The source offsets come from the old
			// buffers' LastRow indexes.
			int dstStart = columnIndex + (currentRow - 1) * byteLength;
			int num = columnIndexLastRow + (lastRow - 1) * byteLength;
			int num2 = indicatorIndex + currentRow - 1;
			int num3 = indicatorIndexLastRow + lastRow - 1;
			int num4 = lengthIndex + currentRow - 1;
			int num5 = lengthIndexLastRow + lastRow - 1;
			short num6 = (short)oldRawDataOfDefineIndicator[num5];
			rowSpaceIndicator[num4] = num6;
			rowSpaceIndicator[num2] = oldRawDataOfDefineIndicator[num3];
			// A zero length copies the length and flag but no bytes.
			if (num6 != 0)
			{
				ByteCodeHelper.arraycopy_primitive_1(oldRawDataOfDefineBytes, num, rowSpaceByte, dstStart, num6);
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[]
		{
			160, 158, 104, 170, 130, 104, 135, 149, 255, 53,
			72, 170, 234, 69, 170, 134, 194
		})]
		internal override object getObject(int row)
		{
			// With no defined type the base class does the conversion.
			if (definedColumnType == 0)
			{
				return base.getObject(row);
			}
			if (rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (rowSpaceIndicator[indicatorIndex + row] != -1)
			{
				// Each listed definedColumnType maps to one getter; a non-null row of any other
				// type raises error 4.
				switch (definedColumnType)
				{
				case -4:
				case -3:
					return getBytes(row);
				case -2:
					return getRAW(row);
				case -1:
				case 1:
				case 12:
					return getString(row);
				default:
					DatabaseError.throwSqlException(4);
					break;
				}
			}
			return null;
		}
	}
}
