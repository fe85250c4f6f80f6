/*
 * Unmarshals a named-type column by reading several header fields, then a length, then that many
 * bytes, and stores each row's bytes in dxq at the row's index. processIndicator then consumes the
 * trailing fields. When row buffers exist, the length and null marker are written there too.
 * getString returns the base value cut to definedColumnSize when that size is positive.
 */
namespace oracle.jdbc.driver
{
	internal sealed class T4CNamedTypeAccessor : NamedTypeAccessor
	{
		internal new const int maxLength = 2147483647;
		internal int[] meta;
		internal T4CMAREngine mare;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:39_PST_2008";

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
			// A useless column only advances the row counter; nothing is read and dxq is not set
			// for that row.
			if (this.isUseLess)
			{
				this.lastRowProcessed++;
				return false;
			}
			// The three DALC reads and the UB2, UB4, UB2 after them are consumed in this order,
			// and only the UB4 value is kept as the image length.
			this.mare.unmarshalDALC();
			this.mare.unmarshalDALC();
			this.mare.unmarshalDALC();
			this.mare.unmarshalUB2();
			long imageLength = this.mare.unmarshalUB4();
			this.mare.unmarshalUB2();
			byte[] image;
			if (imageLength > 0L)
			{
				image = this.mare.unmarshalCLR((int)imageLength, this.meta);
			}
			else
			{
				image = new byte[0];
				this.meta[0] = 0;
			}
			this.dxq[this.lastRowProcessed] = image;
			// When the length is zero, meta[0] is set to zero here rather than keeping the value
			// from before this row.
			this.processIndicator(this.meta[0]);
			int indicatorOffset = this.indicatorIndex + this.lastRowProcessed;
			int lengthOffset = this.lengthIndex + this.lastRowProcessed;
			// Without row buffers only dxq holds the row. With them, a zero length is recorded as
			// null (indicator -1, length 0).
			if (this.rowSpaceIndicator != null)
			{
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
			}
			this.lastRowProcessed++;
			return false;
		}

		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
	}
}
