/*
 * Reads BINARY_DOUBLE column values from the wire into the statement's shared row buffers, and
 * converts them to the type the caller defined. unmarshalOneRow reads each value through mare with
 * unmarshalCLR. processIndicator then consumes the indicator fields that follow, and the length
 * and null flag go into rowSpaceIndicator. copyRow and saveDataFromOldDefineBuffers fill the
 * current slot from an earlier row or from the previous fetch's buffers. getObject, through a
 * switch on definedColumnType, picks which getter reads the slot back.
 */
using IKVM.Attributes;
using IKVM.Runtime;
using java.lang;
using System;
using System.Runtime.CompilerServices;

namespace oracle.jdbc.driver
{
	[Modifiers(Modifiers.Super)]
	internal sealed class T4CBinaryDoubleAccessor : BinaryDoubleAccessor
	{
		internal T4CMAREngine mare;

		internal bool underlyingLongRaw;

		/// <summary>
		/// Element 0 receives the length unmarshalCLR reports for the value just read.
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
			19,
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
			// These type pairs are followed by two UB2 fields, read and dropped regardless of
			// server version.
			if (this.internalType == 1 && this.describeType == 112 || this.internalType == 23 && this.describeType == 113)
			{
				this.mare.unmarshalUB2();
				this.mare.unmarshalUB2();
				return;
			}
			// Servers before 9200 send one SB2, plus a second unless sqlKind is 1 or 4.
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
				// Newer servers send indicator data here only for sqlKind 1 or 4 or a DML-returned
				// parameter; a length of zero or less is reported as null.
				this.mare.processIndicator(length <= 0, length);
			}
		}

		[LineNumberTable(new byte[]
		{
			54,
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
			// Truncation happens only when definedColumnSize is positive. Example: size 3 turns
			// "1.2345" into "1.2".
			if (@string != null && this.definedColumnSize > 0 && @string.Length > this.definedColumnSize)
			{
				@string = @string.Substring(0, this.definedColumnSize);
			}
			return @string;
		}

		[LineNumberTable(new byte[]
		{
			85,
			136,
			142,
			226,
			69,
			200,
			139,
			115,
			142,
			142,
			194,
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
			213,
			254,
			69,
			142,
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
			// Skips the column but keeps the row count moving. Every path returns false.
			if (this.isUseLess)
			{
				this.lastRowProcessed++;
				return false;
			}
			// With no row buffers the value is read into a scratch array and dropped, so later
			// columns start at the right place in the stream.
			if (this.rowSpaceIndicator == null)
			{
				byte[] array = new byte[16000];
				this.mare.unmarshalCLR(array, 0, this.meta);
				this.processIndicator(this.meta[0]);
				this.lastRowProcessed++;
				return false;
			}
			int indicatorOffset = this.indicatorIndex + this.lastRowProcessed;
			int lengthOffset = this.lengthIndex + this.lastRowProcessed;
			// No bytes are sent for this value; only servers before 9200 still send indicator
			// fields, so only they are consumed.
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
			// Example: columnIndex 40, row 2, byteLength 22 puts the value at offset 84.
			int dataOffset = this.columnIndex + this.lastRowProcessed * this.byteLength;
			this.mare.unmarshalCLR(this.rowSpaceByte, dataOffset, this.meta, this.byteLength);
			// Must follow unmarshalCLR, since the indicator fields come after the data.
			this.processIndicator(this.meta[0]);
			// A zero length is stored as null; otherwise the length is kept and the indicator set
			// to 0.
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

		[LineNumberTable(new byte[]
		{
			160,
			100,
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
			// At the first row of a fetch, the value is copied from the last row of the previous
			// fetch, at slot rowPrefetchInLastFetch - 1.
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
			// Copies only the bytes given by the stored length of the source row.
			ByteCodeHelper.arraycopy_primitive_1(this.rowSpaceByte, previousDataOffset, this.rowSpaceByte, dataOffset, value);
			this.lastRowProcessed++;
		}

		[LineNumberTable(new byte[]
		{
			160,
			131,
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
			// Rows are numbered from 1 here. Old positions use the LastRow index bases of the
			// previous fetch's buffers, passed in as base_table and base_table_indicator.
			int dataOffset = this.columnIndex + (currentRow - 1) * this.byteLength;
			int oldDataOffset = this.columnIndexLastRow + (currentRowInLastFetch - 1) * this.byteLength;
			int indicatorOffset = this.indicatorIndex + currentRow - 1;
			int oldIndicatorOffset = this.indicatorIndexLastRow + currentRowInLastFetch - 1;
			int lengthOffset = this.lengthIndex + currentRow - 1;
			int oldLengthOffset = this.lengthIndexLastRow + currentRowInLastFetch - 1;
			int length = (int)base_table_indicator[oldLengthOffset];
			this.rowSpaceIndicator[lengthOffset] = (short)length;
			this.rowSpaceIndicator[indicatorOffset] = base_table_indicator[oldIndicatorOffset];
			// No data is copied for a zero length, but the length and null flag still are.
			if (length != 0)
			{
				ByteCodeHelper.arraycopy_primitive_1(base_table, oldDataOffset, this.rowSpaceByte, dataOffset, length);
			}
		}

		[LineNumberTable(new byte[]
		{
			160,
			158,
			104,
			170,
			130,
			104,
			135,
			149,
			255,
			121,
			72,
			234,
			69,
			234,
			69,
			180,
			170,
			180,
			180,
			181,
			180,
			244,
			71,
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
			if (this.definedColumnType == 0)
			{
				return base.getObject(currentRow);
			}
			if (this.rowSpaceIndicator == null)
			{
				// Error 21 is raised when there are no row buffers to read from.
				DatabaseError.throwSqlException(21);
			}
			// An indicator of -1 means null, and null is returned whatever the defined type.
			if ((int)this.rowSpaceIndicator[this.indicatorIndex + currentRow] != -1)
			{
				// Each defined type code chooses a getter; numeric results are boxed as Java
				// objects, and 101 returns the BINARY_DOUBLE value itself.
				switch (this.definedColumnType)
				{
					case -6:
						return new java.lang.Byte(this.getByte(currentRow));
					case -5:
						return new java.lang.Long(this.getLong(currentRow));
					case -4:
					case -3:
					case -2:
						return this.getBytes(currentRow);
					case -1:
					case 1:
					case 12:
						return this.getString(currentRow);
					case 2:
					case 3:
						return this.getBigDecimal(currentRow);
					case 4:
						return new java.lang.Integer(this.getInt(currentRow));
					case 5:
						return new java.lang.Short(this.getShort(currentRow));
					case 6:
					case 8:
						return new java.lang.Double(this.getDouble(currentRow));
					case 7:
						return new java.lang.Float(this.getFloat(currentRow));
					case 101:
						return this.getBINARY_DOUBLE(currentRow);
					default:
						// A type code not listed raises error 4.
						DatabaseError.throwSqlException(4);
						return null;
				}
			}
			return null;
		}
	}
}
