/*
 * Decodes one column value from the shared row buffer (a length byte, an exponent byte and
 * base-100 digit bytes) into a java BigDecimal. The sign and exponent come from the exponent byte.
 * Digit pairs are folded four decimal digits at a time into 16-bit limbs by multiplying the
 * running value by 10000 and adding. The limbs are then written big-endian as the BigInteger
 * magnitude. Row position comes from the inherited fields rowSpaceIndicator, indicatorIndex,
 * rowSpaceByte, columnIndex and byteLength.
 */
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;


namespace oracle.jdbc.driver
{
	internal partial class NumberCommonAccessor : global::oracle.jdbc.driver.Accessor
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		internal override global::java.math.BigDecimal getBigDecimal(int currentRow)
		{
			// 16-bit digits of the unscaled value, least significant first
			const int LimbCount = 27;
			// Stays null, and is returned as null, when the row's indicator is -1.
			global::java.math.BigDecimal bigDecimal = null;
			if (rowSpaceIndicator == null)
			{
				global::oracle.jdbc.driver.DatabaseError.throwSqlException(21);
			}
			if (rowSpaceIndicator[indicatorIndex + currentRow] != -1)
			{
				byte[] bytes = rowSpaceByte;
				// Each row takes byteLength bytes from columnIndex, and offset skips the length
				// byte; e.g. columnIndex 0, byteLength 22, row 2 puts the length at 44 and offset
				// at 45.
				int offset = columnIndex + byteLength * currentRow + 1;
				int length = (sbyte)bytes[offset - 1];
				int exponentByte = (sbyte)bytes[offset];
				int position = 1;
				int[] limbs = new int[LimbCount];
				int highestLimb = 0;
				bool dropLastDigit = false;
				int signum;
				int exponent;
				int lastIndex;
				int remaining;
				int scale;
				int accumulator;
				// A set high bit takes the positive branch, where each digit byte holds its value
				// plus 1.
				if ((exponentByte & -128) != 0)
				{
					if (exponentByte == -128 && length == 1)
					{
						return BIGDEC_ZERO;
					}
					if (length == 2 && exponentByte == -1 && (sbyte)bytes[offset + 1] == 101)
					{
						throwOverflow();
					}
					signum = 1;
					// Clearing the high bit and subtracting 65 gives the base-100 exponent of the
					// first pair; e.g. 0xC1 gives 0.
					exponent = (sbyte)((exponentByte & -129) - 65);
					lastIndex = length - 1;
					remaining = lastIndex - 1;
					// Since shift binds looser than subtraction, this is twice (exponent -
					// lastIndex + 1), the power of ten of the last pair. If positive there are
					// trailing zero pairs, so scale becomes 0 and remaining counts pairs down to
					// the units pair.
					scale = exponent - lastIndex + 1 << 1;
					if (scale > 0)
					{
						scale = 0;
						remaining = exponent;
					}
					else if (scale < 0)
					{
						// A last pair ending in 0 is a trailing decimal zero, trimmed by shifting
						// every digit one place.
						dropLastDigit = ((sbyte)bytes[offset + lastIndex] - 1) % 10 == 0;
					}
					// E.g. bytes 3, 0xC1, 13, 51 are pairs 12 and 50 with scale -2 and
					// dropLastDigit set. The accumulator becomes 1250, then 125 at scale -1,
					// giving 12.5.
					accumulator = (sbyte)bytes[offset + position++] - 1;
					// Runs at most once, adding one pair (or a zero pair past the end) so
					// remaining is even for the two-pair chunks.
					while ((remaining & 1) != 0)
					{
						if (position > lastIndex)
						{
							accumulator *= 100;
						}
						else
						{
							accumulator = accumulator * 100 + ((sbyte)bytes[offset + position++] - 1);
						}
						remaining--;
					}
				}
				else
				{
					if (exponentByte == 0 && length == 1)
					{
						throwOverflow();
					}
					signum = -1;
					// Negative values invert the exponent byte and store each digit as 101 minus
					// its value.
					exponent = (sbyte)(((exponentByte ^ -1) & -129) - 65);
					lastIndex = length - 1;
					// Drops the final byte unless there are 20 digit bytes and the last one is not
					// 102.
					if (lastIndex != 20 || (sbyte)bytes[offset + lastIndex] == 102)
					{
						lastIndex--;
					}
					remaining = lastIndex - 1;
					scale = exponent - lastIndex + 1 << 1;
					if (scale > 0)
					{
						scale = 0;
						remaining = exponent;
					}
					else if (scale < 0)
					{
						dropLastDigit = (101 - (sbyte)bytes[offset + lastIndex]) % 10 == 0;
					}
					accumulator = 101 - (sbyte)bytes[offset + position++];
					while ((remaining & 1) != 0)
					{
						if (position > lastIndex)
						{
							accumulator *= 100;
						}
						else
						{
							accumulator = accumulator * 100 + (101 - (sbyte)bytes[offset + position++]);
						}
						remaining--;
					}
				}
				if (dropLastDigit)
				{
					scale++;
					accumulator /= 10;
				}
				limbs[0] = accumulator;
				int lastPairIndex = lastIndex - 1;
				while (remaining != 0)
				{
					int chunk;
					if (signum == 1)
					{
						if (dropLastDigit)
						{
							// When shifting, a chunk is the previous pair's last digit, the
							// current pair and the next pair's first digit.
							chunk = ((sbyte)bytes[offset + position - 1] - 1) % 10 * 1000 + ((sbyte)bytes[offset + position] - 1) * 10 + ((sbyte)bytes[offset + position + 1] - 1) / 10 + limbs[0] * 10000;
							position += 2;
						}
						else if (position < lastPairIndex)
						{
							chunk = ((sbyte)bytes[offset + position] - 1) * 100 + ((sbyte)bytes[offset + position + 1] - 1) + limbs[0] * 10000;
							position += 2;
						}
						else
						{
							// Reads the last zero to two bytes and pads with zero pairs to four
							// digits.
							chunk = 0;
							if (position <= lastIndex)
							{
								int digitPairs = 0;
								while (position <= lastIndex)
								{
									chunk = chunk * 100 + ((sbyte)bytes[offset + position++] - 1);
									digitPairs++;
								}
								while (digitPairs < 2)
								{
									chunk *= 100;
									digitPairs++;
								}
							}
							chunk += limbs[0] * 10000;
						}
					}
					else if (dropLastDigit)
					{
						chunk = (101 - (sbyte)bytes[offset + position - 1]) % 10 * 1000 + (101 - (sbyte)bytes[offset + position]) * 10 + (101 - (sbyte)bytes[offset + position + 1]) / 10 + limbs[0] * 10000;
						position += 2;
					}
					else if (position < lastPairIndex)
					{
						chunk = (101 - (sbyte)bytes[offset + position]) * 100 + (101 - (sbyte)bytes[offset + position + 1]) + limbs[0] * 10000;
						position += 2;
					}
					else
					{
						chunk = 0;
						if (position <= lastIndex)
						{
							int digitPairs = 0;
							while (position <= lastIndex)
							{
								chunk = chunk * 100 + (101 - (sbyte)bytes[offset + position++]);
								digitPairs++;
							}
							while (digitPairs < 2)
							{
								chunk *= 100;
								digitPairs++;
							}
						}
						chunk += limbs[0] * 10000;
					}
					// Limbs are base-65536, least significant first, and the times-10000 is
					// carried through every higher limb.
					limbs[0] = chunk & 0xFFFF;
					int carry = chunk >> 16;
					for (int limb = 1; limb <= highestLimb; limb++)
					{
						carry += limbs[limb] * 10000;
						limbs[limb] = carry & 0xFFFF;
						carry >>= 16;
					}
					if (carry != 0 && highestLimb < LimbCount - 1)
					{
						highestLimb++;
						limbs[highestLimb] = carry;
					}
					remaining -= 2;
				}
				// The top limb needs a second byte only when its high byte is nonzero.
				int highByte = limbs[highestLimb] >> 8 & 0xFF;
				int magnitudeLength = (highByte == 0) ? (highestLimb * 2 + 1) : (highestLimb * 2 + 2);
				byte[] magnitude = new byte[magnitudeLength];
				int writeIndex = magnitudeLength;
				// Filling from the array end, low byte before high byte, yields the big-endian
				// magnitude.
				for (int limb = 0; limb < highestLimb; limb++)
				{
					magnitude[--writeIndex] = (byte)(limbs[limb] & 0xFF);
					magnitude[--writeIndex] = (byte)(limbs[limb] >> 8 & 0xFF);
				}
				magnitude[--writeIndex] = (byte)(limbs[highestLimb] & 0xFF);
				if (highByte != 0)
				{
					magnitude[--writeIndex] = (byte)highByte;
				}
				global::java.math.BigInteger val = new global::java.math.BigInteger(signum, magnitude);
				// BigDecimal counts digits after the point, so it takes the negated power-of-ten
				// scale.
				bigDecimal = new global::java.math.BigDecimal(val, -scale);
			}
			return bigDecimal;
		}
	}
}
