/*
 * Encodes the int parameter of one bound column into the row byte buffer as a variable-length
 * base-100 number. The encoding is a header byte, which changes with the number of base-100 digit
 * pairs, followed by one byte per pair, and trailing zero pairs are dropped. bind reads the value
 * from the statement's parameterInt table and writes a length byte at indicatorOffset with the
 * encoded bytes just after it. It then sets an indicator slot to 0 and a length slot to the
 * encoded length plus one. A static constructor runs VarnumBinder.dwj once before the class is
 * first used.
 */
using System;

namespace oracle.jdbc.driver
{
	/// <summary>
	/// Summary description for IntBinder.
	/// </summary>
	sealed class IntBinder:VarnumBinder
	{
		[IKVM.Attributes.LineNumberTable(new byte[]{ 0xD0, 0x33, 0x79, 0x66 })]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal IntBinder()
		{
		}

		internal override void bind(OraclePreparedStatement the_statement,
			int indicatorIndex,
			int lengthIndex,
			int columnIndex,
			byte[] rowSpaceByte,
			char[] rowSpaceChar,
			short[] rowSpaceIndicator,
			int charLengthOffset,
			int lengthOffset,
			int indicatorOffset,
			int position,
			int valueOffset,
			int rowsSoFar,
			bool outBind)
		{
			// Data starts one byte past indicatorOffset because the byte at indicatorOffset
			// receives the encoded length once the branches below have computed it.
			int offset = indicatorOffset + 1;
			// The first index into parameterInt is columnIndex and the second is indicatorIndex.
			int curValue = the_statement.parameterInt[columnIndex][indicatorIndex];
			int actualLength;
			int digit;
			if (curValue == 0)
			{
				// Zero needs no digit bytes, so it is a single header byte with length 1.
				rowSpaceByte[offset] = unchecked((byte) -128);
				actualLength = 1;
			}
			else if (curValue < 0)
			{
				// Negating Int32.MinValue overflows back to itself, so the -curValue arithmetic in
				// the other branches cannot handle it, and a fixed seven-byte encoding is written
				// instead.
				if (curValue == System.Int32.MinValue)
				{
					rowSpaceByte[offset+0] = 58;
					rowSpaceByte[offset+1] = 80;
					rowSpaceByte[offset+2] = 54;
					rowSpaceByte[offset+3] = 53;
					rowSpaceByte[offset+4] = 65;
					rowSpaceByte[offset+5] = 53;
					rowSpaceByte[offset+6] = 102;
					actualLength = 7;
				}
				else if (-curValue < 100)
				{
					// Negative values store each base-100 pair as 101 minus the pair and end with
					// a 102 byte; e.g. -5 gives 62, 96, 102, length 3.
					rowSpaceByte[offset+0] = 62;
					rowSpaceByte[offset+1] = (byte) (101 + curValue);
					rowSpaceByte[offset+2] = 102;
					actualLength = 3;
				}
				else if (-curValue < 10000)
				{
					// Negative headers step down from 62 as pairs are added (61, 60, 59, 58), the
					// opposite direction from positives. E.g. -1200: the top pair 12 gives 89, the
					// low pair is 0 so it is dropped and 102 follows at once, length 3.
					rowSpaceByte[offset+0] = 61;
					rowSpaceByte[offset+1] = (byte) (101 - -curValue/100);
					digit = -curValue%100;
					if (digit != 0)
					{
						rowSpaceByte[offset+2] = (byte) (101 - digit);
						rowSpaceByte[offset+3] = 102;
						actualLength = 4;
					}
					else
					{
						rowSpaceByte[offset+2] = 102;
						actualLength = 3;
					}
				}
				else if (-curValue < 1000000)
				{
					rowSpaceByte[offset+0] = 60;
					rowSpaceByte[offset+1] = (byte) (101 - -curValue/10000);
					digit = -curValue%100;
					// Pairs are tested from the lowest up, and each zero pair at the end is
					// omitted, shortening actualLength by one. Zero pairs between non-zero pairs
					// are kept and stored as 101.
					if (digit != 0)
					{
						rowSpaceByte[offset+2] = (byte) (101 - -curValue%10000/100);
						rowSpaceByte[offset+3] = (byte) (101 - digit);
						rowSpaceByte[offset+4] = 102;
						actualLength = 5;
					}
					else
					{
						digit = -curValue%10000/100;
						if (digit != 0)
						{
							rowSpaceByte[offset+2] = (byte) (101 - digit);
							rowSpaceByte[offset+3] = 102;
							actualLength = 4;
						}
						else
						{
							rowSpaceByte[offset+2] = 102;
							actualLength = 3;
						}
					}
				}
				else if (-curValue < 100000000)
				{
					rowSpaceByte[offset+0] = 59;
					rowSpaceByte[offset+1] = (byte) (101 - -curValue/1000000);
					digit = -curValue%100;
					if (digit != 0)
					{
						rowSpaceByte[offset+2] = (byte) (101 - -curValue%1000000/10000);
						rowSpaceByte[offset+3] = (byte) (101 - -curValue%10000/100);
						rowSpaceByte[offset+4] = (byte) (101 - digit);
						rowSpaceByte[offset+5] = 102;
						actualLength = 6;
					}
					else
					{
						digit = -curValue%10000/100;
						if (digit != 0)
						{
							rowSpaceByte[offset+2] = (byte) (101 - -curValue%1000000/10000);
							rowSpaceByte[offset+3] = (byte) (101 - digit);
							rowSpaceByte[offset+4] = 102;
							actualLength = 5;
						}
						else
						{
							digit = -curValue%1000000/10000;
							if (digit != 0)
							{
								rowSpaceByte[offset+2] = (byte) (101 - digit);
								rowSpaceByte[offset+3] = 102;
								actualLength = 4;
							}
							else
							{
								rowSpaceByte[offset+2] = 102;
								actualLength = 3;
							}
						}
					}
				}
				else
				{
					// Magnitudes of 100000000 and above use five pairs, and the top pair is at
					// most 21 because an int cannot go beyond 2147483647.
					rowSpaceByte[offset+0] = 58;
					rowSpaceByte[offset+1] = (byte) (101 - -curValue/100000000);
					digit = -curValue%100;
					if (digit != 0)
					{
						rowSpaceByte[offset+2] = (byte) (101 - -curValue%100000000/1000000);
						rowSpaceByte[offset+3] = (byte) (101 - -curValue%1000000/10000);
						rowSpaceByte[offset+4] = (byte) (101 - -curValue%10000/100);
						rowSpaceByte[offset+5] = (byte) (101 - digit);
						rowSpaceByte[offset+6] = 102;
						actualLength = 7;
					}
					else
					{
						digit = -curValue%10000/100;
						if (digit != 0)
						{
							rowSpaceByte[offset+2] = (byte) (101 - -curValue%100000000/1000000);
							rowSpaceByte[offset+3] = (byte) (101 - -curValue%1000000/10000);
							rowSpaceByte[offset+4] = (byte) (101 - digit);
							rowSpaceByte[offset+5] = 102;
							actualLength = 6;
						}
						else
						{
							digit = -curValue%1000000/10000;
							if (digit != 0)
							{
								rowSpaceByte[offset+2] = (byte) (101 - -curValue%100000000/1000000);
								rowSpaceByte[offset+3] = (byte) (101 - digit);
								rowSpaceByte[offset+4] = 102;
								actualLength = 5;
							}
							else
							{
								digit = -curValue%100000000/1000000;
								if (digit != 0)
								{
									rowSpaceByte[offset+2] = (byte) (101 - digit);
									rowSpaceByte[offset+3] = 102;
									actualLength = 4;
								}
								else
								{
									rowSpaceByte[offset+2] = 102;
									actualLength = 3;
								}
							}
						}
					}
				}
			}
			else if (curValue < 100)
			{
				// Positive pairs are stored as pair plus 1 with no terminator; e.g. 7 gives -63,
				// 8, length 2.
				rowSpaceByte[offset+0] = unchecked((byte) -63);
				rowSpaceByte[offset+1] = (byte) (curValue + 1);
				actualLength = 2;
			}
			else if (curValue < 10000)
			{
				rowSpaceByte[offset+0] = unchecked((byte) -62);
				rowSpaceByte[offset+1] = (byte) (curValue/100 + 1);
				digit = curValue%100;
				if (digit != 0)
				{
					rowSpaceByte[offset+2] = (byte) (digit + 1);
					actualLength = 3;
				}
				else
				{
					actualLength = 2;
				}
			}
			else if (curValue < 1000000)
			{
				// Worked example 12345: header -61, then 12345/10000+1 = 2, the middle pair 23
				// gives 24, and the low pair 45 gives 46, length 4. For 10001 the inner zero pair
				// is kept as 1.
				rowSpaceByte[offset+0] = unchecked((byte) -61);
				rowSpaceByte[offset+1] = (byte) (curValue/10000 + 1);
				digit = curValue%100;
				if (digit != 0)
				{
					rowSpaceByte[offset+2] = (byte) (curValue%10000/100 + 1);
					rowSpaceByte[offset+3] = (byte) (digit + 1);
					actualLength = 4;
				}
				else
				{
					digit = curValue%10000/100;
					if (digit != 0)
					{
						rowSpaceByte[offset+2] = (byte) (digit + 1);
						actualLength = 3;
					}
					else
					{
						actualLength = 2;
					}
				}
			}
			else if (curValue < 100000000)
			{
				rowSpaceByte[offset+0] = unchecked((byte) -60);
				rowSpaceByte[offset+1] = (byte) (curValue/1000000 + 1);
				// E.g. 1000000: the top pair 1 gives 2, and every lower pair is zero, so only the
				// header and one byte remain, length 2.
				digit = curValue%100;
				if (digit != 0)
				{
					rowSpaceByte[offset+2] = (byte) (curValue%1000000/10000 + 1);
					rowSpaceByte[offset+3] = (byte) (curValue%10000/100 + 1);
					rowSpaceByte[offset+4] = (byte) (digit + 1);
					actualLength = 5;
				}
				else
				{
					digit = curValue%10000/100;
					if (digit != 0)
					{
						rowSpaceByte[offset+2] = (byte) (curValue%1000000/10000 + 1);
						rowSpaceByte[offset+3] = (byte) (digit + 1);
						actualLength = 4;
					}
					else
					{
						digit = curValue%1000000/10000;
						if (digit != 0)
						{
							rowSpaceByte[offset+2] = (byte) (digit + 1);
							actualLength = 3;
						}
						else
						{
							actualLength = 2;
						}
					}
				}
			}
			else
			{
				rowSpaceByte[offset+0] = unchecked((byte) -59);
				rowSpaceByte[offset+1] = (byte) (curValue/100000000 + 1);
				digit = curValue%100;
				if (digit != 0)
				{
					rowSpaceByte[offset+2] = (byte) (curValue%100000000/1000000 + 1);
					rowSpaceByte[offset+3] = (byte) (curValue%1000000/10000 + 1);
					rowSpaceByte[offset+4] = (byte) (curValue%10000/100 + 1);
					rowSpaceByte[offset+5] = (byte) (digit + 1);
					actualLength = 6;
				}
				else
				{
					digit = curValue%10000/100;
					if (digit != 0)
					{
						rowSpaceByte[offset+2] = (byte) (curValue%100000000/1000000 + 1);
						rowSpaceByte[offset+3] = (byte) (curValue%1000000/10000 + 1);
						rowSpaceByte[offset+4] = (byte) (digit + 1);
						actualLength = 5;
					}
					else
					{
						digit = curValue%1000000/10000;
						if (digit != 0)
						{
							rowSpaceByte[offset+2] = (byte) (curValue%100000000/1000000 + 1);
							rowSpaceByte[offset+3] = (byte) (digit + 1);
							actualLength = 4;
						}
						else
						{
							digit = curValue%100000000/1000000;
							if (digit != 0)
							{
								rowSpaceByte[offset+2] = (byte) (digit + 1);
								actualLength = 3;
							}
							else
							{
								actualLength = 2;
							}
						}
					}
				}
			}
			// The length byte counts only the encoded bytes, including the 102 terminator for
			// negatives.
			rowSpaceByte[indicatorOffset] = (byte) actualLength;
			// An indicator of 0 marks the value as present; IntervalDSNullBinder writes -1 into
			// the same rowsSoFar slot for a null.
			rowSpaceIndicator[rowsSoFar] = 0;
			// The stored length adds one for the length byte itself; e.g. 12345 stores 5.
			rowSpaceIndicator[valueOffset] = (short) (actualLength + 1);
		}

		/// <summary>
		/// Runs VarnumBinder.dwj once, before the first IntBinder is created or any static member
		/// is used.
		/// </summary>
		static IntBinder()
		{
			VarnumBinder.dwj();
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public static void dxm()
		{
		}
	}
}
