/*
 * Unmarshals a CLOB column row by row from the wire stream into shared row buffers, and reads
 * values back by row number. unmarshalOneRow writes the bytes into rowSpaceByte and a length and
 * null marker into rowSpaceIndicator. It then calls processIndicator so the fields after the value
 * are consumed before the next column is read. copyRow and saveDataFromOldDefineBuffers move rows
 * that are already stored, and getObject and getString read them out.
 */
namespace oracle.jdbc.driver
{
	using ByteCodeHelper = IKVM.Runtime.ByteCodeHelper;

	internal sealed class T4CClobAccessor : ClobAccessor
	{
		internal T4CMAREngine mare;
		internal int[] meta;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:39_PST_2008";

		/// <summary>
		/// Reads and discards the fields that follow a value. The layout is chosen by the type
		/// pair, then the protocol version, then the statement kind; when no branch matches,
		/// nothing is read. The unmarshal paths call it after a value so that the next read starts
		/// at the following field.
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
			// A positive definedColumnSize caps the result: with size 5, "abcdefgh" becomes
			// "abcde". A size of zero or less leaves the string whole.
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
			// Without row buffers the value goes into a scratch 16000-byte buffer and is dropped;
			// only the stream position and the row counter advance.
			if (this.rowSpaceIndicator == null)
			{
				int lobLength = (int)this.mare.unmarshalUB4();
				// A zero length prefix has no data after it, so meta[0] becomes -1 and the
				// indicator fields are still consumed.
				if (lobLength == 0)
				{
					this.meta[0] = -1;
					this.processIndicator(0);
					this.lastRowProcessed++;
					return false;
				}
				byte[] buffer = new byte[16000];
				this.mare.unmarshalCLR(buffer, 0, this.meta);
				this.processIndicator(this.meta[0]);
				this.lastRowProcessed++;
				return false;
			}
			// Each row owns a byteLength slot after columnIndex: with columnIndex 100, byteLength
			// 86 and row 2, the bytes start at 272. Indicator and length entries use one short per
			// row.
			int byteOffset = this.columnIndex + this.lastRowProcessed * this.byteLength;
			int indicatorOffset = this.indicatorIndex + this.lastRowProcessed;
			int lengthOffset = this.lengthIndex + this.lastRowProcessed;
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
			int dataLength = (int)this.mare.unmarshalUB4();
			if (dataLength == 0)
			{
				this.meta[0] = -1;
				this.processIndicator(0);
				this.rowSpaceIndicator[indicatorOffset] = -1;
				this.rowSpaceIndicator[lengthOffset] = 0;
				this.lastRowProcessed++;
				return false;
			}
			this.mare.unmarshalCLR(this.rowSpaceByte, byteOffset, this.meta, this.byteLength);
			this.processIndicator(this.meta[0]);
			// A zero length is stored as null (indicator -1, length 0); otherwise the length goes
			// in its slot with indicator 0.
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
			// On the first row of a fetch, the source is the last row of the prior fetch: with
			// rowPrefetchInLastFetch 10 that is row 9. Otherwise the source is the row just
			// before.
			if (this.lastRowProcessed == 0)
			{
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
			ByteCodeHelper.arraycopy_primitive_1(this.rowSpaceByte, srcByteOffset, this.rowSpaceByte, destByteOffset, length);
			this.lastRowProcessed++;
		}

		internal override void saveDataFromOldDefineBuffers(byte[] oldRowSpaceByte, char[] oldRowSpaceChar, short[] oldRowSpaceIndicator, int oldRow, int newRow)
		{
			// newRow and oldRow count from 1, and the source offsets use the old buffers' LastRow
			// bases. A zero length copies only the indicator and the length.
			int destByteOffset = this.columnIndex + (newRow - 1) * this.byteLength;
			int srcByteOffset = this.columnIndexLastRow + (oldRow - 1) * this.byteLength;
			int destIndicatorOffset = this.indicatorIndex + newRow - 1;
			int srcIndicatorOffset = this.indicatorIndexLastRow + oldRow - 1;
			int destLengthOffset = this.lengthIndex + newRow - 1;
			int srcLengthOffset = this.lengthIndexLastRow + oldRow - 1;
			int length = oldRowSpaceIndicator[srcLengthOffset];
			this.rowSpaceIndicator[destLengthOffset] = (short)length;
			this.rowSpaceIndicator[destIndicatorOffset] = oldRowSpaceIndicator[srcIndicatorOffset];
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
				DatabaseError.throwSqlException(21);
			}
			// Indicator -1 yields null. Otherwise the defined type picks the getter, and an
			// unlisted type raises error 4.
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
					case 2005:
						return this.getCLOB(currentRow);
					default:
						DatabaseError.throwSqlException(4);
						return null;
				}
			}
			return null;
		}

		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
	}
}
