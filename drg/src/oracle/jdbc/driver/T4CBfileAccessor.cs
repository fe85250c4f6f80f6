/*
 * Reads BFILE column values from the wire into the statement's shared row buffers and turns them
 * back into objects. For each row, unmarshalOneRow reads a locator length and a value through
 * mare. It then calls processIndicator to consume the indicator fields that follow, and records
 * the length and null flag in rowSpaceIndicator. copyRow and saveDataFromOldDefineBuffers copy an
 * earlier row's bytes, length and indicator into the current slot. getObject and getString read
 * those slots back.
 */
using IKVM.Attributes;
using IKVM.Runtime;
using java.lang;
using System.Runtime.CompilerServices;

namespace oracle.jdbc.driver
{
	[Modifiers(Modifiers.Super)]
	internal sealed class T4CBfileAccessor : BfileAccessor
	{
		internal const int maxLength = 530;

		internal T4CMAREngine mare;

		/// <summary>
		/// Element 0 holds the length the engine reports for the value just read, or -1 when the
		/// locator length was zero.
		/// </summary>
		[Modifiers(Modifiers.Final)]
		internal int[] meta;

		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright = null;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:38_PST_2008";

		[LineNumberTable(new byte[]
		{
			39,
			255,
			8,
			71,
			108,
			145,
			210,
			140,
			158,
			142,
			191,
			7,
			116
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.io.IOException",
			"java.sql.SQLException"
		})]
		internal void processIndicator(int length)
		{
			// For these two type pairs two UB2 fields are read and skipped, whatever the server
			// version.
			if (this.internalType == 1 && this.describeType == 112 || this.internalType == 23 && this.describeType == 113)
			{
				this.mare.unmarshalUB2();
				this.mare.unmarshalUB2();
				return;
			}
			// Before version 9200 one SB2 is always consumed, and a second one for sqlKind values
			// other than 1 and 4.
			if (this.mare.versionNumber < 9200)
			{
				this.mare.unmarshalSB2();
				if ((int)((sbyte)this.statement.sqlKind) != 1 && (int)((sbyte)this.statement.sqlKind) != 4)
				{
					this.mare.unmarshalSB2();
				}
			}
			else if ((int)((sbyte)this.statement.sqlKind) == 1 || (int)((sbyte)this.statement.sqlKind) == 4 || this.isDMLReturnedParam)
			{
				// From version 9200 the engine reads the indicator only for sqlKind 1 or 4 or a
				// DML-returned parameter; a length of zero or less is passed as null.
				this.mare.processIndicator(length <= 0, length);
			}
		}

		[LineNumberTable(new byte[]
		{
			26,
			136,
			154,
			142
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal override string getString(int currentRow)
		{
			string @string = base.getString(currentRow);
			// Example: definedColumnSize 5 turns "ABCDEFGH" into "ABCDE"; a size of 0 or less
			// leaves the string whole.
			if (@string != null && this.definedColumnSize > 0 && @string.Length > this.definedColumnSize)
			{
				@string = @string.Substring(0, this.definedColumnSize);
			}
			return @string;
		}

		[LineNumberTable(new byte[]
		{
			87,
			136,
			142,
			226,
			69,
			136,
			141,
			131,
			137,
			135,
			142,
			194,
			139,
			115,
			142,
			142,
			162,
			117,
			110,
			206,
			136,
			105,
			105,
			142,
			114,
			231,
			69,
			162,
			142,
			132,
			137,
			167,
			105,
			201,
			142,
			162,
			190,
			238,
			69,
			202,
			105,
			203,
			113,
			169,
			206
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException",
			"java.io.IOException"
		})]
		internal override bool unmarshalOneRow()
		{
			// A column marked useless reads nothing but still advances the row. Every path returns
			// false.
			if (this.isUseLess)
			{
				this.lastRowProcessed++;
				return false;
			}
			// Without row buffers, the value is still read into a discarded scratch array so the
			// stream stays in step for the next column.
			if (this.rowSpaceIndicator == null)
			{
				int locatorLength = (int)this.mare.unmarshalUB4();
				if (locatorLength == 0)
				{
					this.meta[0] = -1;
					this.processIndicator(0);
					this.lastRowProcessed++;
					return false;
				}
				byte[] array = new byte[16000];
				this.mare.unmarshalCLR(array, 0, this.meta);
				this.processIndicator(this.meta[0]);
				this.lastRowProcessed++;
				return false;
			}
			else
			{
				// Example: columnIndex 100, row 3, byteLength 530 gives data offset 1690;
				// indicator and length slots are one short per row.
				int dataOffset = this.columnIndex + this.lastRowProcessed * this.byteLength;
				int indicatorOffset = this.indicatorIndex + this.lastRowProcessed;
				int lengthOffset = this.lengthIndex + this.lastRowProcessed;
				// The value is null by describe, so nothing is read; only servers before version
				// 9200 still send indicator fields.
				if (this.isNullByDescribe)
				{
					this.rowSpaceIndicator[indicatorOffset] = -1;
					this.rowSpaceIndicator[lengthOffset] = 0;
					this.lastRowProcessed++;
					if (this.mare.versionNumber < 9200)
					{
						this.processIndicator(0);
					}
					return false;
				}
				// A zero locator length means a null value, but processIndicator must still run to
				// consume its indicator fields.
				int locatorLength = (int)this.mare.unmarshalUB4();
				if (locatorLength == 0)
				{
					this.meta[0] = -1;
					this.processIndicator(0);
					this.rowSpaceIndicator[indicatorOffset] = -1;
					this.rowSpaceIndicator[lengthOffset] = 0;
					this.lastRowProcessed++;
					return false;
				}
				// processIndicator runs after the data because the indicator fields follow the
				// value on the wire.
				this.mare.unmarshalCLR(this.rowSpaceByte, dataOffset, this.meta, this.byteLength);
				this.processIndicator(this.meta[0]);
				// A reported length of 0 is stored as null (indicator -1), otherwise as the length
				// with indicator 0.
				if (this.meta[0] == 0)
				{
					this.rowSpaceIndicator[indicatorOffset] = -1;
					this.rowSpaceIndicator[lengthOffset] = 0;
				}
				else
				{
					this.rowSpaceIndicator[lengthOffset] = (short)this.meta[0];
					this.rowSpaceIndicator[indicatorOffset] = 0;
				}
				this.lastRowProcessed++;
				return false;
			}
		}

		[LineNumberTable(new byte[]
		{
			160,
			130,
			104,
			142,
			135,
			117,
			146,
			110,
			108,
			111,
			108,
			139,
			108,
			177,
			181,
			110
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException",
			"java.io.IOException"
		})]
		internal override void copyRow()
		{
			int previousRow;
			// At row 0 the source is the last row of the previous fetch. Example:
			// rowPrefetchInLastFetch 10 copies slot 9 into slot 0.
			if (this.lastRowProcessed == 0)
			{
				previousRow = this.statement.rowPrefetchInLastFetch;
			}
			else
			{
				previousRow = this.lastRowProcessed;
			}
			int dataOffset = this.columnIndex + this.lastRowProcessed * this.byteLength;
			int previousDataOffset = this.columnIndex + (previousRow - 1) * this.byteLength;
			int indicatorOffset = this.indicatorIndex + this.lastRowProcessed;
			int previousIndicatorOffset = this.indicatorIndex + previousRow - 1;
			int lengthOffset = this.lengthIndex + this.lastRowProcessed;
			int previousLengthOffset = this.lengthIndex + previousRow - 1;
			int value = this.rowSpaceIndicator[previousLengthOffset];
			this.rowSpaceIndicator[lengthOffset] = (short)value;
			this.rowSpaceIndicator[indicatorOffset] = this.rowSpaceIndicator[previousIndicatorOffset];
			// Only the stored length is copied, not the full byteLength slot.
			ByteCodeHelper.arraycopy_primitive_1(this.rowSpaceByte, previousDataOffset, this.rowSpaceByte, dataOffset, value);
			this.lastRowProcessed++;
		}

		[LineNumberTable(new byte[]
		{
			160,
			161,
			147,
			147,
			108,
			108,
			109,
			109,
			134,
			108,
			171,
			132,
			208
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal override void saveDataFromOldDefineBuffers(byte[] base_table, char[] base_table_char, short[] base_table_indicator, int currentRowInLastFetch, int currentRow)
		{
			// Both row numbers are 1-based here, hence the -1. The old data comes from the buffers
			// of the last fetch, which use the LastRow index bases.
			int dataOffset = this.columnIndex + (currentRow - 1) * this.byteLength;
			int oldDataOffset = this.columnIndexLastRow + (currentRowInLastFetch - 1) * this.byteLength;
			int indicatorOffset = this.indicatorIndex + currentRow - 1;
			int oldIndicatorOffset = this.indicatorIndexLastRow + currentRowInLastFetch - 1;
			int lengthOffset = this.lengthIndex + currentRow - 1;
			int oldLengthOffset = this.lengthIndexLastRow + currentRowInLastFetch - 1;
			int length = (int)base_table_indicator[oldLengthOffset];
			this.rowSpaceIndicator[lengthOffset] = (short)length;
			this.rowSpaceIndicator[indicatorOffset] = base_table_indicator[oldIndicatorOffset];
			// A zero length copies no bytes; the length and indicator are still carried over.
			if (length != 0)
			{
				ByteCodeHelper.arraycopy_primitive_1(base_table, oldDataOffset, this.rowSpaceByte, dataOffset, length);
			}
		}

		[LineNumberTable(new byte[]
		{
			160,
			191,
			104,
			170,
			130,
			104,
			135,
			146,
			209,
			170,
			134,
			194
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal override object getObject(int currentRow)
		{
			// With no defined type the base class chooses the object.
			if (this.definedColumnType == 0)
			{
				return base.getObject(currentRow);
			}
			if (this.rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			// An indicator of -1 marks a null value, which returns null.
			if ((int)this.rowSpaceIndicator[this.indicatorIndex + currentRow] != -1)
			{
				// Only type -13 is accepted and returns the BFILE; any other defined type raises
				// error 4.
				int columnType = this.definedColumnType;
				if (columnType != -13)
				{
					DatabaseError.throwSqlException(4);
					return null;
				}
				return this.getBFILE(currentRow);
			}
			else
			{
				return null;
			}
		}
	}
}
