/*
 * Converts one row's column value, stored as a length-prefixed run of bytes in the shared row
 * buffer, into a double. The first byte after the length carries the sign and a base-100 exponent,
 * and the bytes after it are base-100 digits. A fast path builds a long mantissa and scales it by
 * small10pow. A slow path packs the digits into 16-bit limbs, multiplies them by a power taken
 * from expdigstable and assembles IEEE 754 bits with round-half-to-even. An indicator of -1 for
 * the row leaves the result at zero.
 */
using System;

namespace oracle.jdbc.driver
{
	internal partial class NumberCommonAccessor : Accessor
	{
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {"java.sql.SQLException"})]
		internal override System.Double getDouble(int index)
		{
			double result = 0f;
			IKVM.Runtime.DoubleConverter converter = default(IKVM.Runtime.DoubleConverter);
			// rowSpaceIndicator must be present before any row is read; otherwise error 21 is
			// raised.
			if (rowSpaceIndicator == null)
				DatabaseError.throwSqlException(21);
			if (rowSpaceIndicator[indicatorIndex + index] != -1)
			{
				byte[] bytes = rowSpaceByte;
				// Each row takes byteLength bytes from columnIndex on, and the byte just before
				// offset holds the value's length.
				int offset = columnIndex + byteLength * index + 1;
				int length = (sbyte)bytes[offset - 1];
				int exponentByte = (sbyte)bytes[offset];
				int digitsStart = offset + 1;
				int digitCount = length - 1;
				bool positive = true;
				int exponent;
				bool trailingZero;
				int firstDigit;
				// A set high bit in the exponent byte marks a non-negative value, and a clear bit
				// marks a negative one.
				if ((exponentByte & -128) != 0)
				{
					if (exponentByte == -128 && length == 1)
						return 0f;
					if (length == 2 && exponentByte == -1 && (sbyte)bytes[offset + 1] == 101)
						return System.Double.PositiveInfinity;
					// Clears the sign bit and subtracts 65 to get the base-100 exponent; for
					// example, byte 0xC1 gives 0x41 - 65 = 0.
					exponent = (sbyte)((exponentByte & -129) - 65);
					// A last base-100 digit that is a multiple of 10 ends in a decimal zero, which
					// is then left out of the mantissa.
					trailingZero = ((sbyte)bytes[digitsStart + digitCount - 1] - 1) % 10 == 0;
					firstDigit = (sbyte)bytes[digitsStart] - 1;
				}
				else
				{
					positive = false;
					if (exponentByte == 0 && length == 1)
						return System.Double.NegativeInfinity;
					// Negative values store the exponent byte inverted, so it is flipped before
					// the same masking and bias.
					exponent = (sbyte)(((exponentByte ^ -1) & -129) - 65);
					// The last byte is not counted as a digit unless there are exactly 20 digit
					// bytes and the last one is not 102.
					if (digitCount != 20 || (sbyte)bytes[offset + digitCount] == 102)
						digitCount += -1;
					trailingZero = (101 - (sbyte)bytes[digitsStart + digitCount - 1]) % 10 == 0;
					// Negative digits are stored as 101 minus the digit, and positive ones as the
					// digit plus 1.
					firstDigit = 101 - (sbyte)bytes[digitsStart];
				}

				// Each base-100 digit gives two decimal digits. For digits [12,34] with exponent
				// 0: 4 digits, tenPower = 2 - 4 = -2, and the mantissa is 1234, so the value is
				// 12.34.
				int decimalDigits = digitCount << 1;
				if (trailingZero)
					decimalDigits += -1;
				int tenPower = (exponent + 1 << 1) - decimalDigits;
				// A leading base-100 digit below 10 adds only one decimal digit. This is applied
				// after tenPower, which needs the full width.
				if (firstDigit < 10)
					decimalDigits += -1;

				double value;
				if (decimalDigits <= 15 && (tenPower >= 0 && tenPower <= 37 - decimalDigits || tenPower < 0 && tenPower >= -22))
				{
					// Only 2 to 8 digit bytes go through the loop; a single digit is used as the
					// mantissa as it is.
					int digitLimit = digitCount >= 2 && digitCount <= 8 ? digitCount : 1;
					long mantissa = firstDigit;
					for (int k = 1; k < digitLimit; k++)
					{
						int digit = positive
							? (sbyte)bytes[digitsStart + k] - 1
							: 101 - (sbyte)bytes[digitsStart + k];
						mantissa = mantissa * 100 + digit;
					}
					// Drops the trailing decimal zero that decimalDigits already left out.
					if (trailingZero)
						mantissa /= 10;

					double scaled = mantissa;
					if (tenPower != 0 && scaled != 0f)
					{
						if (tenPower >= 0)
						{
							if (tenPower <= 22)
							{
								scaled = scaled * small10pow[tenPower];
							}
							else
							{
								// Multiplies first by 10^(15-decimalDigits), then by the rest of
								// the power. The range test above keeps tenPower - headroom at 22
								// or less.
								int headroom = 15 - decimalDigits;
								scaled = scaled * small10pow[headroom];
								scaled = scaled * small10pow[tenPower - headroom];
							}
						}
						else
						{
							scaled = scaled / small10pow[-tenPower];
						}
					}
					value = scaled;
				}
				else
				{
					// Packs the digits into little-endian 16-bit limbs by multiplying by 10000 and
					// adding the next two base-100 digits each time.
					int[] limbs = new int[9];
					int topLimb = 0;
					int digitIndex;
					// With an odd digit count, the first digit goes alone so that the rest pair
					// up; with an even count, the first limb takes two digits.
					if ((digitCount & 1) != 0)
					{
						digitIndex = 2;
						limbs[0] = firstDigit;
					}
					else
					{
						digitIndex = 3;
						limbs[0] = firstDigit * 100 + (positive
							? (sbyte)bytes[digitsStart + 1] - 1
							: 101 - (sbyte)bytes[digitsStart + 1]);
					}
					while (digitIndex < digitCount)
					{
						int pair = positive
							? ((sbyte)bytes[digitsStart + digitIndex - 1] - 1) * 100 + ((sbyte)bytes[digitsStart + digitIndex] - 1)
							: (101 - (sbyte)bytes[digitsStart + digitIndex - 1]) * 100 + (101 - (sbyte)bytes[digitsStart + digitIndex]);
						int accumulator = pair + limbs[0] * 10000;
						limbs[0] = accumulator & 65535;
						int lastLimb = topLimb < 8 ? topLimb : 8;
						for (int k = 1; k <= lastLimb; k++)
						{
							accumulator = (accumulator >> 16 & 65535) + limbs[k] * 10000;
							limbs[k] = accumulator & 65535;
						}
						accumulator = accumulator >> 16 & 65535;
						// A carry left over after the top limb starts a new limb.
						if (accumulator != 0)
						{
							topLimb++;
							if (topLimb <= 8)
								limbs[topLimb] = accumulator;
						}
						digitIndex += 2;
					}

					int highLimb = topLimb;
					int limbCount = topLimb + 1;
					// The same index picks a limb count, a limb array and a binary exponent from
					// the three tables.
					int tableIndex = 62 - exponent + digitCount;
					int powerDigits = nexpdigstable[tableIndex];
					int[] powerLimbs = expdigstable[tableIndex];
					int maxPowerDigits = limbCount + 5;
					int powerSkip = 0;
					// Only the top limbCount+5 limbs of the power are multiplied, and powerSkip
					// steps over the rest.
					if (powerDigits > maxPowerDigits)
					{
						powerSkip = powerDigits - maxPowerDigits;
						powerDigits = maxPowerDigits;
					}

					int[] product = new int[5];
					int productCount = 0;
					int productCarry = 0;
					bool sticky = false;
					// Multiplies column by column. Columns below lowColumns only set sticky, and
					// the rest go into the five-word product.
					int lowColumns = powerDigits - 1 + (limbCount - 1) - 4;
					int column = 0;
					while (column < lowColumns + 5)
					{
						int columnSum = productCarry & 65535;
						productCarry = productCarry >> 16 & 65535;
						int upper = limbCount >= column + 1 ? column + 1 : limbCount;
						for (int k = column - powerDigits + 1 <= 0 ? 0 : column - powerDigits + 1; k < upper; k++)
						{
							int term = limbs[k] * powerLimbs[powerSkip + column - k];
							columnSum += term & 65535;
							productCarry += term >> 16 & 65535;
						}
						if (column < lowColumns)
							sticky = sticky || (columnSum & 65535) != 0;
						else
							product[productCount++] = columnSum & 65535;
						productCarry += columnSum >> 16 & 65535;
						column++;
					}

					// Leftover carry is added as new top words. Once product is full, the lowest
					// word is shifted out into sticky, and highLimb counts each added word.
					while (productCarry != 0)
					{
						if (productCount < 5)
						{
							product[productCount++] = productCarry & 65535;
						}
						else
						{
							sticky = sticky || product[0] != 0;
							product[0] = product[1];
							product[1] = product[2];
							product[2] = product[3];
							product[3] = product[4];
							product[4] = productCarry & 65535;
						}
						productCarry = productCarry >> 16 & 65535;
						highLimb++;
					}

					// Adds 16 per high limb, then one per bit of topWord above its lowest bit.
					int binaryExponent = (binexpstable[tableIndex] + highLimb) * 16 - 1;
					int topWord = product[productCount > 0 ? productCount - 1 : 0];
					for (int remaining = topWord >> 1; remaining != 0; remaining >>= 1)
						binaryExponent++;

					// Shifts so the leading one sits at bit 20 of high, giving the implicit bit
					// plus 20 fraction bits; low supplies the other 32.
					int shift = 5;
					int high = topWord << 5;
					int low = 0;
					int roundBit = 0;
					while ((high & 1048576) == 0)
					{
						high <<= 1;
						shift++;
					}

					// Takes the remaining fraction bits from lower product words according to
					// shift. roundBit is the first bit below low, and sticky records any set bits
					// below that.
					switch (productCount)
					{
						case 5:
							if (shift > 16)
							{
								high |= product[3] << shift - 16 | product[2] >> 32 - shift;
								low = product[2] << shift | product[1] << shift - 16 | product[0] >> 32 - shift;
								roundBit = product[0] & 1 << 31 - shift;
								sticky = sticky || product[0] << shift + 1 != 0;
							}
							else if (shift == 16)
							{
								high |= product[3];
								low = product[2] << 16 | product[1];
								roundBit = product[0] & 32768;
								sticky = sticky || (product[0] & 32767) != 0;
							}
							else
							{
								high |= product[3] >> 16 - shift;
								low = product[3] << 16 + shift | product[2] << shift | product[1] >> 16 - shift;
								roundBit = product[1] & 1 << 15 - shift;
								if (shift < 15)
									sticky = sticky || product[1] << shift + 17 != 0;
								sticky = sticky || product[0] != 0;
							}
							break;

						case 4:
							if (shift > 16)
							{
								high |= product[2] << shift - 16 | product[1] >> 32 - shift;
								low = product[1] << shift | product[0] << shift - 16;
							}
							else if (shift == 16)
							{
								high |= product[2];
								low = product[1] << 16 | product[0];
							}
							else
							{
								high |= product[2] >> 16 - shift;
								low = product[2] << 16 + shift | product[1] << shift | product[0] >> 16 - shift;
								roundBit = product[0] & 1 << 15 - shift;
								if (shift < 15)
									sticky = sticky || product[0] << shift + 17 != 0;
							}
							break;

						case 3:
							if (shift > 16)
							{
								high |= product[1] << shift - 16 | product[0] >> 32 - shift;
								low = product[0] << shift;
							}
							else if (shift == 16)
							{
								high |= product[1];
								low = product[0] << 16;
							}
							else
							{
								high |= product[1] >> 16 - shift;
								low = product[1] << 16 + shift;
								low |= product[0] << shift;
							}
							break;

						case 2:
							if (shift > 16)
							{
								high |= product[0] << shift - 16;
							}
							else if (shift == 16)
							{
								high |= product[0];
							}
							else
							{
								high |= product[0] >> 16 - shift;
								low = product[0] << 16 + shift;
							}
							break;
					}

					// Rounds half to even: it rounds up when the cut-off part is above one half,
					// or exactly one half with low odd.
					if (roundBit != 0 && (sticky || (low & 1) != 0))
					{
						// A carry out of low goes into high, and if that reaches bit 21, the value
						// is shifted right once and the exponent rises.
						if (low == -1)
						{
							low = 0;
							high++;
							if ((high & 2097152) != 0)
							{
								low = low >> 1 | high << 31;
								high >>= 1;
								binaryExponent++;
							}
						}
						else
						{
							low++;
						}
					}

					// Places the exponent at bit 52, then high's 20 fraction bits and low's 32
					// bits, with the implicit leading bit masked out.
					long bits = (long)binaryExponent << 52 | (long)(high & 1048575) << 32 | low & 4294967295L;
					value = IKVM.Runtime.DoubleConverter.ToDouble(bits, ref converter);
				}
				// The sign is applied last because both paths decode only the magnitude.
				result = positive ? value : -value;
			}
			return result;
		}
	}
}
