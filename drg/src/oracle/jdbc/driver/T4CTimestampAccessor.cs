/*
 * Unmarshals a timestamp column row by row into shared row buffers and converts stored rows back
 * out. unmarshalOneRow reads each value with unmarshalCLR straight into the row's rowSpaceByte
 * slot and records the length and null marker in rowSpaceIndicator. processIndicator then consumes
 * the fields that follow. copyRow and saveDataFromOldDefineBuffers move stored rows, and getObject
 * dispatches on definedColumnType to the date, time, timestamp, string or byte getters. The static
 * constructor runs TimestampAccessor.dxw() once, before first use of the class.
 */
namespace oracle.jdbc.driver
{
	using ByteCodeHelper = IKVM.Runtime.ByteCodeHelper;

	internal sealed class T4CTimestampAccessor : TimestampAccessor
	{
		internal T4CMAREngine mare;
		internal bool underlyingLongRaw;
		internal int[] meta;
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:40_PST_2008";

		/// <summary>
		/// The read depends first on internalType and describeType, then on mare.versionNumber
		/// below 9200, then on the statement kind. Older versions read one SB2, or two when sqlKind
		/// is neither 1 nor 4.
		/// </summary>
		internal void processIndicator(int length)
		{
			if (this.internalType == 1 && this.describeType == 112 || this.internalType == 23 && this.describeType == 113)
			{
				this.mare.unmarshalUB2();
				this.mare.unmarshalUB2();
			}
			else if (this.mare.versionNumber < 9200)
			{
				this.mare.unmarshalSB2();
				if (this.statement.sqlKind != 1 && this.statement.sqlKind != 4)
				{
					this.mare.unmarshalSB2();
				}
			}
			else if (this.statement.sqlKind == 1 || this.statement.sqlKind == 4 || this.isDMLReturnedParam)
			{
				this.mare.processIndicator(length <= 0, length);
			}
		}

		internal override string getString(int currentRow)
		{
			string result = base.getString(currentRow);
			if (result != null && this.definedColumnSize > 0 && global::java.lang.String.instancehelper_length(result) > this.definedColumnSize)
			{
				result = global::java.lang.String.instancehelper_substring(result, 0, this.definedColumnSize);
			}
			return result;
		}

		internal override bool unmarshalOneRow()
		{
			if (this.isUseLess)
			{
				this.lastRowProcessed++;
				return false;
			}
			// With no row buffers, the value lands in a 16000-byte scratch array that is
			// discarded, while the stream and the row counter still advance.
			if (this.rowSpaceIndicator == null)
			{
				byte[] buffer = new byte[16000];
				this.mare.unmarshalCLR(buffer, 0, this.meta);
				this.processIndicator(this.meta[0]);
				this.lastRowProcessed++;
				return false;
			}
			int indicatorOffset = this.indicatorIndex + this.lastRowProcessed;
			int lengthOffset = this.lengthIndex + this.lastRowProcessed;
			// A column that is null by describe reads no data. The row counter moves before
			// processIndicator, which runs only for versions below 9200.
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
			// Row slot offset: with columnIndex 0, byteLength 11 and row 3, the value is written
			// from byte 33, and byteLength is passed along as the slot size.
			int byteOffset = this.columnIndex + this.lastRowProcessed * this.byteLength;
			this.mare.unmarshalCLR(this.rowSpaceByte, byteOffset, this.meta, this.byteLength);
			this.processIndicator(this.meta[0]);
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

		internal override void copyRow()
		{
			int previousRow;
			if (this.lastRowProcessed == 0)
			{
				// The first row of a new fetch copies from the last row of the previous fetch, at
				// index rowPrefetchInLastFetch - 1. Later rows copy from the row before them.
				previousRow = this.statement.rowPrefetchInLastFetch;
			}
			else
			{
				previousRow = this.lastRowProcessed;
			}
			int destByteOffset = this.columnIndex + this.lastRowProcessed * this.byteLength;
			int srcByteOffset = this.columnIndex + (previousRow - 1) * this.byteLength;
			int destIndicatorOffset = this.indicatorIndex + this.lastRowProcessed;
			int srcIndicatorOffset = this.indicatorIndex + previousRow - 1;
			int destLengthOffset = this.lengthIndex + this.lastRowProcessed;
			int srcLengthOffset = this.lengthIndex + previousRow - 1;
			int length = this.rowSpaceIndicator[srcLengthOffset];
			this.rowSpaceIndicator[destLengthOffset] = (short)length;
			this.rowSpaceIndicator[destIndicatorOffset] = this.rowSpaceIndicator[srcIndicatorOffset];
			// Only the stored length is copied, so the rest of the destination slot keeps its old
			// bytes.
			ByteCodeHelper.arraycopy_primitive_1(this.rowSpaceByte, srcByteOffset, this.rowSpaceByte, destByteOffset, length);
			this.lastRowProcessed++;
		}

		internal override void saveDataFromOldDefineBuffers(byte[] oldRowSpaceByte, char[] oldRowSpaceChar, short[] oldRowSpaceIndicator, int oldRow, int newRow)
		{
			int destByteOffset = this.columnIndex + (newRow - 1) * this.byteLength;
			int srcByteOffset = this.columnIndexLastRow + (oldRow - 1) * this.byteLength;
			int destIndicatorOffset = this.indicatorIndex + newRow - 1;
			int srcIndicatorOffset = this.indicatorIndexLastRow + oldRow - 1;
			int destLengthOffset = this.lengthIndex + newRow - 1;
			int srcLengthOffset = this.lengthIndexLastRow + oldRow - 1;
			int length = oldRowSpaceIndicator[srcLengthOffset];
			this.rowSpaceIndicator[destLengthOffset] = (short)length;
			this.rowSpaceIndicator[destIndicatorOffset] = oldRowSpaceIndicator[srcIndicatorOffset];
			// For a zero length, only the indicator and length entries carry over.
			if (length != 0)
			{
				ByteCodeHelper.arraycopy_primitive_1(oldRowSpaceByte, srcByteOffset, this.rowSpaceByte, destByteOffset, length);
			}
		}

		internal override object getObject(int currentRow)
		{
			if (this.definedColumnType == 0)
			{
				return base.getObject(currentRow);
			}
			if (this.rowSpaceIndicator == null)
			{
				// Error 21 is raised when no row buffers exist, since the indicator lookup below
				// reads from them.
				DatabaseError.throwSqlException(21);
			}
			if (this.rowSpaceIndicator[this.indicatorIndex + currentRow] != -1)
			{
				switch (this.definedColumnType)
				{
					case -4:
					case -3:
					case -2:
						return this.getBytes(currentRow);
					case -1:
					case 1:
					case 12:
						return this.getString(currentRow);
					case 91:
						return this.getDate(currentRow);
					case 92:
						return this.getTime(currentRow);
					case 93:
						return this.getTimestamp(currentRow);
					default:
						DatabaseError.throwSqlException(4);
						return null;
				}
			}
			return null;
		}

		static T4CTimestampAccessor()
		{
			TimestampAccessor.dxw();
			_Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		}
	}
}
