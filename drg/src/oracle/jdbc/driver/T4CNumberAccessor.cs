/*
 * Reads one column's byte-encoded values off the wire through mare into the shared row buffers,
 * one row per call, and hands them back as objects. unmarshalOneRow stores each value in
 * rowSpaceByte as a length byte followed by the data, and puts a null flag and a length in
 * rowSpaceIndicator. processIndicator then consumes the trailing indicator fields, whose layout
 * depends on the protocol version and the statement kind. copyRow repeats the previous row's
 * entry, and saveDataFromOldDefineBuffers moves entries from earlier buffers into the current
 * ones.
 */
using System;
using System.Runtime.CompilerServices;

namespace oracle.jdbc.driver
{
	[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Super)]
	internal sealed class T4CNumberAccessor : NumberAccessor
	{
		/// <summary>
		/// Source of every wire read in this class; its versionNumber selects the indicator layout.
		/// </summary>
		internal T4CMAREngine mare;

		internal bool underlyingLongRaw;

		/// <summary>
		/// Out-parameter for unmarshalCLR: slot 0 receives the byte length read, which becomes both
		/// the stored length and the null test.
		/// </summary>
		[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Final)]
		internal int[] meta;

		[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Private | global::IKVM.Attributes.Modifiers.Static | global::IKVM.Attributes.Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:39_PST_2008";

		/// <exception cref="T:java.io.IOException" />
		/// <exception cref="T:java.sql.SQLException" />
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void processIndicator(int col_len)
		{
			// For these two internal/describe type pairs the indicator is two unsigned 2-byte
			// fields, read and dropped whatever the version or statement kind.
			if (internalType == 1 && describeType == 112)
			{
				mare.unmarshalUB2();
				mare.unmarshalUB2();
				return;
			}
			if (internalType == 23 && describeType == 113)
			{
				mare.unmarshalUB2();
				mare.unmarshalUB2();
				return;
			}
			// Below version 9200 one signed 2-byte field is read, and a second follows unless
			// sqlKind is 1 or 4.
			if (mare.versionNumber < 9200)
			{
				mare.unmarshalSB2();
				if ((sbyte)statement.sqlKind != 1 && (sbyte)statement.sqlKind != 4)
				{
					mare.unmarshalSB2();
				}
			}
			else
			{
				// From 9200 on, only sqlKind 1 or 4 or a returned DML parameter carries indicator
				// data, and the engine is told whether col_len is zero or negative.
				if ((sbyte)statement.sqlKind == 1 || (sbyte)statement.sqlKind == 4 || isDMLReturnedParam)
				{
					bool b = col_len <= 0;
					mare.processIndicator(b, col_len);
				}
			}
		}

		/// <exception cref="T:java.sql.SQLException" />
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override string getString(int rowIndex)
		{
			string text = base.getString(rowIndex);
			// A positive definedColumnSize cuts the text, e.g. size 5 turns "12345.67" into
			// "12345".
			if (text != null && definedColumnSize > 0 && java.lang.String.instancehelper_length(text) > definedColumnSize)
			{
				text = java.lang.String.instancehelper_substring(text, 0, definedColumnSize);
			}
			return text;
		}

		/// <exception cref="T:java.io.IOException" />
		/// <exception cref="T:java.sql.SQLException" />
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override bool unmarshalOneRow()
		{
			// No wire data is read here; only the row counter moves, so later rows keep their
			// slots.
			if (isUseLess)
			{
				lastRowProcessed++;
				return false;
			}
			// With no row buffer the value is read into a throwaway buffer and its indicator is
			// still consumed, so the stream advances past this column.
			if (rowSpaceIndicator == null)
			{
				byte[] bytes = new byte[16000];
				mare.unmarshalCLR(bytes, 0, meta);
				processIndicator(meta[0]);
				lastRowProcessed++;
				return false;
			}
			int num = indicatorIndex + lastRowProcessed;
			int num2 = lengthIndex + lastRowProcessed;
			// A column described as null gets indicator -1 and length 0 without reading data, and
			// only older protocols still have indicator fields to consume.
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
			// Each row owns byteLength bytes: byte 0 holds the length and at most byteLength - 1
			// data bytes follow, so row 3 with byteLength 22 starts at columnIndex + 66.
			int num3 = columnIndex + lastRowProcessed * byteLength;
			mare.unmarshalCLR(rowSpaceByte, num3 + 1, meta, byteLength - 1);
			rowSpaceByte[num3] = (byte)meta[0];
			processIndicator(meta[0]);
			// A zero length is recorded as null (indicator -1).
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

		/// <exception cref="T:java.sql.SQLException" />
		/// <exception cref="T:java.io.IOException" />
		internal override void copyRow()
		{
			int num;
			// The source slot is num - 1, which at row 0 is the last row of the previous fetch.
			if (lastRowProcessed == 0)
			{
				num = statement.rowPrefetchInLastFetch;
			}
			else
			{
				num = lastRowProcessed;
			}
			int num2 = columnIndex + lastRowProcessed * byteLength;
			int num3 = columnIndex + (num - 1) * byteLength;
			int num4 = indicatorIndex + lastRowProcessed;
			int num5 = indicatorIndex + num - 1;
			int num6 = lengthIndex + lastRowProcessed;
			int num7 = lengthIndex + num - 1;
			int num8 = (int)rowSpaceIndicator[num7];
			rowSpaceIndicator[num6] = (short)num8;
			rowSpaceIndicator[num4] = rowSpaceIndicator[num5];
			// Copies the length byte plus num8 data bytes, e.g. length 4 copies 5 bytes.
			Array.Copy(rowSpaceByte, num3, rowSpaceByte, num2, num8 + 1);
			lastRowProcessed++;
		}

		/// <exception cref="T:java.sql.SQLException" />
		internal override void saveDataFromOldDefineBuffers(byte[] tempBytes, char[] tempChars, short[] tempIndicators, int indexOld, int indexNew)
		{
			// indexOld and indexNew are 1-based; old offsets use the LastRow bases into the temp
			// arrays, and new offsets use the current bases into the row buffers.
			int num = columnIndex + (indexNew - 1) * byteLength;
			int num2 = columnIndexLastRow + (indexOld - 1) * byteLength;
			int num3 = indicatorIndex + indexNew - 1;
			int num4 = indicatorIndexLastRow + indexOld - 1;
			int num5 = lengthIndex + indexNew - 1;
			int num6 = lengthIndexLastRow + indexOld - 1;
			int num7 = (int)tempIndicators[num6];
			rowSpaceIndicator[num5] = (short)num7;
			rowSpaceIndicator[num3] = tempIndicators[num4];
			// With length 0 no data bytes are copied; only the indicator and length carry over.
			if (num7 != 0)
			{
				Array.Copy(tempBytes, num2, rowSpaceByte, num, num7 + 1);
			}
		}

		/// <exception cref="T:java.sql.SQLException" />
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override object getObject(int index)
		{
			// With no defined type the base conversion applies; otherwise definedColumnType picks
			// the getter below.
			if (definedColumnType == 0)
			{
				return base.getObject(index);
			}
			if (rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			// Indicator -1 marks null for every defined type.
			if ((int)rowSpaceIndicator[indicatorIndex + index] == -1)
			{
				return null;
			}
			int num = definedColumnType;
			switch (num)
			{
			case -7:
			case 16:
				return new java.lang.Boolean(getBoolean(index));
			case -6:
				return new java.lang.Byte(getByte(index));
			case -5:
				return new java.lang.Long(getLong(index));
			case -4:
			case -3:
			case -2:
				return getBytes(index);
			case -1:
			case 1:
			case 12:
				return getString(index);
			case 2:
			case 3:
				return getBigDecimal(index);
			case 4:
				return new java.lang.Integer(getInt(index));
			case 5:
				return new java.lang.Short(getShort(index));
			case 6:
			case 8:
				return new java.lang.Double(getDouble(index));
			case 7:
				return new java.lang.Float(getFloat(index));
			case 91:
				return getDate(index);
			case 92:
				return getTime(index);
			case 93:
				return getTimestamp(index);
			// Codes not listed raise SQL error 4.
			default:
				DatabaseError.throwSqlException(4);
				return null;
			}
		}
	}
}
