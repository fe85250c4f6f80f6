/*
 * Reads a variable-length value per row from the wire into shared row buffers and converts it to
 * the requested type. Each row's slot in rowSpaceByte starts at columnIndex + row * byteLength and
 * holds a one-byte length followed by the value bytes. rowSpaceIndicator keeps the null flag at
 * indicatorIndex + row and the length at lengthIndex + row. unmarshalOneRow fills a row, while
 * copyRow and saveDataFromOldDefineBuffers duplicate one including its length byte. getObject
 * picks a typed getter from definedColumnType.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;

namespace oracle.jdbc.driver
{
	[Modifiers(Modifiers.Super)]
	internal sealed class T4CVarnumAccessor : VarnumAccessor
	{
		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:40_PST_2008";

		internal T4CMAREngine mare;

		internal bool underlyingLongRaw;

		/// <summary>
		/// One-element result from unmarshalCLR; meta[0] is the byte count read, and 0 is stored as
		/// null.
		/// </summary>
		[Modifiers(Modifiers.Final)]
		internal int[] meta;

		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		static T4CVarnumAccessor()
		{
			_Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 18, 255, 8, 71, 108, 145, 210, 140, 158, 142, 191, 7, 116 })]
		[Throws(new string[] { "java.io.IOException", "java.sql.SQLException" })]
		internal void processIndicator(int num)
		{
			// Consumes the trailing indicator fields after each value; the layout depends on the
			// type pair, protocol version and statement kind.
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

		[LineNumberTable(new byte[] { 160, 162, 136, 154, 142 })]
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

		[LineNumberTable(new byte[]
		{
			72, 136, 142, 226, 69, 200, 139, 115, 142, 142,
			194, 110, 206, 136, 105, 105, 142, 114, 231, 69,
			162, 213, 223, 3, 241, 73, 142, 202, 105, 203,
			241, 69, 169, 206
		})]
		[Throws(new string[] { "java.sql.SQLException", "java.io.IOException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override bool unmarshalOneRow()
		{
			if (isUseLess)
			{
				lastRowProcessed++;
				return false;
			}
			// Without row buffers the value is read into a throwaway 16000-byte array, so the
			// stream stays aligned.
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
			// still have indicator fields to consume.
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
			// Data is written one byte past the slot start with room for byteLength - 1 bytes,
			// keeping the first byte for the length.
			int num3 = columnIndex + lastRowProcessed * byteLength;
			mare.unmarshalCLR(rowSpaceByte, num3 + 1, meta, byteLength - 1);
			// Stores the length as the prefix, e.g. a 3-byte value becomes 3 followed by its three
			// bytes.
			rowSpaceByte[num3] = (byte)meta[0];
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

		[LineNumberTable(new byte[]
		{
			160, 99, 104, 142, 135, 117, 146, 110, 108, 111,
			108, 139, 108, 177, 183, 110
		})]
		[Throws(new string[] { "java.sql.SQLException", "java.io.IOException" })]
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
			// The extra byte covers the length prefix, e.g. a stored length of 5 copies 6 bytes.
			ByteCodeHelper.arraycopy_primitive_1(rowSpaceByte, srcStart, rowSpaceByte, dstStart, num6 + 1);
			lastRowProcessed++;
		}

		[LineNumberTable(new byte[]
		{
			160, 130, 147, 147, 108, 108, 109, 109, 134, 108,
			171, 132, 210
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
			int num6 = oldRawDataOfDefineIndicator[num5];
			rowSpaceIndicator[num4] = (short)num6;
			rowSpaceIndicator[num2] = oldRawDataOfDefineIndicator[num3];
			// A zero length copies no bytes; otherwise the length plus its prefix byte is copied.
			if (num6 != 0)
			{
				ByteCodeHelper.arraycopy_primitive_1(oldRawDataOfDefineBytes, num, rowSpaceByte, dstStart, num6 + 1);
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160, 175, 104, 170, 130, 104, 135, 149, 255, 160,
			116, 72, 234, 69, 170, 180, 181, 244, 69, 180,
			180, 244, 69, 180, 170, 170, 234, 71, 170, 134,
			194
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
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
				// Primitive getters are boxed into java.lang wrapper objects. Null rows give null,
				// and any unlisted type raises error 4.
				switch (definedColumnType)
				{
				case -7:
				case -6:
					return new java.lang.Byte(getByte(row));
				case -5:
					return new java.lang.Long(getLong(row));
				case -4:
				case -3:
				case -2:
					return getBytes(row);
				case -1:
				case 1:
					return getString(row);
				case 2:
				case 3:
					return getBigDecimal(row);
				case 4:
					return new java.lang.Integer(getInt(row));
				case 5:
					return new java.lang.Short(getShort(row));
				case 6:
				case 8:
					return new java.lang.Double(getDouble(row));
				case 7:
					return new java.lang.Float(getFloat(row));
				case 12:
					return getString(row);
				case 16:
					return new java.lang.Boolean(getBoolean(row));
				case 91:
					return getDate(row);
				case 92:
					return getTime(row);
				case 93:
					return getTimestamp(row);
				default:
					DatabaseError.throwSqlException(4);
					break;
				}
			}
			return null;
		}
	}
}
