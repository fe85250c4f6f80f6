/*
 * Reads interval values from the wire protocol into a shared per-column row buffer and serves them
 * back to callers. unmarshalOneRow decodes one value per call into rowSpaceByte at a row-based
 * offset, records its length and null flag in rowSpaceIndicator, and advances lastRowProcessed.
 * processIndicator then reads the trailing indicator fields, which vary by type pairing, protocol
 * version and statement kind. copyRow and saveDataFromOldDefineBuffers fill a row from an earlier
 * row or from older buffers. getObject and getString read a stored row back according to
 * definedColumnType.
 */
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;
using oracle.sql;

namespace oracle.jdbc.driver
{
	[Modifiers(Modifiers.Super)]
	internal sealed class T4CIntervaldsAccessor : IntervaldsAccessor
	{
		/// <summary>
		/// Stream decoder that supplies every value and indicator field read here; it must be set
		/// before unmarshalOneRow or processIndicator runs.
		/// </summary>
		internal T4CMAREngine mare;

		/// <summary>
		/// Scratch output for unmarshalCLR, which leaves the decoded length in meta[0]; that length
		/// drives both null detection and the stored length.
		/// </summary>
		[Modifiers(Modifiers.Final)]
		internal int[] meta;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:39_PST_2008";

		[LineNumberTable(new byte[]
		{
			31,
			byte.MaxValue,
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
		[Throws(new string[] { "java.io.IOException", "java.sql.SQLException" })]
		internal void processIndicator(int num_proc)
		{
			// For these two internalType/describeType pairings, two unsigned 2-byte fields are
			// read and dropped, whatever the version or statement kind.
			if (this.internalType == 1 && this.describeType == 112 || this.internalType == 23 && this.describeType == 113)
			{
				this.mare.unmarshalUB2();
				this.mare.unmarshalUB2();
				return;
			}
			// Before version 9200 one signed 2-byte field is always read, plus a second one unless
			// sqlKind is 1 or 4. From 9200 on, the engine handles the indicator only for those
			// kinds or a DML-returned parameter, passing true when num_proc is zero or less.
			if (this.mare.versionNumber < 9200)
			{
				this.mare.unmarshalSB2();
				if (this.statement.sqlKind != 1 && this.statement.sqlKind != 4)
				{
					this.mare.unmarshalSB2();
					return;
				}
			}
			else if (this.statement.sqlKind == 1 || this.statement.sqlKind == 4 || this.isDMLReturnedParam)
			{
				this.mare.processIndicator(num_proc <= 0, num_proc);
			}
		}

		internal static int maxLength = 11;

		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		[LineNumberTable(new byte[]
		{
			160,
			157,
			136,
			154,
			142
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override string getString(int i)
		{
			string text = base.getString(i);
			// A definedColumnSize of zero or less leaves the string whole; with size 5, a
			// 20-character string becomes its first 5 characters.
			if (text != null && this.definedColumnSize > 0 && text.Length > this.definedColumnSize)
			{
				text = text.Substring(0, this.definedColumnSize);
			}
			return text;
		}

		[LineNumberTable(new byte[]
		{
			79,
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
		[Throws(new string[] { "java.sql.SQLException", "java.io.IOException" })]
		internal override bool unmarshalOneRow()
		{
			bool result2;
			// Skipped column: the row counter still advances so row offsets stay aligned, but
			// nothing is read from the stream.
			if (this.isUseLess)
			{
				this.lastRowProcessed++;
				result2 = false;
			}
			else
			{
				// With no row buffer, the value is still read into a throwaway 16000-byte array so
				// the stream stays positioned for the next column.
				if (this.rowSpaceIndicator == null)
				{
					byte[] rowSpaceByte = new byte[16000];
					this.mare.unmarshalCLR(rowSpaceByte, 0, this.meta);
					this.processIndicator(this.meta[0]);
					this.lastRowProcessed++;
				}
				else
				{
					int num = this.indicatorIndex + this.lastRowProcessed;
					int num2 = this.lengthIndex + this.lastRowProcessed;
					// Marked null without reading a value; only streams below version 9200 still
					// carry indicator fields, consumed with num_proc 0.
					if (this.isNullByDescribe)
					{
						this.rowSpaceIndicator[num] = -1;
						this.rowSpaceIndicator[num2] = 0;
						this.lastRowProcessed++;
						if (this.mare.versionNumber < 9200)
						{
							this.processIndicator(0);
						}
						result2 = false;
					}
					else
					{
						// Each row takes byteLength bytes from columnIndex; with columnIndex 100,
						// byteLength 11 and row 3, the value starts at offset 133.
						int srcBegin = this.columnIndex + this.lastRowProcessed * this.byteLength;
						this.mare.unmarshalCLR(this.rowSpaceByte, srcBegin, this.meta, this.byteLength);
						this.processIndicator(this.meta[0]);
						// A zero decoded length is stored as null, with indicator -1 and length 0,
						// which getObject turns into a null result.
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
					}
				}
				// Every path returns false.
				result2 = false;
			}
			return result2;
		}

		[LineNumberTable(new byte[]
		{
			160,
			94,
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
		[Throws(new string[] { "java.sql.SQLException", "java.io.IOException" })]
		internal override void copyRow()
		{
			int num;
			// After a fetch boundary (lastRowProcessed 0) the source is the last row of the
			// previous fetch, rowPrefetchInLastFetch - 1; otherwise it is the previous row, so at
			// row 4 row 3 is copied.
			if (this.lastRowProcessed == 0)
			{
				num = this.statement.rowPrefetchInLastFetch;
			}
			else
			{
				num = this.lastRowProcessed;
			}
			int num2 = this.columnIndex + this.lastRowProcessed * this.byteLength;
			int srcBegin = this.columnIndex + (num - 1) * this.byteLength;
			int num3 = this.indicatorIndex + this.lastRowProcessed;
			int num4 = this.indicatorIndex + num - 1;
			int num5 = this.lengthIndex + this.lastRowProcessed;
			int num6 = this.lengthIndex + num - 1;
			// The source row's stored length sets how many bytes are copied; a null source copies
			// zero bytes and carries over its -1 indicator.
			int length = (int)this.rowSpaceIndicator[num6];
			this.rowSpaceIndicator[num5] = (short)length;
			this.rowSpaceIndicator[num3] = this.rowSpaceIndicator[num4];
			ByteCodeHelper.arraycopy_primitive_1(this.rowSpaceByte, srcBegin, this.rowSpaceByte, num2, length);
			this.lastRowProcessed++;
		}

		[LineNumberTable(new byte[]
		{
			160,
			125,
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
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override void saveDataFromOldDefineBuffers(byte[] fromOldRowSpaceByte, char[] fromOldRowSpaceChar, short[] fromOldRowSpaceIndicator, int fromLastRow, int toLastRow)
		{
			// Maps row fromLastRow - 1 of the old buffers, addressed through the LastRow offsets,
			// to row toLastRow - 1 of the current buffers; srcBegin here is the destination
			// offset.
			int srcBegin = this.columnIndex + (toLastRow - 1) * this.byteLength;
			int num = this.columnIndexLastRow + (fromLastRow - 1) * this.byteLength;
			int num2 = this.indicatorIndex + toLastRow - 1;
			int num3 = this.indicatorIndexLastRow + fromLastRow - 1;
			int num4 = this.lengthIndex + toLastRow - 1;
			int num5 = this.lengthIndexLastRow + fromLastRow - 1;
			this.rowSpaceIndicator[num4] = fromOldRowSpaceIndicator[num5];
			this.rowSpaceIndicator[num2] = fromOldRowSpaceIndicator[num3];
			// Bytes move only for a nonzero stored length, so null or empty rows get just their
			// indicator and length.
			if (fromOldRowSpaceIndicator[num5] != 0)
			{
				ByteCodeHelper.arraycopy_primitive_1(fromOldRowSpaceByte, num, this.rowSpaceByte, srcBegin, (int)fromOldRowSpaceIndicator[num5]);
			}
		}

		[LineNumberTable(new byte[]
		{
			160,
			170,
			104,
			170,
			130,
			104,
			135,
			149,
			byte.MaxValue,
			32,
			72,
			170,
			234,
			71,
			170,
			134,
			194
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override object getObject(int i)
		{
			object result;
			// definedColumnType 0 defers to the base class. Otherwise a missing buffer goes to
			// error 21, an indicator of -1 yields null, and the type code picks the getter.
			if (this.definedColumnType == 0)
			{
				result = base.getObject(i);
			}
			else
			{
				if (this.rowSpaceIndicator == null)
				{
					DatabaseError.throwSqlException(21);
				}
				if (this.rowSpaceIndicator[this.indicatorIndex + i] != -1)
				{
					switch (this.definedColumnType)
					{
					case -104:
						return this.getINTERVALDS(i);
					case -4:
					case -3:
					case -2:
						return this.getBytes(i);
					case -1:
					case 1:
					case 12:
						return this.getString(i);
					}
					// Any other definedColumnType goes to error 4; the null result below is used
					// only if that call returns.
					DatabaseError.throwSqlException(4);
					result = null;
				}
				else
				{
					result = null;
				}
			}
			return result;
		}
	}
}
