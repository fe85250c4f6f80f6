/*
 * Decodes a column's stored numbers from the shared row buffer into primitive, boxed and NUMBER
 * values. Every getter takes the same path: it reports an error through DatabaseError when
 * rowSpaceIndicator is missing, leaves its default result for a row whose indicator is -1, and
 * otherwise reads a length byte, an exponent byte and base-100 digit bytes from rowSpaceByte at
 * columnIndex + byteLength * index. Positive values keep the exponent byte's high bit set and
 * store each digit plus one. Negative values store the exponent byte complemented and each digit
 * as 101 minus the digit, and a trailing 102 byte is dropped from the digit count. The integer
 * getters send values their type cannot hold to throwOverflow, and getObject dispatches to the
 * other getters by externalType.
 */
using System;
using System.Runtime.CompilerServices;
using ikvm.@internal;
using IKVM.Attributes;
using IKVM.Runtime;
using java.lang;
using java.sql;
using oracle.sql;

namespace oracle.jdbc.driver
{
	internal partial class NumberCommonAccessor : Accessor
	{
		/// <summary>
		/// Decodes no digits: a null row and the stored encoding of zero give false, and every
		/// other stored number, positive or negative, gives true.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 134, 130, 104,
			199, 146, 103, 114,
			134, 176
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal override bool getBoolean(int index)
		{
			int result = 0;
			// The indexed read below needs the indicator array, so a missing one is reported
			// through DatabaseError first.
			bool noIndicators = this.rowSpaceIndicator == null;
			if (noIndicators)
			{
				DatabaseError.throwSqlException(21);
			}
			// Indicators are laid out one per row starting at indicatorIndex; a value of -1 leaves
			// the result at its default.
			bool notNull = this.rowSpaceIndicator[this.indicatorIndex + index] != -1;
			if (notNull)
			{
				byte[] bytes = this.rowSpaceByte;
				// Each row takes byteLength bytes from columnIndex, and its first byte is the
				// length of the stored number, so offset lands on the exponent byte. For row 2
				// with columnIndex 0 and byteLength 22, offset is 45.
				int offset = this.columnIndex + this.byteLength * index + 1;
				int length = (int)(sbyte)bytes[offset - 1];
				// Zero is stored as the single byte 0x80, read here as sbyte -128.
				result = ((length == 1 && (sbyte)bytes[offset] == -128) ? 0 : 1);
			}
			return result != 0;
		}

		/// <summary>
		/// Reads at most the first two base-100 digits, because a byte's range needs no more, and
		/// drops any fraction. Values outside -128..127 go to throwOverflow. The positive and
		/// negative halves mirror each other, each with its own digit encoding.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161, 23, 130, 104, 199, 181, 103, 114, 134, 133,
			195, 234, 69, 142, 165, 134, 134, 136, 215, 229,
			70, 165, 233, 69, 165, 244, 70, 105, 235, 69,
			133, 133, 140, 105, 171, 142, 136, 180, 105, 235,
			72, 144, 165, 134, 134, 112, 135, 136, 215, 229,
			70, 165, 235, 69, 165, 247, 70, 105, 235, 69,
			133, 133, 142, 102, 168, 141, 133, 183, 102, 198,
			164
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal override byte getByte(int index)
		{
			int result = 0;
			bool noIndicators = this.rowSpaceIndicator == null;
			if (noIndicators)
			{
				DatabaseError.throwSqlException(21);
			}
			bool notNull = this.rowSpaceIndicator[this.indicatorIndex + index] != -1;
			if (notNull)
			{
				byte[] bytes = this.rowSpaceByte;
				int offset = this.columnIndex + this.byteLength * index + 1;
				int length = (int)(sbyte)bytes[offset - 1];
				int exponentByte = (int)(sbyte)bytes[offset];
				int value = 0;
				// A set high bit on the exponent byte marks a positive number; the else branch
				// decodes negatives.
				bool positive = (exponentByte & 128) != 0;
				if (positive)
				{
					// Masking off the sign bit and subtracting 65 gives the base-100 exponent.
					// 0xC1 (sbyte -63) gives 0, so the leading digit counts units. 0xC2 gives 1,
					// so the leading digit counts hundreds.
					int exponent = (sbyte)((exponentByte & -129) - 65);
					// Exponent 2 or above means a value of at least 10000, which no byte can hold.
					bool tooLarge = exponent > 1;
					if (tooLarge)
					{
						this.throwOverflow();
					}
					// Digit bytes follow the exponent byte, so the count of digit bytes is the
					// length minus one.
					int digits = (sbyte)(length - 1);
					// More digit bytes than integer places means a fractional part, which is
					// dropped by reading only the integer digits.
					bool truncated = digits > exponent + 1;
					if (truncated)
					{
						switch (exponent)
						{
							// Exponent -1 means a value below one, so the result stays 0. The zero
							// encoding has 0 digits and an exponent of -65, so it reaches the
							// default branch and also stays 0.
							case -1:
								break;
							case 0:
								// Positive digit bytes hold the digit plus one. 12.5 is stored as
								// 0xC1, 13, 51, which gives 13 - 1 = 12.
								value = (int)((sbyte)bytes[offset + 1] - 1);
								break;
							default:
								if (exponent == 1)
								{
									// For 127.5, stored as 0xC2, 2, 28, 51, this gives (2 - 1) *
									// 100 + (28 - 1) = 127, which passes the check.
									value = (int)(((sbyte)bytes[offset + 1] - 1) * 100 + ((sbyte)bytes[offset + 2] - 1));
									bool overflows = value > 127;
									if (overflows)
									{
										this.throwOverflow();
									}
								}
								break;
						}
					}
					else
					{
						// With no fraction, a single digit byte counts units at exponent 0. At
						// exponent 1 it counts hundreds and the trailing zero pair is not stored,
						// so 100 is stored as 0xC2, 2.
						bool oneDigit = digits == 1;
						if (oneDigit)
						{
							bool hundreds = exponent == 1;
							if (hundreds)
							{
								// Any nonzero hundreds digit is at least 100, so only 100 passes;
								// 200 overflows.
								value = ((sbyte)bytes[offset + 1] - 1) * 100;
								bool overflows = value > 127;
								if (overflows)
								{
									this.throwOverflow();
								}
							}
							else
							{
								value = (sbyte)bytes[offset + 1] - 1;
							}
						}
						else
						{
							// Two digits without a fraction require exponent 1, because digits
							// cannot exceed exponent + 1 on this path.
							bool twoDigits = digits == 2;
							if (twoDigits)
							{
								value = (int)(((sbyte)bytes[offset + 1] - 1) * 100 + ((sbyte)bytes[offset + 2] - 1));
								bool overflows = value > 127;
								if (overflows)
								{
									this.throwOverflow();
								}
							}
						}
					}
				}
				else
				{
					// The exponent byte of a negative number is stored complemented, so it is
					// inverted before the same masking. -5 stores 62 (0x3E), which yields exponent
					// 0.
					int exponent = (sbyte)(((exponentByte ^ -1) & -129) - 65);
					bool tooLarge = exponent > 1;
					if (tooLarge)
					{
						this.throwOverflow();
					}
					int digits = (sbyte)(length - 1);
					// The 102 terminator is not a digit and is taken off the count. Only a
					// 20-digit mantissa whose last byte is not 102 keeps its full count. For -5,
					// stored as 0x3E, 96, 102, one digit remains.
					bool hasTerminator = digits != 20 || (sbyte)bytes[offset + digits] == 102;
					if (hasTerminator)
					{
						digits--;
					}
					bool truncated = digits > exponent + 1;
					if (truncated)
					{
						switch (exponent)
						{
							case -1:
								break;
							case 0:
								// Negative digit bytes hold 101 minus the digit, so 101 - 96 = 5,
								// and the result is -5.
								value = -(101 - (int)(sbyte)bytes[offset + 1]);
								break;
							default:
								if (exponent == 1)
								{
									value = -((101 - (int)(sbyte)bytes[offset + 1]) * 100 + (101 - (int)(sbyte)bytes[offset + 2]));
									// This mirrors the positive check, with -128 as the bound.
									bool overflows = value < -128;
									if (overflows)
									{
										this.throwOverflow();
									}
								}
								break;
						}
					}
					else
					{
						bool oneDigit = digits == 1;
						if (oneDigit)
						{
							bool hundreds = exponent == 1;
							if (hundreds)
							{
								value = -(101 - (int)(sbyte)bytes[offset + 1]) * 100;
								bool overflows = value < -128;
								if (overflows)
								{
									this.throwOverflow();
								}
							}
							else
							{
								value = -(101 - (int)(sbyte)bytes[offset + 1]);
							}
						}
						else
						{
							bool twoDigits = digits == 2;
							if (twoDigits)
							{
								value = -((101 - (int)(sbyte)bytes[offset + 1]) * 100 + (101 - (int)(sbyte)bytes[offset + 2]));
								bool overflows = value < -128;
								if (overflows)
								{
									this.throwOverflow();
								}
							}
						}
					}
				}
				// Narrowing keeps the low eight bits, so -5 is returned as the byte 251.
				result = (byte)value;
			}
			return (byte)result;
		}

		/// <summary>
		/// Builds the integer part with a general loop, multiplies in the trailing base-100 zeros
		/// that are not stored, and drops any fraction. An exponent above 2, or a value outside the
		/// short range, overflows.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 164, 130, 104, 199, 181, 103, 114, 134, 133,
			195, 234, 69, 142, 165, 134, 134, 116, 134, 133,
			137, 107, 46, 232, 72, 108, 39, 168, 104, 108,
			235, 71, 144, 165, 134, 134, 112, 135, 116, 134,
			133, 138, 107, 47, 232, 72, 108, 39, 168, 133,
			101, 105, 166, 164
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal override short getShort(int index)
		{
			int result = 0;
			bool noIndicators = this.rowSpaceIndicator == null;
			if (noIndicators)
			{
				DatabaseError.throwSqlException(21);
			}
			bool notNull = this.rowSpaceIndicator[this.indicatorIndex + index] != -1;
			if (notNull)
			{
				byte[] bytes = this.rowSpaceByte;
				int offset = this.columnIndex + this.byteLength * index + 1;
				int length = (int)(sbyte)bytes[offset - 1];
				int exponentByte = (int)(sbyte)bytes[offset];
				int value = 0;
				bool positive = (exponentByte & 128) != 0;
				if (positive)
				{
					int exponent = (sbyte)((exponentByte & -129) - 65);
					// Exponent 3 starts at 1000000, which no short can hold.
					bool tooLarge = exponent > 2;
					if (tooLarge)
					{
						this.throwOverflow();
					}
					int digits = (sbyte)(length - 1);
					// count is one more than the number of digit bytes to read: all of them when
					// there is no fraction, otherwise exponent + 1. For 123.45, stored as exponent
					// 1 with digits 1, 23, 45, count is 3, so only 1 and 23 are read.
					bool allDigits = digits <= exponent + 1;
					int count;
					if (allDigits)
					{
						count = digits + 1;
					}
					else
					{
						count = exponent + 2;
					}
					int end = count + offset;
					bool hasDigits = count > 1;
					if (hasDigits)
					{
						value = (int)((sbyte)bytes[offset + 1] - 1);
						// Each further byte shifts the value two decimal places: 1 * 100 + 23 =
						// 123.
						for (int j = 2 + offset; j < end; j++)
						{
							value = value * 100 + ((sbyte)bytes[j] - 1);
						}
					}
					// Multiplies in the base-100 zeros that were not stored, running exponent -
					// digits + 1 times. 50000 is exponent 2 with the single digit 5, so it is 5
					// times 100 twice. When there is a fraction the start is negative and the loop
					// never runs.
					for (int k = exponent - digits; k >= 0; k--)
					{
						value *= 100;
					}
					// Only exponent 2 can pass 32767, because lower exponents reach at most 9999.
					bool overflows = exponent == 2 && value > 32767;
					if (overflows)
					{
						this.throwOverflow();
					}
				}
				else
				{
					int exponent = (sbyte)(((exponentByte ^ -1) & -129) - 65);
					bool tooLarge = exponent > 2;
					if (tooLarge)
					{
						this.throwOverflow();
					}
					int digits = (sbyte)(length - 1);
					// The terminator is dropped exactly as in getByte.
					bool hasTerminator = digits != 20 || (sbyte)bytes[offset + digits] == 102;
					if (hasTerminator)
					{
						digits--;
					}
					bool allDigits = digits <= exponent + 1;
					int count;
					if (allDigits)
					{
						count = digits + 1;
					}
					else
					{
						count = exponent + 2;
					}
					int end = count + offset;
					bool hasDigits = count > 1;
					if (hasDigits)
					{
						value = 101 - (int)(sbyte)bytes[offset + 1];
						for (int j = 2 + offset; j < end; j++)
						{
							value = value * 100 + (101 - (int)(sbyte)bytes[j]);
						}
					}
					for (int k = exponent - digits; k >= 0; k--)
					{
						value *= 100;
					}
					// The magnitude is built positive and negated last, so -32768 passes the check
					// below.
					value = -value;
					bool overflows = exponent == 2 && value < -32768;
					if (overflows)
					{
						this.throwOverflow();
					}
				}
				result = (short)value;
			}
			return (short)result;
		}

		/// <summary>
		/// Decodes like getShort, but with no fixed exponent limit below 4. Exponents up to 3 stay
		/// under 100000000 and are built directly in int. Exponent 4 may exceed the int range, so
		/// it is built in a long and checked; any higher exponent overflows.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			19, 130, 104, 199, 149, 103, 114, 102, 133,
			195, 234, 69, 110, 134, 116, 134, 136, 165, 134,
			132, 133, 138, 107, 48, 232, 72, 108, 40, 168,
			106, 134, 202, 133, 137, 107, 46, 232, 72, 111,
			39, 232, 73, 112, 134, 112, 135, 116, 230, 74,
			136, 229, 78, 166, 132, 133, 139, 107, 49, 232,
			72, 108, 40, 168, 133, 106, 134, 202, 133, 138,
			107, 47, 232, 72, 108, 39, 168, 197, 163
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal override int getInt(int index)
		{
			int result = 0;
			bool noIndicators = this.rowSpaceIndicator == null;
			if (noIndicators)
			{
				DatabaseError.throwSqlException(21);
			}
			bool notNull = this.rowSpaceIndicator[this.indicatorIndex + index] != -1;
			if (notNull)
			{
				byte[] bytes = this.rowSpaceByte;
				int offset = this.columnIndex + this.byteLength * index + 1;
				int length = (int)(sbyte)bytes[offset - 1];
				int exponentByte = (int)(sbyte)bytes[offset];
				int value = 0;
				bool positive = (exponentByte & 128) != 0;
				if (positive)
				{
					int exponent = (sbyte)((exponentByte & -129) - 65);
					int digits = (sbyte)(length - 1);
					bool allDigits = digits <= exponent + 1;
					int count;
					if (allDigits)
					{
						count = digits + 1;
					}
					else
					{
						count = exponent + 2;
					}
					int end = count + offset;
					// At exponent 4 the magnitude can reach 9999999999, so the value is built in a
					// long.
					bool needsLong = exponent >= 4;
					if (needsLong)
					{
						bool tooLarge = exponent > 4;
						if (tooLarge)
						{
							this.throwOverflow();
						}
						long wide = 0L;
						bool hasDigits = count > 1;
						if (hasDigits)
						{
							wide = (long)((sbyte)bytes[offset + 1] - 1);
							for (int j = 2 + offset; j < end; j++)
							{
								wide = wide * 100L + (long)((sbyte)bytes[j] - 1);
							}
						}
						for (int k = exponent - digits; k >= 0; k--)
						{
							wide *= 100L;
						}
						// This catches 2147483648 and above before the narrowing cast would wrap
						// the value.
						bool overflows = wide > 2147483647L;
						if (overflows)
						{
							this.throwOverflow();
						}
						value = (int)wide;
					}
					else
					{
						bool hasDigits = count > 1;
						if (hasDigits)
						{
							value = (int)((sbyte)bytes[offset + 1] - 1);
							for (int j = 2 + offset; j < end; j++)
							{
								value = value * 100 + (int)((sbyte)bytes[j] - 1);
							}
						}
						for (int k = exponent - digits; k >= 0; k--)
						{
							value *= 100;
						}
					}
				}
				else
				{
					int exponent = (sbyte)(((exponentByte ^ -1) & -129) - 65);
					int digits = (sbyte)(length - 1);
					// The terminator is dropped exactly as in the other getters.
					bool hasTerminator = digits != 20 || (sbyte)bytes[offset + digits] == 102;
					if (hasTerminator)
					{
						digits--;
					}
					bool allDigits = digits <= exponent + 1;
					int count;
					if (allDigits)
					{
						count = digits + 1;
					}
					else
					{
						count = exponent + 2;
					}
					int end = count + offset;
					bool needsLong = exponent >= 4;
					if (needsLong)
					{
						bool tooLarge = exponent > 4;
						if (tooLarge)
						{
							this.throwOverflow();
						}
						long wide = 0L;
						bool hasDigits = count > 1;
						if (hasDigits)
						{
							wide = (long)(101 - (sbyte)bytes[offset + 1]);
							for (int j = 2 + offset; j < end; j++)
							{
								wide = wide * 100L + (long)(101 - (sbyte)bytes[j]);
							}
						}
						for (int k = exponent - digits; k >= 0; k--)
						{
							wide *= 100L;
						}
						// Negating before the check lets -2147483648 through while anything lower
						// overflows.
						wide = -wide;
						bool overflows = wide < -2147483648L;
						if (overflows)
						{
							this.throwOverflow();
						}
						value = (int)wide;
					}
					else
					{
						bool hasDigits = count > 1;
						if (hasDigits)
						{
							value = 101 - (int)(sbyte)bytes[offset + 1];
							for (int j = 2 + offset; j < end; j++)
							{
								value = value * 100 + (101 - (int)(sbyte)bytes[j]);
							}
						}
						for (int k = exponent - digits; k >= 0; k--)
						{
							value *= 100;
						}
						// The int path negates the finished magnitude just as the long path does.
						value = -value;
					}
				}
				result = value;
			}
			return result;
		}

		/// <summary>
		/// Builds the value in a long. Exponent 9 is the only exponent whose values can fall on
		/// either side of the long range, so those values are first screened byte by byte against
		/// MAX_LONG or MIN_LONG before decoding.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161, 204, 131, 104, 199, 181, 103, 114, 134, 101,
			228, 72, 234, 69, 106, 131, 238, 69, 166, 134,
			137, 99, 131, 101, 132, 198, 104, 138, 134, 102,
			130, 166, 168, 107, 166, 134, 116, 134, 133, 138,
			107, 48, 232, 72, 111, 40, 232, 72, 240, 69,
			166, 134, 137, 99, 131, 101, 132, 198, 104, 138,
			134, 102, 130, 166, 168, 107, 166, 134, 112, 135,
			116, 134, 133, 139, 107, 49, 232, 72, 108, 40,
			168, 165, 163
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal override long getLong(int index)
		{
			long result = 0L;
			bool noIndicators = this.rowSpaceIndicator == null;
			if (noIndicators)
			{
				DatabaseError.throwSqlException(21);
			}
			bool notNull = this.rowSpaceIndicator[this.indicatorIndex + index] != -1;
			if (notNull)
			{
				byte[] bytes = this.rowSpaceByte;
				int offset = this.columnIndex + this.byteLength * index + 1;
				int length = (int)(sbyte)bytes[offset - 1];
				int exponentByte = (int)(sbyte)bytes[offset];
				long value = 0L;
				bool positive = (exponentByte & 128) != 0;
				if (positive)
				{
					// Zero returns at once, without exponent arithmetic or decoding.
					bool isZero = exponentByte == -128 && length == 1;
					if (isZero)
					{
						result = 0L;
					}
					else
					{
						int exponent = (sbyte)((exponentByte & -129) - 65);
						// Exponent 10 starts at 10^20, which is beyond any long.
						bool tooLarge = exponent > 9;
						if (tooLarge)
						{
							this.throwOverflow();
						}
						bool atLimit = exponent == 9;
						if (atLimit)
						{
							// Compares the stored digit bytes in order with MAX_LONG, from index 1
							// up to at most index 10. The first smaller byte proves the value fits
							// and ends the scan; the first larger byte overflows. The bytes are
							// read unsigned here, unlike the sbyte reads elsewhere.
							int position = 1;
							int limit = length;
							bool longMantissa = length > 11;
							if (longMantissa)
							{
								limit = 11;
							}
							while (position < limit)
							{
								int digit = (int)bytes[offset + position];
								int maxDigit = MAX_LONG[position];
								bool differs = digit != maxDigit;
								if (differs)
								{
									bool smaller = digit < maxDigit;
									if (smaller)
									{
										break;
									}
									this.throwOverflow();
								}
								position++;
							}
							// When every compared byte matched and the mantissa holds more than
							// ten digit bytes, the value is reported as overflow.
							bool equalPrefix = position == limit && length > 11;
							if (equalPrefix)
							{
								this.throwOverflow();
							}
						}
						// Past the screen, decoding follows the same count-and-pad scheme as
						// getShort, now in 64-bit arithmetic.
						int digits = (sbyte)(length - 1);
						int count;
						if (digits <= exponent + 1)
						{
							count = digits + 1;
						}
						else
						{
							count = exponent + 2;
						}
						int end = count + offset;
						bool hasDigits = count > 1;
						if (hasDigits)
						{
							value = (long)((sbyte)bytes[offset + 1] - 1);
							for (int j = 2 + offset; j < end; j++)
							{
								value = value * 100L + (long)((sbyte)bytes[j] - 1);
							}
						}
						for (int k = exponent - digits; k >= 0; k--)
						{
							value *= 100L;
						}
					}
				}
				else
				{
					int exponent = (sbyte)(((exponentByte ^ -1) & -129) - 65);
					bool tooLarge = exponent > 9;
					if (tooLarge)
					{
						this.throwOverflow();
					}
					bool atLimit = exponent == 9;
					if (atLimit)
					{
						// The negative side scans against MIN_LONG up to index 11. Negative digits
						// are stored as 101 minus the digit, so a larger byte means a smaller
						// magnitude and ends the scan, while a smaller byte overflows.
						int position = 1;
						int limit = length;
						bool longMantissa = length > 12;
						if (longMantissa)
						{
							limit = 12;
						}
						while (position < limit)
						{
							int digit = (int)bytes[offset + position];
							int minDigit = MIN_LONG[position];
							bool differs = digit != minDigit;
							if (differs)
							{
								bool larger = digit > minDigit;
								if (larger)
								{
									break;
								}
								this.throwOverflow();
							}
							position++;
						}
						// When the compared prefix matched in full and length is under 12, the
						// value is reported as overflow.
						bool equalPrefix = position == limit && length < 12;
						if (equalPrefix)
						{
							this.throwOverflow();
						}
					}
					int digits = (sbyte)(length - 1);
					// The terminator is removed only after the screen, which reads the raw length.
					bool hasTerminator = digits != 20 || (sbyte)bytes[offset + digits] == 102;
					if (hasTerminator)
					{
						digits--;
					}
					bool allDigits = digits <= exponent + 1;
					int count;
					if (allDigits)
					{
						count = digits + 1;
					}
					else
					{
						count = exponent + 2;
					}
					int end = count + offset;
					bool hasDigits = count > 1;
					if (hasDigits)
					{
						value = (long)(101 - (int)(sbyte)bytes[offset + 1]);
						for (int j = 2 + offset; j < end; j++)
						{
							value = value * 100L + (long)(101 - (int)(sbyte)bytes[j]);
						}
					}
					for (int k = exponent - digits; k >= 0; k--)
					{
						value *= 100L;
					}
					// Negation comes last, after the whole magnitude is built.
					value = -value;
				}
				result = value;
			}
			return result;
		}

		/// <summary>
		/// Converts without an integer step. It returns early for zero and for the two infinity
		/// encodings, and skips leading zero digit bytes. It then combines at most seven base-100
		/// digits in groups scaled by factorTable entries, computing in double and narrowing to
		/// float at the end.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			162, 127, 134, 104, 199, 181, 103, 114, 134, 165,
			134, 229, 75, 234, 69, 106, 134, 146, 134, 142,
			133, 140, 102, 102, 233, 72, 148, 223, 7, 147,
			165, 191, 2, 165, 223, 17, 165, 223, 32, 165,
			255, 51, 70, 165, 255, 65, 70, 165, 255, 80,
			70, 229, 72, 104, 134, 144, 133, 112, 134, 140,
			102, 102, 233, 72, 148, 223, 7, 149, 165, 191,
			5, 165, 223, 21, 165, 223, 37, 165, 255, 57,
			70, 165, 255, 72, 70, 165, 255, 88, 75, 164
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal override float getFloat(int index)
		{
			float result = 0f;
			bool noIndicators = this.rowSpaceIndicator == null;
			if (noIndicators)
			{
				DatabaseError.throwSqlException(21);
			}
			bool notNull = this.rowSpaceIndicator[this.indicatorIndex + index] != -1;
			if (notNull)
			{
				byte[] bytes = this.rowSpaceByte;
				int offset = this.columnIndex + this.byteLength * index + 1;
				int length = (int)(sbyte)bytes[offset - 1];
				int exponentByte = (int)(sbyte)bytes[offset];
				// position starts at the first digit byte and can move past leading zero digits.
				int position = offset + 1;
				int exponent;
				int digits;
				int factorIndex;
				double value;
				bool positive = (exponentByte & 128) != 0;
				if (positive)
				{
					bool isZero = exponentByte == -128 && length == 1;
					if (isZero)
					{
						return 0f;
					}
					// Positive infinity is stored as the exponent byte 0xFF (sbyte -1) followed by
					// one byte of 101.
					bool isPositiveInfinity = length == 2 && exponentByte == -1 && (sbyte)bytes[offset + 1] == 101;
					if (isPositiveInfinity)
					{
						return float.PositiveInfinity;
					}
					exponent = (int)((sbyte)((exponentByte & -129) - 65));
					digits = length - 1;
					// A byte of 1 is a zero digit, and each one skipped lowers the exponent by one
					// so the digits that remain keep their place value. 0xC1, 1, 6 becomes one
					// digit, 5, with exponent -1.
					while ((sbyte)bytes[position] == 1 && digits > 0)
					{
						position++;
						digits--;
						exponent = (sbyte)(exponent - 1);
					}
					// factorIndex is tablemaxexponent minus the adjusted exponent, truncated to
					// int. The entry at factorIndex + i scales a digit group whose last digit sits
					// i places after the leading one.
					factorIndex = ByteCodeHelper.d2i(tablemaxexponent - (double)exponent);
					// The digit count chooses the grouping. Up to four digits form one group. Five
					// or six split into a short leading group and a group of four. Seven or more
					// use only the first seven digits, split three and four. A group of four
					// base-100 digits stays below 10^8, so each group fits in an int before the
					// conversion to double.
					if (digits != 1)
					{
						if (digits != 2)
						{
							if (digits != 3)
							{
								if (digits != 4)
								{
									if (digits != 5)
									{
										if (digits != 6)
										{
											value = (double)(((sbyte)bytes[position + 3] - 1) * 1000000 + ((sbyte)bytes[position + 4] - 1) * 10000 + ((sbyte)bytes[position + 5] - 1) * 100 + ((sbyte)bytes[position + 6] - 1)) * NumberCommonAccessor.factorTable[factorIndex + 6] + (double)(((sbyte)bytes[position] - 1) * 10000 + ((sbyte)bytes[position + 1] - 1) * 100 + ((sbyte)bytes[position + 2] - 1)) * NumberCommonAccessor.factorTable[factorIndex + 2];
										}
										else
										{
											value = (double)(((sbyte)bytes[position + 2] - 1) * 1000000 + ((sbyte)bytes[position + 3] - 1) * 10000 + ((sbyte)bytes[position + 4] - 1) * 100 + ((sbyte)bytes[position + 5] - 1)) * NumberCommonAccessor.factorTable[factorIndex + 5] + (double)(((sbyte)bytes[position] - 1) * 100 + ((sbyte)bytes[position + 1] - 1)) * NumberCommonAccessor.factorTable[factorIndex + 1];
										}
									}
									else
									{
										value = (double)(((sbyte)bytes[position + 1] - 1) * 1000000 + ((sbyte)bytes[position + 2] - 1) * 10000 + ((sbyte)bytes[position + 3] - 1) * 100 + ((sbyte)bytes[position + 4] - 1)) * NumberCommonAccessor.factorTable[factorIndex + 4] + (double)((sbyte)bytes[position] - 1) * NumberCommonAccessor.factorTable[factorIndex];
									}
								}
								else
								{
									value = (double)(((sbyte)bytes[position] - 1) * 1000000 + ((sbyte)bytes[position + 1] - 1) * 10000 + ((sbyte)bytes[position + 2] - 1) * 100 + ((sbyte)bytes[position + 3] - 1)) * NumberCommonAccessor.factorTable[factorIndex + 3];
								}
							}
							else
							{
								value = (double)(((sbyte)bytes[position] - 1) * 10000 + ((sbyte)bytes[position + 1] - 1) * 100 + ((sbyte)bytes[position + 2] - 1)) * NumberCommonAccessor.factorTable[factorIndex + 2];
							}
						}
						else
						{
							// For 12.34, the digits 13 and 35 give (12 * 100 + 34), multiplied by
							// factorTable[factorIndex + 1].
							value = (double)(((sbyte)bytes[position] - 1) * 100 + ((sbyte)bytes[position + 1] - 1)) * NumberCommonAccessor.factorTable[factorIndex + 1];
						}
					}
					else
					{
						value = (double)((sbyte)bytes[position] - 1) * NumberCommonAccessor.factorTable[factorIndex];
					}
					return (float)value;
				}
				// Negative infinity is stored as a lone exponent byte of 0.
				bool isNegativeInfinity = exponentByte == 0 && length == 1;
				if (isNegativeInfinity)
				{
					return float.NegativeInfinity;
				}
				exponent = (int)((sbyte)(((exponentByte ^ -1) & -129) - 65));
				digits = length - 1;
				// The terminator is dropped as in the integer getters, before the digit groups are
				// sized.
				bool hasTerminator = digits != 20 || (sbyte)bytes[offset + digits] == 102;
				if (hasTerminator)
				{
					digits--;
				}
				while ((sbyte)bytes[position] == 1 && digits > 0)
				{
					position++;
					digits--;
					exponent = (sbyte)(exponent - 1);
				}
				factorIndex = ByteCodeHelper.d2i(tablemaxexponent - (double)exponent);
				if (digits != 1)
				{
					if (digits != 2)
					{
						if (digits != 3)
						{
							if (digits != 4)
							{
								if (digits != 5)
								{
									if (digits != 6)
									{
										value = -((double)((101 - (int)(sbyte)bytes[position + 3]) * 1000000 + (101 - (int)(sbyte)bytes[position + 4]) * 10000 + (101 - (int)(sbyte)bytes[position + 5]) * 100 + (101 - (int)(sbyte)bytes[position + 6])) * NumberCommonAccessor.factorTable[factorIndex + 6] + (double)((101 - (int)(sbyte)bytes[position]) * 10000 + (101 - (int)(sbyte)bytes[position + 1]) * 100 + (101 - (int)(sbyte)bytes[position + 2])) * NumberCommonAccessor.factorTable[factorIndex + 2]);
									}
									else
									{
										value = -((double)((101 - (int)(sbyte)bytes[position + 2]) * 1000000 + (101 - (int)(sbyte)bytes[position + 3]) * 10000 + (101 - (int)(sbyte)bytes[position + 4]) * 100 + (101 - (int)(sbyte)bytes[position + 5])) * NumberCommonAccessor.factorTable[factorIndex + 5] + (double)((101 - (int)(sbyte)bytes[position]) * 100 + (101 - (int)(sbyte)bytes[position + 1])) * NumberCommonAccessor.factorTable[factorIndex + 1]);
									}
								}
								else
								{
									value = -((double)((101 - (int)(sbyte)bytes[position + 1]) * 1000000 + (101 - (int)(sbyte)bytes[position + 2]) * 10000 + (101 - (int)(sbyte)bytes[position + 3]) * 100 + (101 - (int)(sbyte)bytes[position + 4])) * NumberCommonAccessor.factorTable[factorIndex + 4] + (double)(101 - (int)(sbyte)bytes[position]) * NumberCommonAccessor.factorTable[factorIndex]);
								}
							}
							else
							{
								// Negative groups take 101 minus each byte and negate the sum,
								// then apply the same factors as the positive side.
								value = (double)(-((101 - (int)(sbyte)bytes[position]) * 1000000 + (101 - (int)(sbyte)bytes[position + 1]) * 10000 + (101 - (int)(sbyte)bytes[position + 2]) * 100 + (101 - (int)(sbyte)bytes[position + 3]))) * NumberCommonAccessor.factorTable[factorIndex + 3];
							}
						}
						else
						{
							value = (double)(-((101 - (int)(sbyte)bytes[position]) * 10000 + (101 - (int)(sbyte)bytes[position + 1]) * 100 + (101 - (int)(sbyte)bytes[position + 2]))) * NumberCommonAccessor.factorTable[factorIndex + 2];
						}
					}
					else
					{
						value = (double)(-((101 - (int)(sbyte)bytes[position]) * 100 + (101 - (int)(sbyte)bytes[position + 1]))) * NumberCommonAccessor.factorTable[factorIndex + 1];
					}
				}
				else
				{
					value = (double)(-(101 - (int)(sbyte)bytes[position])) * NumberCommonAccessor.factorTable[factorIndex];
				}
				return (float)value;
			}
			return result;
		}

		/// <summary>
		/// Returns a boxed value, or null for a null row. With externalType 0 it picks Double or
		/// BigDecimal from connection and column metadata; any other externalType selects the
		/// getter that matches it.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			184, 48, 130, 104, 135, 149, 232, 94, 159, 5,
			151, 205, 223, 52, 180, 181, 180, 180, 244, 69,
			180, 244, 69, 170, 134, 226, 69
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal override object getObject(int index)
		{
			Number result = null;
			bool noIndicators = this.rowSpaceIndicator == null;
			if (noIndicators)
			{
				DatabaseError.throwSqlException(21);
			}
			bool notNull = this.rowSpaceIndicator[this.indicatorIndex + index] != -1;
			if (notNull)
			{
				bool defaultType = this.externalType == 0;
				if (defaultType)
				{
					// Double is chosen only when the connection's j2ee13Compliant flag is set,
					// precision is nonzero and scale is -127; every other column goes to
					// getBigDecimal.
					bool asDouble = this.statement.connection.j2ee13Compliant && this.precision != 0 && (int)this.scale == -127;
					if (asDouble)
					{
						result = new java.lang.Double(this.getDouble(index));
					}
					else
					{
						result = this.getBigDecimal(index);
					}
				}
				else
				{
					// The case labels are java.sql.Types codes, such as -7 for BIT, 4 for INTEGER
					// and 7 for REAL. Each case wraps the matching getter's result, and FLOAT (6)
					// and DOUBLE (8) both produce a Double.
					switch (this.externalType)
					{
						case -7:
							return new java.lang.Boolean(this.getBoolean(index));
						case -6:
							return new java.lang.Byte(this.getByte(index));
						case -5:
							return new Long(this.getLong(index));
						case 2:
						case 3:
							return this.getBigDecimal(index);
						case 4:
							return new Integer(this.getInt(index));
						case 5:
							return new Short(this.getShort(index));
						case 6:
						case 8:
							return new java.lang.Double(this.getDouble(index));
						case 7:
							return new Float(this.getFloat(index));
						default:
							// An externalType outside these cases is reported through
							// DatabaseError.
							DatabaseError.throwSqlException(4);
							return null;
					}
				}
			}
			return result;
		}

		/// <summary>
		/// Copies the stored number, meaning the exponent byte and the digit bytes but not the
		/// length byte, into a new array of that length and wraps it in NUMBER. A null row gives
		/// null.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			184, 16, 130, 104, 199, 146, 114, 107, 135, 143,
			167
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal override NUMBER getNUMBER(int index)
		{
			NUMBER result = null;
			bool noIndicators = this.rowSpaceIndicator == null;
			if (noIndicators)
			{
				DatabaseError.throwSqlException(21);
			}
			bool notNull = this.rowSpaceIndicator[this.indicatorIndex + index] != -1;
			if (notNull)
			{
				int offset = this.columnIndex + this.byteLength * index + 1;
				int length = (int)(sbyte)this.rowSpaceByte[offset - 1];
				// A fresh array keeps the NUMBER separate from rowSpaceByte, which the other rows'
				// values share.
				byte[] numberBytes = new byte[length];
				ByteCodeHelper.arraycopy_primitive_1(this.rowSpaceByte, offset, numberBytes, 0, length);
				result = new NUMBER(numberBytes);
			}
			return result;
		}

		/// <summary>
		/// Allocates digs with 27 ints.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			159, 164, 232, 181, 197
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal NumberCommonAccessor()
		{
			this.digs = new int[27];
		}

		/// <summary>
		/// Calls the base init with 6 for both of its type arguments and the caller's setupBytes,
		/// then calls initForDataAccess with the internal type code and the character length.
		/// </summary>
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			159, 135, 70, 107, 106
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void init(OracleStatement stmt, int charLength, short formOfUse, int internalTypeCode, bool setupBytes)
		{
			base.init(stmt, 6, 6, formOfUse, setupBytes);
			this.initForDataAccess(internalTypeCode, charLength, null);
		}

		/// <summary>
		/// Calls the base init with 6 for both type arguments and setupBytes false. It then passes
		/// every describe argument to initForDescribe, and finally calls initForDataAccess with 0
		/// as the type code and form_of_use as its second argument.
		/// </summary>
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			159, 133, 70, 107, 149, 105
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void init(OracleStatement stmt, int type_code, int form_of_use, bool is_variable_size, int array_length, int current_element_length, int offset, int byte_len, int max_len, short charset_form)
		{
			base.init(stmt, 6, 6, charset_form, false);
			this.initForDescribe(type_code, form_of_use, is_variable_size, array_length, current_element_length, offset, byte_len, max_len, charset_form, null);
			this.initForDataAccess(0, form_of_use, null);
		}
	}
}
