/*
 * Decodes fetched column values from the stream engine in mare into shared row buffers and
 * converts them on request. Each call to unmarshalOneRow places one value in the byteLength slot
 * for row lastRowProcessed, and processIndicator consumes the indicator fields that trail the
 * value. The length and the null flag (-1 for null, 0 otherwise) go into rowSpaceIndicator at the
 * lengthIndex and indicatorIndex offsets. copyRow and saveDataFromOldDefineBuffers fill slots from
 * earlier rows, and getObject reads the slots back according to definedColumnType.
 */
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;
using java.io;
using java.lang;
using java.sql;
using oracle.jdbc;
using oracle.jdbc.driver;

namespace oracle.jdbc.driver
{
	[Modifiers(Modifiers.Final | Modifiers.Super)]
	internal sealed class T4CTimestampltzAccessor : TimestampltzAccessor
	{
		/// <summary>
		/// Keeps the stream aligned by reading and dropping the indicator fields after a value. The
		/// fields read depend on internalType and describeType, the engine's versionNumber, and the
		/// statement's sqlKind.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			18, byte.MaxValue, 8, 71, 108, 145, 210, 140, 158, 142,
			191, 7, 116
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void processIndicator(int length)
		{
			// For these two type pairs two unsigned 2-byte fields are skipped, whatever the
			// version.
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
				// From version 9200 on, only sqlKind 1 or 4 or DML-returned parameters carry an
				// indicator here; a length of 0 or less is reported as null.
				this.mare.processIndicator(length <= 0, length);
			}
		}

		/// <summary>
		/// Shortens the result to definedColumnSize characters when that size is positive, so a
		/// 10-character string with size 4 keeps its first 4.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 144, 136, 154, 142
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override string getString(int i)
		{
			string text = base.getString(i);
			if (text != null && this.definedColumnSize > 0 && text.Length > this.definedColumnSize)
			{
				text = text.Substring(0, this.definedColumnSize);
			}
			return text;
		}

		[LineNumberTable(new byte[]
		{
			66, 136, 142, 226, 69, 200, 139, 115, 142, 142,
			194, 110, 206, 136, 105, 105, 142, 114, 231, 69,
			162, 213, 254, 69, 142, 202, 105, 203, 113, 169,
			206
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override bool unmarshalOneRow()
		{
			// Every path through this method advances lastRowProcessed and returns false.
			if (this.isUseLess)
			{
				this.lastRowProcessed++;
				return false;
			}
			// Without row buffers the value is read into a throwaway 16000-byte buffer so the
			// following data can still be parsed.
			if (this.rowSpaceIndicator == null)
			{
				byte[] buffer = new byte[16000];
				this.mare.unmarshalCLR(buffer, 0, this.meta);
				this.processIndicator(this.meta[0]);
				this.lastRowProcessed++;
				return false;
			}
			int num = this.indicatorIndex + this.lastRowProcessed;
			int num2 = this.lengthIndex + this.lastRowProcessed;
			// A column null by describe gets flag -1 and length 0 without reading bytes.
			if (this.isNullByDescribe)
			{
				this.rowSpaceIndicator[num] = -1;
				this.rowSpaceIndicator[num2] = 0;
				this.lastRowProcessed++;
				if (this.mare.versionNumber < 9200)
				{
					this.processIndicator(0);
				}
				return false;
			}
			// Row r starts at columnIndex + r * byteLength; with columnIndex 0 and byteLength 13,
			// row 2 starts at 26.
			int num3 = this.columnIndex + this.lastRowProcessed * this.byteLength;
			this.mare.unmarshalCLR(this.rowSpaceByte, num3, this.meta, this.byteLength);
			this.processIndicator(this.meta[0]);
			// A zero length read marks the row null rather than empty.
			if (this.meta[0] == 0)
			{
				this.rowSpaceIndicator[num] = -1;
				this.rowSpaceIndicator[num2] = 0;
			}
			else
			{
				this.rowSpaceIndicator[num2] = (short)this.meta[0];
				this.rowSpaceIndicator[num] = 0;
			}
			this.lastRowProcessed++;
			return false;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[SpecialName]
		public static void ecw()
		{
		}

		/// <summary>
		/// Copies the prior row into the current slot: the source is row lastRowProcessed - 1, or
		/// the final row of the last fetch (rowPrefetchInLastFetch - 1) when the cursor is 0.
		/// Exactly the stored length in bytes is moved.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 81, 104, 142, 135, 117, 146, 110, 108, 111,
			108, 139, 108, 177, 181, 110
		})]
		internal override void copyRow()
		{
			int num;
			if (this.lastRowProcessed == 0)
			{
				num = this.statement.rowPrefetchInLastFetch;
			}
			else
			{
				num = this.lastRowProcessed;
			}
			int dstPos = this.columnIndex + this.lastRowProcessed * this.byteLength;
			int srcPos = this.columnIndex + (num - 1) * this.byteLength;
			int num2 = this.indicatorIndex + this.lastRowProcessed;
			int num3 = this.indicatorIndex + num - 1;
			int num4 = this.lengthIndex + this.lastRowProcessed;
			int num5 = this.lengthIndex + num - 1;
			int length = (int)this.rowSpaceIndicator[num5];
			this.rowSpaceIndicator[num4] = (short)length;
			this.rowSpaceIndicator[num2] = this.rowSpaceIndicator[num3];
			ByteCodeHelper.arraycopy_primitive_1(this.rowSpaceByte, srcPos, this.rowSpaceByte, dstPos, length);
			this.lastRowProcessed++;
		}

		/// <summary>
		/// Moves row src of the old buffers, located by the LastRow offsets, into row dst of the
		/// current ones; both numbers are 1-based, so src 1 is at columnIndexLastRow. Bytes are
		/// copied only for a non-zero saved length.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 112, 147, 147, 108, 108, 109, 109, 134, 108,
			171, 132, 208
		})]
		internal override void saveDataFromOldDefineBuffers(byte[] b, char[] c, short[] s, int src, int dst)
		{
			int dstPos = this.columnIndex + (dst - 1) * this.byteLength;
			int srcPos = this.columnIndexLastRow + (src - 1) * this.byteLength;
			int num = this.indicatorIndex + dst - 1;
			int num2 = this.indicatorIndexLastRow + src - 1;
			int num3 = this.lengthIndex + dst - 1;
			int num4 = this.lengthIndexLastRow + src - 1;
			int num5 = (int)s[num4];
			this.rowSpaceIndicator[num3] = (short)num5;
			this.rowSpaceIndicator[num] = s[num2];
			if (num5 != 0)
			{
				ByteCodeHelper.arraycopy_primitive_1(b, srcPos, this.rowSpaceByte, dstPos, num5);
			}
		}

		[LineNumberTable(new byte[]
		{
			160, 157, 104, 170, 130, 104, 135, 149, byte.MaxValue, 62,
			72, 170, 170, 170, 170, 234, 71, 170, 134, 194
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override object getObject(int i)
		{
			// With no defined type the base class chooses the result.
			if (this.definedColumnType == 0)
			{
				return base.getObject(i);
			}
			if (this.rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			int num = this.indicatorIndex + i;
			// A stored null flag of -1 yields null before any conversion.
			if (this.rowSpaceIndicator[num] == -1)
			{
				return null;
			}
			int num2 = this.definedColumnType;
			switch (num2)
			{
			case -102:
				return this.getTIMESTAMPLTZ(i);
			// The java.sql.Types binary, character, DATE, TIME and TIMESTAMP codes map to the
			// matching getters; any other code raises an error.
			case -4:
			case -3:
			case -2:
				return this.getBytes(i);
			case -1:
			case 1:
			case 12:
				return this.getString(i);
			case 91:
				return this.getDate(i);
			case 92:
				return this.getTime(i);
			case 93:
				return this.getTimestamp(i);
			default:
				DatabaseError.throwSqlException(4);
				return null;
			}
		}

		static T4CTimestampltzAccessor()
		{
			TimestampltzAccessor.dxy();
		}

		[Modifiers(Modifiers.Private | Modifiers.Static)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		internal T4CMAREngine mare;

		internal bool underlyingLongRaw;

		/// <summary>
		/// Output of unmarshalCLR, where element 0 is the length just read.
		/// </summary>
		[Modifiers(Modifiers.Protected)]
		internal int[] meta;

		public new const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:40_PST_2008";
	}
}
