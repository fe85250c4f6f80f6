/*
 * Reads character column values off the wire through mare and stores them as chars in
 * rowSpaceChar, one slot of charLength chars per row. unmarshalOneRow either reads a whole value
 * with unmarshalCLR into the statement's shared tmpByteArray or, when underlyingLong is set,
 * assembles it from 255-byte stream chunks. In both cases the bytes are then converted with the
 * NCHAR or CHAR routine that formOfUse selects. The first char of each slot holds the converted
 * char count doubled, and rowSpaceIndicator holds a null flag and a length per row. copyRow and
 * saveDataFromOldDefineBuffers move slots between rows and buffers, and getObject converts values
 * by definedColumnType.
 */
using System;
using System.Runtime.CompilerServices;

namespace oracle.jdbc.driver
{
	[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Super)]
	internal sealed class T4CVarcharAccessor : VarcharAccessor
	{
		internal T4CMAREngine mare;

		internal const int t4MaxLength = 4000;

		internal const int t4CallMaxLength = 4001;

		internal const int t4PlsqlMaxLength = 32512;

		internal const int t4SqlMinLength = 32;

		/// <summary>
		/// When true, unmarshalOneRow reads the value as a chunked stream instead of one
		/// unmarshalCLR call and does not call processIndicator afterwards.
		/// </summary>
		internal bool underlyingLong;

		/// <summary>
		/// Out-parameter for unmarshalCLR whose slot 0 holds the byte length; the stream path sets
		/// it to the byte total it kept.
		/// </summary>
		[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Final)]
		internal int[] meta;

		/// <summary>
		/// In/out length for the charset conversion, loaded from meta[0] before each call.
		/// </summary>
		[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Final)]
		internal int[] tmp;

		/// <summary>
		/// One-element holders handed to readStreamFromWire so it can carry stream state from one
		/// chunk read to the next.
		/// </summary>
		[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Final)]
		internal int[] escapeSequenceArr;

		[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Final)]
		internal bool[] readHeaderArr;

		[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Final)]
		internal bool[] readAsNonStreamArr;

		[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Private | global::IKVM.Attributes.Modifiers.Static | global::IKVM.Attributes.Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:40_PST_2008";

		/// <summary>
		/// Pad the minimum tmpByteArray now
		/// </summary>
		internal override void calculateSizeTmpByteArray()
		{
			int num;
			// Bytes needed for charLength - 1 chars at the widest encoding of the chosen charset,
			// e.g. charLength 101 at 3 bytes per char needs 300.
			if (formOfUse == 2)
			{
				num = (charLength - 1) * statement.connection.conversion.maxNCharSize;
			}
			else
			{
				num = (charLength - 1) * statement.connection.conversion.cMaxCharSize;
			}
			// The shared size only ever grows, since other columns of the statement may need more.
			if (statement.sizeTmpByteArray < num)
			{
				statement.sizeTmpByteArray = num;
			}
		}

		/// <summary>
		/// Some special handling for Varchar
		/// </summary>
		/// <exception cref="T:java.io.IOException" />
		/// <exception cref="T:java.sql.SQLException" />
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void processIndicator(int col_len)
		{
			// Consumes the trailing indicator fields in the same way as
			// T4CNumberAccessor.processIndicator.
			if (internalType == 1 && describeType == 112)
			{
				mare.unmarshalUB2();
				mare.unmarshalUB2();
				return;
			}
			if (internalType == 23 && describeType == 113)
			{
				mare.unmarshalUB2();
				mare.unmarshalUB2();
				return;
			}
			if (mare.versionNumber < 9200)
			{
				mare.unmarshalSB2();
				if ((sbyte)statement.sqlKind != 1 && (sbyte)statement.sqlKind != 4)
				{
					mare.unmarshalSB2();
				}
			}
			else if ((sbyte)statement.sqlKind == 1 || (sbyte)statement.sqlKind == 4 || isDMLReturnedParam)
			{
				mare.processIndicator(col_len <= 0, col_len);
			}
		}

		/// <exception cref="T:java.sql.SQLException" />
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override string getString(int rowIndex)
		{
			string text = base.getString(rowIndex);
			// A positive definedColumnSize cuts the text, e.g. size 3 turns "abcdef" into "abc".
			if (text != null && definedColumnSize > 0 && java.lang.String.instancehelper_length(text) > definedColumnSize)
			{
				text = java.lang.String.instancehelper_substring(text, 0, definedColumnSize);
			}
			return text;
		}

		/// <exception cref="T:java.io.IOException" />
		/// <exception cref="T:java.sql.SQLException" />
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override bool unmarshalOneRow()
		{
			// No wire data is read; only the row counter moves.
			if (isUseLess)
			{
				lastRowProcessed++;
				return false;
			}
			int num = indicatorIndex + lastRowProcessed;
			int num2 = lengthIndex + lastRowProcessed;
			// Raw bytes land in the statement's tmpByteArray, which is shared across columns, and
			// are converted before this method returns.
			byte[] array = statement.tmpByteArray;
			// Each row owns charLength chars: char 0 holds the doubled count and up to charLength
			// - 1 chars follow.
			int num3 = columnIndex + lastRowProcessed * charLength;
			if (!underlyingLong)
			{
				// With no row buffer the value is read into a throwaway buffer and its indicator
				// is consumed, so the stream moves past this column.
				if (rowSpaceIndicator == null)
				{
					byte[] bytes = new byte[16000];
					mare.unmarshalCLR(bytes, 0, meta);
					processIndicator(meta[0]);
					lastRowProcessed++;
					return false;
				}
				else
				{
					// A column described as null gets indicator -1 and length 0 without data, and
					// only older protocols still have indicator fields to read.
					if (isNullByDescribe)
					{
						rowSpaceIndicator[num] = -1;
						rowSpaceIndicator[num2] = 0;
						lastRowProcessed++;
						if (mare.versionNumber < 9200)
						{
							processIndicator(0);
						}
						return false;
					}
					// A positive maxFieldSize is passed as the read limit.
					if (statement.maxFieldSize > 0)
					{
						mare.unmarshalCLR(array, 0, meta, statement.maxFieldSize);
					}
					else
					{
						mare.unmarshalCLR(array, 0, meta);
					}
				}
			}
			else
			{
				// Stream form: the first byte is an escape code, and a null code yields length 0
				// after consuming the indicator and one 2-byte field.
				escapeSequenceArr[0] = mare.unmarshalUB1();
				if (mare.escapeSequenceNull(escapeSequenceArr[0]))
				{
					meta[0] = 0;
					mare.processIndicator(false, 0);
					mare.unmarshalUB2();
				}
				else
				{
					int num4 = 0;
					int num5 = 0;
					byte[] array2 = array;
					readHeaderArr[0] = true;
					readAsNonStreamArr[0] = false;
					// Reads chunks of up to 255 bytes until readStreamFromWire returns -1. Chunks
					// go straight into tmpByteArray while 255 more bytes fit; after that each
					// chunk lands in a spare buffer and only what still fits is copied, so the
					// excess is read and dropped. With a 1000-byte array, direct reads stop at
					// 765, and the next chunk keeps at most 235 bytes.
					for (;;)
					{
						if (num4 == -1)
						{
							break;
						}
						if (array2 == array)
						{
							if (num5 + 255 > array.Length)
							{
								array2 = new byte[255];
							}
						}
						int num6;
						if (array2 == array)
						{
							num6 = num5;
						}
						else
						{
							num6 = 0;
						}
						num4 = T4CLongAccessor.readStreamFromWire(array2, num6, 255, escapeSequenceArr, readHeaderArr, readAsNonStreamArr, mare, ((T4CConnection)statement.connection).oer);
						if (num4 != -1)
						{
							if (array2 == array)
							{
								num5 += num4;
							}
							else if (array.Length - num5 > 0)
							{
								int num7 = Math.Min(array.Length - num5, num4);
								Array.Copy(array2, 0, array, num5, num7);
								num5 += num7;
							}
						}
					}
					meta[0] = num5;
				}
			}
			// Conversion writes at most charLength - 1 chars after the slot's first char and
			// returns how many it wrote.
			tmp[0] = meta[0];
			int num9;
			if (formOfUse == 2)
			{
				int num8 = statement.connection.conversion.NCHARBytesToJavaChars(array, 0, rowSpaceChar, num3 + 1, tmp, charLength - 1);
				num9 = num8;
			}
			else
			{
				int num8 = statement.connection.conversion.CHARBytesToJavaChars(array, 0, rowSpaceChar, num3 + 1, tmp, charLength - 1);
				num9 = num8;
			}
			// The count is stored doubled, so copyRow and saveDataFromOldDefineBuffers halve it,
			// e.g. 10 chars stored as 20 copy 11 chars.
			rowSpaceChar[num3] = (char)(num9 * 2);
			if (!underlyingLong)
			{
				processIndicator(meta[0]);
			}
			// Zero bytes count as null; otherwise the length entry holds the byte count doubled.
			if (meta[0] == 0)
			{
				rowSpaceIndicator[num] = -1;
				rowSpaceIndicator[num2] = 0;
			}
			else
			{
				rowSpaceIndicator[num2] = (short)(meta[0] * 2);
				rowSpaceIndicator[num] = 0;
			}
			lastRowProcessed++;
			return false;
		}

		/// <exception cref="T:java.sql.SQLException" />
		/// <exception cref="T:java.io.IOException" />
		internal override void copyRow()
		{
			int num;
			if (lastRowProcessed == 0)
			{
				num = statement.rowPrefetchInLastFetch;
			}
			else
			{
				num = lastRowProcessed;
			}
			int num2 = columnIndex + lastRowProcessed * charLength;
			int num3 = columnIndex + (num - 1) * charLength;
			int num4 = indicatorIndex + lastRowProcessed;
			int num5 = indicatorIndex + num - 1;
			int num6 = lengthIndex + lastRowProcessed;
			int num7 = lengthIndex + num - 1;
			int num8 = (int)rowSpaceIndicator[num7];
			rowSpaceIndicator[num6] = (short)num8;
			rowSpaceIndicator[num4] = rowSpaceIndicator[num5];
			// Copies the count char plus the chars it counts.
			Array.Copy(rowSpaceChar, num3, rowSpaceChar, num2, rowSpaceChar[num3] / 2 + 1);
			lastRowProcessed++;
		}

		/// <exception cref="T:java.sql.SQLException" />
		internal override void saveDataFromOldDefineBuffers(byte[] tempBytes, char[] tempChars, short[] tempIndicators, int indexOld, int indexNew)
		{
			// indexOld and indexNew are 1-based; old offsets use the LastRow bases into the temp
			// arrays.
			int num = columnIndex + (indexNew - 1) * charLength;
			int num2 = columnIndexLastRow + (indexOld - 1) * charLength;
			int num3 = indicatorIndex + indexNew - 1;
			int num4 = indicatorIndexLastRow + indexOld - 1;
			int num5 = lengthIndex + indexNew - 1;
			int num6 = lengthIndexLastRow + indexOld - 1;
			int num7 = (int)tempIndicators[num6];
			rowSpaceIndicator[num5] = (short)num7;
			rowSpaceIndicator[num3] = tempIndicators[num4];
			if (num7 != 0)
			{
				// With length 0 only the indicator and length carry over; otherwise the char count
				// is taken from the old slot's first char.
				Array.Copy(tempChars, num2, rowSpaceChar, num, tempChars[num2] / 2 + 1);
			}
		}

		/// <exception cref="T:java.sql.SQLException" />
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override object getObject(int index)
		{
			// With no defined type the base conversion applies; otherwise definedColumnType picks
			// the getter.
			if (definedColumnType == 0)
			{
				return base.getObject(index);
			}
			if (rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			// Indicator -1 marks null for every defined type.
			if ((int)rowSpaceIndicator[indicatorIndex + index] == -1)
			{
				return null;
			}
			int num = definedColumnType;
			switch (num)
			{
			case -7:
			case 16:
				return new java.lang.Boolean(getBoolean(index));
			case -6:
				return new java.lang.Byte(getByte(index));
			case -5:
				return new java.lang.Long(getLong(index));
			case -4:
			case -3:
			case -2:
				return getBytes(index);
			case -1:
			case 1:
			case 12:
				return getString(index);
			case 2:
			case 3:
				return getBigDecimal(index);
			case 4:
				return new java.lang.Integer(getInt(index));
			case 5:
				return new java.lang.Short(getShort(index));
			case 6:
			case 8:
				return new java.lang.Double(getDouble(index));
			case 7:
				return new java.lang.Float(getFloat(index));
			case 91:
				return getDate(index);
			case 92:
				return getTime(index);
			case 93:
				return getTimestamp(index);
			// Codes not listed raise SQL error 4.
			default:
				DatabaseError.throwSqlException(4);
				return null;
			}
		}
	}
}
