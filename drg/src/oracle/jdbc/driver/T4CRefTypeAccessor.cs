/*
 * Unmarshals a REF column. Each row's bytes come from unmarshalCLRforREFS and are stored in dxq at
 * the row index, with their length in meta[0] and in the row's length and indicator slots.
 * processIndicator then consumes the fields after the value. getString truncates the base string
 * to a positive definedColumnSize.
 */
namespace oracle.jdbc.driver
{
	internal sealed class T4CRefTypeAccessor : RefTypeAccessor
	{
		internal new const int maxLength = 4000;
		internal T4CMAREngine mare;
		internal int[] meta;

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
			// With definedColumnSize 3, "abcdef" comes back as "abc"; a size of 0 or below returns
			// the string unchanged.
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
			byte[] refBytes;
			// A null read becomes an empty array, so the row is still stored in dxq and is then
			// marked null with indicator -1 and length 0.
			if ((refBytes = this.mare.unmarshalCLRforREFS()) == null)
			{
				refBytes = new byte[0];
			}
			this.dxq[this.lastRowProcessed] = refBytes;
			this.meta[0] = refBytes.Length;
			this.processIndicator(this.meta[0]);
			int indicatorOffset = this.indicatorIndex + this.lastRowProcessed;
			int lengthOffset = this.lengthIndex + this.lastRowProcessed;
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

		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
	}
}
