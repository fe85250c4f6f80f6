/*
 * Decodes single UTF-8 sequences of two, three or four bytes into UTF-16, checking each byte first
 * and yielding U+FFFD for an invalid sequence. Bytes are widened through sbyte, so lead bytes
 * compare as negative numbers. The checkXXtoYY helpers test a byte's high bits against the allowed
 * continuation ranges.
 */
using System.Runtime.CompilerServices;
using IKVM.Attributes;

namespace oracle.i18n.text
{
	[Modifiers(Modifiers.Super)]
	internal sealed class UTFUtility : java.lang.Object
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Modifiers(Modifiers.Static | Modifiers.Final)]
		[LineNumberTable(new byte[]
		{
			159,
			110,
			168,
			146,
			166
		})]
		internal static char conv2ByteUTFtoUTF16(byte b1, byte b2)
		{
			// Sign-extended, the lead range -62..-33 is 0xC2..0xDF, which shuts out overlong
			// forms. For example, C3 A9 gives (3 << 6) | 0x29 = 0xE9.
			int num = (int)((sbyte)b1);
			int num2 = (int)((sbyte)b2);
			if (num < -62 || num > -33 || !(UTFUtility.check80toBF((byte)num2)))
			{
				return '\uFFFD';
			}
			return (char)((num & 31) << 6 | (num2 & 63));
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Modifiers(Modifiers.Static | Modifiers.Final)]
		[LineNumberTable(new byte[]
		{
			159,
			104,
			140,
			255,
			16,
			69,
			166
		})]
		internal static char conv3ByteUTFtoUTF16(byte b1, byte b2, byte b3)
		{
			int num = (int)((sbyte)b1);
			int num2 = (int)((sbyte)b2);
			int num3 = (int)((sbyte)b3);
			// Accepts E0 followed by A0..BF, or E1..EF followed by 80..BF, in both cases with a
			// continuation third byte. E2 82 AC yields (2 << 12) | (2 << 6) | 0x2C = 0x20AC.
			if ((num != -32 || !(UTFUtility.checkA0toBF((byte)num2)) || !(UTFUtility.check80toBF((byte)num3))) && (num < -31 || num > -17 || !(UTFUtility.check80toBF((byte)num2)) || !(UTFUtility.check80toBF((byte)num3))))
			{
				return '\uFFFD';
			}
			return (char)((num & 15) << 12 | (num2 & 63) << 6 | (num3 & 63));
		}

		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static bool isHiSurrogate(char c)
		{
			int num = (int)c;
			// Masking with 0xFC00 keeps the top six bits, which equal 0xD800 for every high
			// surrogate.
			return (ushort)(num & 64512) == 55296;
		}

		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static bool isLoSurrogate(char c)
		{
			int num = (int)c;
			// The same test against 0xDC00, for low surrogates.
			return (ushort)(num & 64512) == 56320;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Modifiers(Modifiers.Static | Modifiers.Final)]
		[LineNumberTable(new byte[]
		{
			159,
			97,
			172,
			255,
			66,
			72,
			166
		})]
		internal static char conv3ByteAL32UTF8toUTF16(byte b1, byte b2, byte b3)
		{
			int num = (int)((sbyte)b1);
			int num2 = (int)((sbyte)b2);
			int num3 = (int)((sbyte)b3);
			// Unlike the plain three-byte decoder, ED is allowed only with 80..9F, so sequences
			// that would encode surrogates D800..DFFF give U+FFFD. E1..EC and EE..EF take any
			// continuation byte.
			if ((num != -32 || !(UTFUtility.checkA0toBF((byte)num2)) || !(UTFUtility.check80toBF((byte)num3))) && (num < -31 || num > -20 || !(UTFUtility.check80toBF((byte)num2)) || !(UTFUtility.check80toBF((byte)num3))) && (num != -19 || !(UTFUtility.check80to9F((byte)num2)) || !(UTFUtility.check80toBF((byte)num3))) && (num < -18 || num > -17 || !(UTFUtility.check80toBF((byte)num2)) || !(UTFUtility.check80toBF((byte)num3))))
			{
				return '\uFFFD';
			}
			return (char)((num & 15) << 12 | (num2 & 63) << 6 | (num3 & 63));
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			159,
			89,
			112,
			130,
			255,
			64,
			72,
			138,
			162,
			223,
			12,
			185
		})]
		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static int conv4ByteAL32UTF8toUTF16(byte b1, byte b2, byte b3, byte b4, char[] dst, int dStart)
		{
			int num = (int)((sbyte)b1);
			int num2 = (int)((sbyte)b2);
			int num3 = (int)((sbyte)b3);
			int num4 = (int)((sbyte)b4);
			// Valid leads are F0 with 90..BF, F1..F3 with 80..BF, and F4 with 80..8F, which bounds
			// the result to U+10000..U+10FFFF. dst must have room for two chars at dStart.
			if ((num != -16 || !(UTFUtility.check90toBF((byte)num2)) || !(UTFUtility.check80toBF((byte)num3)) || !(UTFUtility.check80toBF((byte)num4))) && (num < -15 || num > -13 || !(UTFUtility.check80toBF((byte)num2)) || !(UTFUtility.check80toBF((byte)num3)) || !(UTFUtility.check80toBF((byte)num4))) && (num != -12 || !(UTFUtility.check80to8F((byte)num2)) || !(UTFUtility.check80toBF((byte)num3)) || !(UTFUtility.check80toBF((byte)num4))))
			{
				dst[dStart] = '\uFFFD';
				return 1;
			}
			// The plane bits minus one form the top of the high surrogate. F0 9F 98 80 gives
			// 0xD83D then 0xDE00, the pair for U+1F600, and the return value is the number of
			// chars written.
			dst[dStart] = (char)(((((num & 7) << 2 | (num2 >> 4 & 3)) - 1 & 15) << 6 | (num2 & 15) << 2 | (num3 & 48) >> 4) + 55296);
			dst[dStart + 1] = (char)(((num3 & 15) << 6 | (num4 & 63)) + 56320);
			return 2;
		}

		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static bool check80toBF(byte b)
		{
			// The mask -64 is 0xC0 once sign-extended, so this holds exactly for 0x80..0xBF.
			return ((int)((sbyte)b) & -64) == -128;
		}

		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static bool checkA0toBF(byte b)
		{
			return ((int)((sbyte)b) & -32) == -96;
		}

		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static bool check80to9F(byte b)
		{
			return ((int)((sbyte)b) & -32) == -128;
		}

		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static bool check90toBF(byte b)
		{
			// A continuation byte with a bit of 0x30 set, which means 0x90..0xBF.
			return ((int)((sbyte)b) & -64) == -128 && ((int)((sbyte)b) & 48) != 0;
		}

		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static bool check80to8F(byte b)
		{
			return ((int)((sbyte)b) & -16) == -128;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			159,
			168,
			102
		})]
		private UTFUtility()
		{
		}
	}
}
