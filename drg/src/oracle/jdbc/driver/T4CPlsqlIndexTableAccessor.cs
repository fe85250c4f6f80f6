/*
 * Reads an array of elements returned for an index-table bind into the statement's shared ibtBind
 * buffers. unmarshalOneRow reads an element count and stores it in two 16-bit halves. For each
 * element it then reads the bytes, writes a length prefix and per-element null flag and length,
 * and calls processIndicator to read the trailing indicator fields. Element types 9, 96 and 1 pass
 * through statement.tmpByteArray and character conversion into ibtBindChars. Other element types
 * go straight into ibtBindBytes. calculateSizeTmpByteArray raises statement.sizeTmpByteArray for
 * those character element types.
 */
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;
using oracle.sql;

namespace oracle.jdbc.driver
{
	[Modifiers(Modifiers.Super)]
	internal sealed class T4CPlsqlIndexTableAccessor : PlsqlIndexTableAccessor
	{
		internal T4CMAREngine mare;

		[Modifiers(Modifiers.Final)]
		internal int[] meta;

		/// <summary>
		/// One-element array that passes the decoded byte count into the character conversion call.
		/// </summary>
		[Modifiers(Modifiers.Final)]
		internal int[] tmp;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:39_PST_2008";

		[LineNumberTable(new byte[]
		{
			160,
			144,
			221,
			223,
			13,
			110,
			140
		})]
		internal override void calculateSizeTmpByteArray()
		{
			// Budget is ibtCharLength times the maximum bytes per character, divided by the
			// element count: 100 × 3 / 10 gives 30. When maxNumberOfElements is -1 the result is
			// negative. The statement's size is only ever raised here, never lowered.
			if (this.elementInternalType == 9 || this.elementInternalType == 96 || this.elementInternalType == 1)
			{
				int num = this.ibtCharLength * this.statement.connection.conversion.cMaxCharSize;
				int num2 = this.maxNumberOfElements;
				int num3;
				if (num2 == -1)
				{
					num3 = -num;
				}
				else
				{
					num3 = num / num2;
				}
				int num4 = num3;
				if (this.statement.sizeTmpByteArray < num4)
				{
					this.statement.sizeTmpByteArray = num4;
				}
			}
		}

		[LineNumberTable(new byte[]
		{
			4,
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
			// Reads the indicator fields that follow each element, by type pairing, protocol
			// version and sqlKind.
			if (this.internalType == 1 && this.describeType == 112 || this.internalType == 23 && this.describeType == 113)
			{
				this.mare.unmarshalUB2();
				this.mare.unmarshalUB2();
				return;
			}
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

		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		[LineNumberTable(new byte[]
		{
			59,
			136,
			142,
			226,
			69,
			200,
			139,
			115,
			142,
			142,
			162,
			110,
			110,
			108,
			109,
			109,
			108,
			108,
			204,
			136,
			105,
			105,
			142,
			114,
			231,
			69,
			162,
			142,
			150,
			148,
			byte.MaxValue,
			1,
			71,
			141,
			140,
			146,
			148,
			144,
			byte.MaxValue,
			15,
			69,
			202,
			142,
			202,
			109,
			207,
			215,
			237,
			32,
			235,
			104,
			140,
			146,
			150,
			141,
			142,
			202,
			109,
			207,
			117,
			237,
			44,
			235,
			89,
			206
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException", "java.io.IOException" })]
		internal override bool unmarshalOneRow()
		{
			bool result;
			if (this.isUseLess)
			{
				this.lastRowProcessed++;
				result = false;
			}
			else
			{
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
					// These arrays are statement-wide; this parameter's region starts at
					// ibtValueIndex, ibtIndicatorIndex, ibtLengthIndex and ibtMetaIndex.
					byte[] ibtBindBytes = this.statement.ibtBindBytes;
					char[] ibtBindChars = this.statement.ibtBindChars;
					short[] ibtBindIndicators = this.statement.ibtBindIndicators;
					if (this.isNullByDescribe)
					{
						this.rowSpaceIndicator[num] = -1;
						this.rowSpaceIndicator[num2] = 0;
						this.lastRowProcessed++;
						if (this.mare.versionNumber < 9200)
						{
							this.processIndicator(0);
						}
						result = false;
					}
					else
					{
						// The count is split into high and low 16 bits; 70000 stores 1 at
						// ibtMetaIndex + 4 and 4464 at ibtMetaIndex + 5.
						int num5 = (int)this.mare.unmarshalUB4();
						ibtBindIndicators[this.ibtMetaIndex + 4] = (short)(num5 >> 16 & 65535);
						ibtBindIndicators[this.ibtMetaIndex + 5] = (short)(num5 & 65535);
						if (this.elementInternalType == 9 || this.elementInternalType == 96 || this.elementInternalType == 1)
						{
							byte[] tmpByteArray = this.statement.tmpByteArray;
							for (int i = 0; i < num5; i++)
							{
								// Each element slot is elementMaxLen wide, with the length in its
								// first position; with ibtValueIndex 0 and elementMaxLen 21,
								// element 2 starts at 42 and its data at 43.
								int num6 = this.ibtValueIndex + this.elementMaxLen * i;
								this.mare.unmarshalCLR(tmpByteArray, 0, this.meta);
								this.tmp[0] = this.meta[0];
								// Output is limited to the space left after the prefix; the prefix
								// and stored length are twice the character count, so 5 characters
								// give 10.
								int num7 = this.statement.connection.conversion.CHARBytesToJavaChars(tmpByteArray, 0, ibtBindChars, num6 + 1, this.tmp, ibtBindChars.Length - num6 - 1);
								ibtBindChars[num6] = (char)(num7 * 2);
								this.processIndicator(this.meta[0]);
								// Null is judged by the decoded byte length, not by the converted
								// character count.
								if (this.meta[0] == 0)
								{
									ibtBindIndicators[this.ibtIndicatorIndex + i] = -1;
									ibtBindIndicators[this.ibtLengthIndex + i] = 0;
								}
								else
								{
									ibtBindIndicators[this.ibtLengthIndex + i] = (short)(num7 * 2);
									ibtBindIndicators[this.ibtIndicatorIndex + i] = 0;
								}
							}
						}
						else
						{
							for (int j = 0; j < num5; j++)
							{
								int num6 = this.ibtValueIndex + this.elementMaxLen * j;
								// Raw bytes land just after the slot's first byte, which holds the
								// decoded length cast to a byte.
								this.mare.unmarshalCLR(ibtBindBytes, num6 + 1, this.meta);
								ibtBindBytes[num6] = (byte)this.meta[0];
								this.processIndicator(this.meta[0]);
								if (this.meta[0] == 0)
								{
									ibtBindIndicators[this.ibtIndicatorIndex + j] = -1;
									ibtBindIndicators[this.ibtLengthIndex + j] = 0;
								}
								else
								{
									ibtBindIndicators[this.ibtLengthIndex + j] = (short)this.meta[0];
									ibtBindIndicators[this.ibtIndicatorIndex + j] = 0;
								}
							}
						}
						// The row counter advances once for the whole array, not once per element.
						this.lastRowProcessed++;
					}
				}
				result = false;
			}
			return result;
		}

		[LineNumberTable(new byte[]
		{
			160,
			166,
			136,
			154,
			142
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override string getString(int i)
		{
			string text = base.getString(i);
			// A definedColumnSize of zero or less leaves the string whole; otherwise longer
			// strings keep only their first definedColumnSize characters.
			if (text != null && this.definedColumnSize > 0 && text.Length > this.definedColumnSize)
			{
				text = text.Substring(0, this.definedColumnSize);
			}
			return text;
		}
	}
}
