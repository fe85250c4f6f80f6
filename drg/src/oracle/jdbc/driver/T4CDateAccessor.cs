/*
 * Reads date column values one row at a time from the wire engine in mare and stores them in the
 * shared row buffers inherited from DateAccessor, then returns them by the defined column type.
 * For each row, unmarshalOneRow writes the value bytes at columnIndex + row × byteLength, the
 * length at lengthIndex + row and a null flag at indicatorIndex + row. It then calls
 * processIndicator to consume the indicator fields that follow, so the stream stays aligned for
 * the next column. copyRow and saveDataFromOldDefineBuffers fill a row slot from an earlier row or
 * from older define buffers without reading the wire, and getObject and getString read those slots
 * back.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;
namespace oracle.jdbc.driver
{
	[Modifiers(Modifiers.Super)]
	internal sealed class T4CDateAccessor : DateAccessor
	{
		/// <summary>
		/// Wire engine that every read in this class goes through; its versionNumber also chooses
		/// the indicator format used in processIndicator.
		/// </summary>
		internal T4CMAREngine mare;
		internal bool underlyingLongRaw;
		[Modifiers(Modifiers.Final)]
		internal int[] meta;
		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static String _Copyright_2004_Oracle_All_Rights_Reserved_;
		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		public const String BUILD_DATE = "Sat_Feb__2_11:39:39_PST_2008";

		[MethodImpl(MethodImplOptions.NoInlining), SpecialName]
		public static void ect()
		{
		}

		/// <summary>
		/// Consumes the indicator fields that follow a column value, so the next read starts in the
		/// right place. For the two internalType/describeType pairs it always skips two UB2 values.
		/// Below version 9200 it reads one SB2, and a second one unless sqlKind is 1 or 4. From
		/// 9200 on it reads nothing unless sqlKind is 1 or 4 or this is a DML returned parameter;
		/// in that case it calls the engine with a flag that is true when length is zero or less.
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
		/// Cuts the base string to definedColumnSize characters when that size is positive; for
		/// example, a size of 10 turns a 19-character result into its first 10 characters. Null
		/// results and a size of 0 pass through unchanged.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 144, 136, 154, 
			142
		}), MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute(typeof(global::java.sql.SQLException))]
		internal override String getString(int currentRow)
		{
			String result = base.getString(currentRow);
			if (result != null && definedColumnSize > 0 && global::java.lang.String.instancehelper_length(result) > definedColumnSize)
			{
				result = global::java.lang.String.instancehelper_substring(result, 0, definedColumnSize);
			}
			return result;
		}
		
		/// <summary>
		/// Reads one row of this column and always returns false; every path advances
		/// lastRowProcessed by exactly one, so the row position stays in step with the other
		/// columns.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			66, 136, 142, 226, 
			69, 200, 139, 115, 
			142, 142, 194, 110, 
			206, 136, 105, 105, 
			142, 114, 231, 69, 
			162, 213, 254, 69, 
			142, 202, 105, 203, 
			113, 169, 206
		}), MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute(typeof(global::java.sql.SQLException), typeof(global::java.io.IOException))]
		internal override bool unmarshalOneRow()
		{
			// An accessor flagged isUseLess reads nothing from the stream here and only moves on
			// to the next row.
			if (isUseLess)
			{
				lastRowProcessed++;
				return false;
			}
			// Without indicator storage, the value is still read into a scratch buffer and its
			// indicators consumed, so the stream is not left in the middle of a column, but
			// nothing is kept.
			if (rowSpaceIndicator == null)
			{
				byte[] discard = new byte[16000];
				mare.unmarshalCLR(discard, 0, meta);
				processIndicator(meta[0]);
				lastRowProcessed++;
				return false;
			}
			int indicatorPos = indicatorIndex + lastRowProcessed;
			int lengthPos = lengthIndex + lastRowProcessed;
			// When the describe already marked the column as null, no value bytes are read; only
			// servers below version 9200 still send indicator fields that must be consumed.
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
			// Each row owns byteLength bytes starting at columnIndex; for example, with
			// columnIndex 0 and byteLength 7, row 3 starts at byte 21.
			int dataPos = columnIndex + lastRowProcessed * byteLength;
			mare.unmarshalCLR(rowSpaceByte, dataPos, meta, byteLength);
			processIndicator(meta[0]);
			// A received length of zero is stored as null (indicator -1, length 0); any other
			// length is kept and the indicator is set to 0.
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
		/// Copies the previous row's bytes, length and indicator into the current slot without
		/// touching the wire.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 81, 104, 142, 
			135, 117, 146, 110, 
			108, 111, 108, 139, 
			108, 177, 181, 110
		}), ThrowsAttribute(typeof(global::java.sql.SQLException), typeof(global::java.io.IOException))]
		internal override void copyRow()
		{
			int previousRow;
			// At the first row of a fetch, the source is the last row of the previous fetch; for
			// example, with rowPrefetchInLastFetch 10 the source is row 9.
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
			int length = (int)storedLength;
			ByteCodeHelper.arraycopy_primitive_1(src, srcPos, dest, destPos, length);
			lastRowProcessed++;
		}
		
		/// <summary>
		/// Copies one row from an older set of define buffers into the current ones. Both row
		/// indices are 1-based, so 1 is subtracted from each, and value bytes are copied only when
		/// the stored length is nonzero.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 112, 147, 147, 
			108, 108, 109, 109, 
			134, 108, 171, 132, 
			208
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
				int length = storedLength;
				ByteCodeHelper.arraycopy_primitive_1(src, srcPos, dest, destPos, length);
			}
		}
		
		/// <summary>
		/// Returns null when the indicator is -1. Otherwise it picks the getter from
		/// definedColumnType: -4, -3 and -2 give bytes, -1, 1 and 12 a string, 91 a date, 92 a time
		/// and 93 a timestamp. Any other code raises error 4, a type of 0 defers to the base class,
		/// and missing indicator storage raises error 21.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 157, 104, 170, 
			130, 104, 135, 149, 
			255, 51, 72, 170, 
			170, 170, 234, 71, 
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
					case -4:
					case -3:
					case -2:
						return getBytes(i);
					case -1:
					case 1:
					case 12:
						return getString(i);
					case 91:
						return getDate(i);
					case 92:
						return getTime(i);
					case 93:
						return getTimestamp(i);
					default:
						DatabaseError.throwSqlException(4);
						return null;
				}
			}
			return null;
		}
		
		static T4CDateAccessor()
		{
			DateAccessor.dxa();
			_Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		}
	}
}
