/*
 * Converts between Java chars and a byte form built in two stages: each char is split into an
 * intermediate sequence of one to four bytes (utf8m here), and each intermediate byte is then
 * mapped through a 16x16 table indexed by its high and low nibble. javaCharsToUTFE encodes through
 * utf8m2utfe. UTFEToJavaChar maps each input byte back through utfe2utf8m and reassembles the bits
 * from a lead byte and its 101xxxxx continuation bytes. The conversion methods wrap these two
 * loops, sizing buffers by the worst case, and differ only in converter behavior and in which
 * exception a decoding failure becomes. Both tables are filled in the static constructor.
 */
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;
using java.nio.charset;

namespace oracle.i18n.text
{
	[Modifiers(Modifiers.Super)]
	internal sealed class OraCharsetUTFE : OraCharset
	{
		/// <summary>
		/// Most bytes javaCharsToUTFE writes for one char; convertWithReplacement sizes its scratch
		/// buffer by this same factor of four.
		/// </summary>
		internal const int MAXBYTEPERCHAR = 4;

		/// <summary>
		/// Encode table: the row is the high nibble and the column the low nibble of an
		/// intermediate byte, and the entry is the output byte.
		/// </summary>
		internal static byte[][] utf8m2utfe;

		/// <summary>
		/// Decode table, indexed the same way by an input byte; the entry is the intermediate byte
		/// whose high nibble selects the sequence length.
		/// </summary>
		internal static byte[][] utfe2utf8m;

		[MethodImpl(MethodImplOptions.NoInlining)]
		[SpecialName]
		public static void duj()
		{
		}

		[LineNumberTable(new byte[] { 160, 121, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal OraCharsetUTFE(string charsetName, int charsetId) : base(charsetName, charsetId)
		{
		}

		/// <summary>
		/// Decodes length bytes from offset into chars starting at index 0 and returns the number
		/// of chars written; chars needs at least one slot per input byte, since each byte yields
		/// at most one char.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 191, 98, 100, 226, 70, 135, 156, 255, 49,
			76, 141, 229, 69, 141, 229, 70, 132, 103, 130,
			165, 102, 189, 137, 103, 173, 165, 146, 229, 69,
			134, 103, 130, 165, 102, 125, 189, 146, 103, 173,
			165, 187, 229, 69, 134, 103, 130, 165, 101, 125,
			125, 189, 155, 103, 173, 165, 255, 5, 71, 229,
			69, 103, 173, 197
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.io.UTFDataFormatException"
		})]
		internal int UTFEToJavaChar(byte[] bytes, int offset, int length, char[] chars, OraCharset.CharacterConverterBehavior behavior)
		{
			int pos = offset;
			int end = offset + length;
			int count = 0;
			while (pos < end)
			{
				// The sbyte cast sign-extends values of 128 and above, but the shift-and-mask
				// below still yields the high nibble, e.g. 0xC9 gives 12.
				int first = (sbyte)utfe2utf8m[high(bytes[pos])][low(bytes[pos])];
				pos++;
				int second;
				int third;
				int fourth;
				// The lead's high nibble picks the form: 0-7 one byte of seven bits, 8-9 one byte
				// holding a value below 32, 12-13 two bytes, 14 three, 15 four; 10 and 11 go to
				// default.
				switch ((first >> 4) & 15)
				{
				case 0:
				case 1:
				case 2:
				case 3:
				case 4:
				case 5:
				case 6:
				case 7:
					chars[count++] = (char)(first & 127);
					break;
				case 8:
				case 9:
					chars[count++] = (char)(first & 31);
					break;
				case 12:
				case 13:
					// When too few bytes remain for the sequence, the loop ends after
					// onFailConversion and writes no char for the lead.
					if (pos >= end)
					{
						behavior.onFailConversion();
						pos = end;
						break;
					}
					first &= 31;
					second = (sbyte)utfe2utf8m[high(bytes[pos])][low(bytes[pos])];
					pos++;
					// Continuation bytes must match 101xxxxx; a mismatch writes U+FFFD once
					// onFailConversion returns, and the bytes already consumed are not read again.
					if (!is101xxxxx((byte)second))
					{
						behavior.onFailConversion();
						chars[count++] = '\uFFFD';
						break;
					}
					// Example: intermediate lead 0xC9 and continuation 0xAC give 9 << 5 | 12 =
					// 300.
					chars[count++] = (char)(first << 5 | (second & 31));
					break;
				case 14:
					if (pos + 1 >= end)
					{
						behavior.onFailConversion();
						pos = end;
						break;
					}
					// Three-byte form: 4 bits from the lead plus 5 from each continuation, 14 bits
					// in all.
					first &= 15;
					second = (sbyte)utfe2utf8m[high(bytes[pos])][low(bytes[pos])];
					pos++;
					third = (sbyte)utfe2utf8m[high(bytes[pos])][low(bytes[pos])];
					pos++;
					if (!is101xxxxx((byte)second) || !is101xxxxx((byte)third))
					{
						behavior.onFailConversion();
						chars[count++] = '\uFFFD';
						break;
					}
					chars[count++] = (char)(first << 10 | (second & 31) << 5 | (third & 31));
					break;
				case 15:
					if (pos + 2 >= end)
					{
						behavior.onFailConversion();
						pos = end;
						break;
					}
					// Four-byte form keeps only the lowest lead bit, giving 1 + 5 + 5 + 5 = 16
					// bits, a full char.
					first &= 1;
					second = (sbyte)utfe2utf8m[high(bytes[pos])][low(bytes[pos])];
					pos++;
					third = (sbyte)utfe2utf8m[high(bytes[pos])][low(bytes[pos])];
					pos++;
					fourth = (sbyte)utfe2utf8m[high(bytes[pos])][low(bytes[pos])];
					pos++;
					if (!is101xxxxx((byte)second) || !is101xxxxx((byte)third) || !is101xxxxx((byte)fourth))
					{
						behavior.onFailConversion();
						chars[count++] = '\uFFFD';
						break;
					}
					chars[count++] = (char)(first << 15 | (second & 31) << 10 | (third & 31) << 5 | (fourth & 31));
					break;
				default:
					// Lead nibbles 10 and 11 have no form of their own here, so they become
					// U+FFFD.
					behavior.onFailConversion();
					chars[count++] = '\uFFFD';
					break;
				}
			}
			return count;
		}

		private static int high(int value)
		{
			return (value >> 4) & 15;
		}

		private static int low(int value)
		{
			return value & 15;
		}

		private static bool is101xxxxx(byte value)
		{
			// After the cast and mask, the low eight bits remain, so exactly 0xA0 through 0xBF
			// match.
			int num = (int)(sbyte)value;
			return (num & 224) == 160;
		}

		/// <summary>
		/// Encodes length chars from offset and returns the byte count; bytes needs up to
		/// MAXBYTEPERCHAR slots per char.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161, 118, 132, 130, 169, 132, 197, 105,
			159, 3, 197, 159, 1, 203, 113, 125,
			108, 159, 3, 203, 114, 125, 113, 125,
			108, 255, 3, 70, 114, 125, 114, 125,
			113, 125, 108, 253, 15, 233, 117
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal int javaCharsToUTFE(char[] chars, int offset, int length, byte[] bytes, int byteOffset)
		{
			int end = offset + length;
			int count = 0;
			int pos = offset;
			while (pos < end)
			{
				int ch = chars[pos];
				int utf8m;
				// Chars 0-31 are moved into 0x80-0x9F so they stay apart from the one-byte 32-127
				// range; the decoder's nibble 8 and 9 case recovers them with & 31.
				if (ch <= 31)
				{
					utf8m = ch | 128;
					bytes[count++] = utf8m2utfe[high(utf8m)][low(utf8m)];
				}
				else if (ch <= 127)
				{
					bytes[count++] = utf8m2utfe[high(ch)][low(ch)];
				}
				else if (ch <= 1023)
				{
					// Example: ch = 300 gives lead (300 & 992) >> 5 | 192 = 201 and continuation
					// (300 & 31) | 160 = 172 before table mapping.
					utf8m = (ch & 992) >> 5 | 192;
					bytes[count++] = utf8m2utfe[high(utf8m)][low(utf8m)];
					utf8m = (ch & 31) | 160;
					bytes[count++] = utf8m2utfe[high(utf8m)][low(utf8m)];
				}
				else if (ch <= 16383)
				{
					utf8m = (ch & 15360) >> 10 | 224;
					bytes[count++] = utf8m2utfe[high(utf8m)][low(utf8m)];
					utf8m = (ch & 992) >> 5 | 160;
					bytes[count++] = utf8m2utfe[high(utf8m)][low(utf8m)];
					utf8m = (ch & 31) | 160;
					bytes[count++] = utf8m2utfe[high(utf8m)][low(utf8m)];
				}
				else
				{
					// Chars above 16383 use four bytes: the lead carries bit 15 and each of the
					// three continuations carries five more bits.
					utf8m = (ch & 32768) >> 15 | 240;
					bytes[count++] = utf8m2utfe[high(utf8m)][low(utf8m)];
					utf8m = (ch & 31744) >> 10 | 160;
					bytes[count++] = utf8m2utfe[high(utf8m)][low(utf8m)];
					utf8m = (ch & 992) >> 5 | 160;
					bytes[count++] = utf8m2utfe[high(utf8m)][low(utf8m)];
					utf8m = (ch & 31) | 160;
					bytes[count++] = utf8m2utfe[high(utf8m)][low(utf8m)];
				}
				pos++;
			}
			return count;
		}

		[LineNumberTable(new byte[]
		{
			161, 88, 103, 106, 109, 103, 138
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override byte[] convertWithReplacement(string text)
		{
			char[] chars = text.ToCharArray();
			// Worst-case scratch buffer, then copied into an array of exactly the written length.
			byte[] array = new byte[chars.Length * 4];
			int num = javaCharsToUTFE(chars, 0, chars.Length, array, 0);
			byte[] array2 = new byte[num];
			ByteCodeHelper.arraycopy_primitive_1(array, 0, array2, 0, num);
			return array2;
		}

		public override bool contains(Charset charset)
		{
			// Reports any charset passed in as contained.
			return true;
		}

		[LineNumberTable(247)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override CharsetDecoder newDecoder()
		{
			// One byte never yields more than one char, hence ratio 1 for both average and
			// maximum.
			return new OraCharsetDecoder(this, 1f, 1f);
		}

		[LineNumberTable(253)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override CharsetEncoder newEncoder()
		{
			// 1 average and 4 maximum bytes per char match the one-to-four-byte forms.
			return new OraCharsetEncoder(this, 1f, 4f);
		}

		[LineNumberTable(new byte[]
		{
			160, 149, 104, 240, 69, 158, 130
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal override string toString(byte[] bytes, int offset, int length)
		{
			string result;
			try
			{
				// bytes.Length is enough room because each consumed byte produces at most one
				// char.
				char[] array = new char[bytes.Length];
				int num = UTFEToJavaChar(bytes, offset, length, array, OraCharset.CharacterConverterBehavior.REPORT_ERROR);
				result = new string(array, 0, num);
			}
			catch (java.io.UTFDataFormatException ex)
			{
				string message = ex.getMessage();
				// Strict mode rethrows the failure message as an SQLException.
				throw new java.sql.SQLException(message);
			}
			return result;
		}

		[LineNumberTable(new byte[]
		{
			160, 169, 104, 240, 69, 158, 194
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override string toStringWithReplacement(byte[] bytes, int offset, int length)
		{
			string result;
			try
			{
				char[] array = new char[bytes.Length];
				int num = UTFEToJavaChar(bytes, offset, length, array, OraCharset.CharacterConverterBehavior.REPLACEMENT);
				result = new string(array, 0, num);
			}
			catch (java.io.UTFDataFormatException ex)
			{
				string message = ex.getMessage();
				// If replacement mode still raises a UTFDataFormatException, it is rethrown
				// unchecked as IllegalStateException with the same message.
				throw new java.lang.IllegalStateException(message);
			}
			return result;
		}

		[LineNumberTable(479)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override byte[] convert(string text)
		{
			// Every char from 0 to 65535 falls into one of the encoder's branches, so encoding
			// delegates to the replacing version.
			return convertWithReplacement(text);
		}

		[LineNumberTable(new byte[]
		{
			159, 134, 165, 255, 165, 186, 160, 98
		})]
		static OraCharsetUTFE()
		{
			OraCharset.dud();
			// Sixteen rows of sixteen entries cover every nibble pair, so any byte value indexes
			// within bounds.
			utf8m2utfe = new byte[][]
			{
				new byte[] { 0, 1, 2, 3, 55, 45, 46, 47, 22, 5, 21, 11, 12, 13, 14, 15 },
				new byte[] { 16, 17, 18, 19, 60, 61, 50, 38, 24, 25, 63, 39, 28, 29, 30, 31 },
				new byte[] { 64, 90, 127, 123, 91, 108, 80, 125, 77, 93, 92, 78, 107, 96, 75, 97 },
				new byte[] { 240, 241, 242, 243, 244, 245, 246, 247, 248, 249, 122, 94, 76, 126, 110, 111 },
				new byte[] { 124, 193, 194, 195, 196, 197, 198, 199, 200, 201, 209, 210, 211, 212, 213, 214 },
				new byte[] { 215, 216, 217, 226, 227, 228, 229, 230, 231, 232, 233, 173, 224, 189, 95, 109 },
				new byte[] { 121, 129, 130, 131, 132, 133, 134, 135, 136, 137, 145, 146, 147, 148, 149, 150 },
				new byte[] { 151, 152, 153, 162, 163, 164, 165, 166, 167, 168, 169, 192, 79, 208, 161, 7 },
				new byte[] { 32, 33, 34, 35, 36, 37, 6, 23, 40, 41, 42, 43, 44, 9, 10, 27 },
				new byte[] { 48, 49, 26, 51, 52, 53, 54, 8, 56, 57, 58, 59, 4, 20, 62, 255 },
				new byte[] { 65, 66, 67, 68, 69, 70, 71, 72, 73, 74, 81, 82, 83, 84, 85, 86 },
				new byte[] { 87, 88, 89, 98, 99, 100, 101, 102, 103, 104, 105, 106, 112, 113, 114, 115 },
				new byte[] { 116, 117, 118, 119, 120, 128, 138, 139, 140, 141, 142, 143, 144, 154, 155, 156 },
				new byte[] { 157, 158, 159, 160, 170, 171, 172, 174, 175, 176, 177, 178, 179, 180, 181, 182 },
				new byte[] { 183, 184, 185, 186, 187, 188, 190, 191, 202, 203, 204, 205, 206, 207, 218, 219 },
				new byte[] { 220, 221, 222, 223, 225, 234, 235, 236, 237, 238, 239, 250, 251, 252, 253, 254 }
			};
			// Decode table in the same 16x16 layout.
			utfe2utf8m = new byte[][]
			{
				new byte[] { 0, 1, 2, 3, 156, 9, 134, 127, 151, 141, 142, 11, 12, 13, 14, 15 },
				new byte[] { 16, 17, 18, 19, 157, 10, 8, 135, 24, 25, 146, 143, 28, 29, 30, 31 },
				new byte[] { 128, 129, 130, 131, 132, 133, 23, 27, 136, 137, 138, 139, 140, 5, 6, 7 },
				new byte[] { 144, 145, 22, 147, 148, 149, 150, 4, 152, 153, 154, 155, 20, 21, 158, 26 },
				new byte[] { 32, 160, 161, 162, 163, 164, 165, 166, 167, 168, 169, 46, 60, 40, 43, 124 },
				new byte[] { 38, 170, 171, 172, 173, 174, 175, 176, 177, 178, 33, 36, 42, 41, 59, 94 },
				new byte[] { 45, 47, 179, 180, 181, 182, 183, 184, 185, 186, 187, 44, 37, 95, 62, 63 },
				new byte[] { 188, 189, 190, 191, 192, 193, 194, 195, 196, 96, 58, 35, 64, 39, 61, 34 },
				new byte[] { 197, 97, 98, 99, 100, 101, 102, 103, 104, 105, 198, 199, 200, 201, 202, 203 },
				new byte[] { 204, 106, 107, 108, 109, 110, 111, 112, 113, 114, 205, 206, 207, 208, 209, 210 },
				new byte[] { 211, 126, 115, 116, 117, 118, 119, 120, 121, 122, 212, 213, 214, 91, 215, 216 },
				new byte[] { 217, 218, 219, 220, 221, 222, 223, 224, 225, 226, 227, 228, 229, 93, 230, 231 },
				new byte[] { 123, 65, 66, 67, 68, 69, 70, 71, 72, 73, 232, 233, 234, 235, 236, 237 },
				new byte[] { 125, 74, 75, 76, 77, 78, 79, 80, 81, 82, 238, 239, 240, 241, 242, 243 },
				new byte[] { 92, 244, 83, 84, 85, 86, 87, 88, 89, 90, 245, 246, 247, 248, 249, 250 },
				new byte[] { 48, 49, 50, 51, 52, 53, 54, 55, 56, 57, 251, 252, 253, 254, 255, 159 }
			};
		}
	}
}
