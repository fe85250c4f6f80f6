/*
 * Converts between Java strings and UTF byte data for a character set whose rep is 2.
 * Byte-to-string paths go through CharacterSet.convertUTFBytesToJavaChars and string-to-byte paths
 * through stringToUTF. decode reads one character at a time from a CharacterWalker and encode
 * writes one to a CharacterBuffer, both moving the shared next position. The static m_byteLen
 * table maps a lead byte's high nibble to its sequence length and must be filled before decode
 * runs.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;
using java.lang;
using java.sql;


namespace oracle
{
	namespace sql
	{
		[Implements(new string[] { "oracle.sql.CharacterRepConstants" })]
		[Modifiers(Modifiers.Super)]
		internal sealed class CharacterSetUTF : CharacterSet, CharacterRepConstants
		{
			// Indexed by the high nibble of a lead byte: 0–7 map to 1, 12–13 to 2, 14 to 3. Every
			// other nibble (continuation bytes 8–11 and 15) stays 0, which decode treats as
			// invalid.
			private static int[] m_byteLen;

			[LineNumberTable(new byte[]
			{
				15, 137, 103
			})]
			[MethodImpl(MethodImplOptions.NoInlining)]
			internal CharacterSetUTF(int a) : base(a)
			{
				// convert(CharacterSet, …) checks for this same rep value to copy bytes instead of
				// re-encoding.
				this.rep = 2;
			}

			[LineNumberTable(402)]
			private static int getUTFByteLength(byte a)
			{
				// Sign extension does not change the nibble after masking; 0xE4 becomes -28, whose
				// shift and mask give 14, so the length is 3.
				int num = (int)((sbyte)a);
				return CharacterSetUTF.m_byteLen[num >> 4 & 15];
			}

			private static bool isHiSurrogate(byte a, byte b)
			{
				// Lead byte 0xED, compared as signed, opens a surrogate half encoded as its own
				// three-byte sequence.
				return (int)((sbyte)a) == -19 && (int)((sbyte)b) >= -96;
			}

			[LineNumberTable(74)]
			[MethodImpl(MethodImplOptions.NoInlining)]
			public override bool isLossyFrom(CharacterSet a)
			{
				// Any non-Unicode source is reported as lossy.
				return !a.isUnicode();
			}

			[LineNumberTable(new byte[]
			{
				31, 145
			})]
			public override bool isConvertibleFrom(CharacterSet a)
			{
				int num = (a.rep <= 1024) ? 1 : 0;
				return num != 0;
			}

			public override bool isUnicode()
			{
				return true;
			}

			[LineNumberTable(new byte[]
			{
				68, 104, 135, 132, 172,
				151, 225, 70
			})]
			[MethodImpl(MethodImplOptions.NoInlining)]
			public override string toStringWithReplacement(byte[] a, int b, int c)
			{
				try
				{
					// The length c travels in a one-element array so the converter can use it as
					// an in/out slot.
					char[] array = new char[a.Length];
					int[] array2 = new int[1];
					array2[0] = c;
					int num = CharacterSet.convertUTFBytesToJavaChars(a, b, array, 0, array2, true);
					return java.lang.String.newhelper(array, 0, num);
				}
				catch (SQLException)
				{
				}
				// Reached only after a SQLException, so bad input yields an empty string instead
				// of an error.
				return "";
			}

			[LineNumberTable(new byte[]
			{
				117, 104, 135, 132, 172,
				151, 129, 133
			})]
			[MethodImpl(MethodImplOptions.NoInlining)]
			[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
			public override string toString(byte[] a, int b, int c)
			{
				try
				{
					char[] array = new char[a.Length];
					int[] array2 = new int[1];
					array2[0] = c;
					int num = CharacterSet.convertUTFBytesToJavaChars(a, b, array, 0, array2, false);
					return java.lang.String.newhelper(array, 0, num);
				}
				catch (SQLException)
				{
				}
				// Unlike toStringWithReplacement, a conversion failure is rethrown through
				// failUTFConversion.
				CharacterSet.failUTFConversion();
				return "";
			}

			[LineNumberTable(205)]
			[MethodImpl(MethodImplOptions.NoInlining)]
			public override byte[] convertWithReplacement(string a)
			{
				return CharacterSet.stringToUTF(a);
			}

			[MethodImpl(MethodImplOptions.NoInlining)]
			[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
			[LineNumberTable(227)]
			public override byte[] convert(string a)
			{
				return CharacterSet.stringToUTF(a);
			}

			[LineNumberTable(new byte[]
			{
				160, 135, 137, 236, 69,
				139, 167
			})]
			[ThrowsAttribute(new string[]
			{
				"java.sql.SQLException"
			})]
			[MethodImpl(MethodImplOptions.NoInlining)]
			public override byte[] convert(CharacterSet a, byte[] b, int c, int d)
			{
				byte[] result;
				// Same representation: the bytes are reused or copied unchanged. Otherwise they
				// are decoded with the source set's toString and re-encoded.
				if (a.rep == 2)
				{
					result = CharacterSet.useOrCopy(b, c, d);
				}
				else
				{
					string text = a.toString(b, c, d);
					result = CharacterSet.stringToUTF(text);
				}
				return result;
			}

			[LineNumberTable(new byte[]
			{
				160, 171, 103, 103, 135,
				132, 165, 100, 137, 141,
				197, 185, 227, 70, 104,
				136, 134, 175, 143, 165,
				250, 69, 190, 129, 165
			})]
			[MethodImpl(MethodImplOptions.NoInlining)]
			[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
			internal override int decode(CharacterWalker a)
			{
				// Reads one character at the walker's next position without touching end.
				byte[] bytes = a.bytes;
				int num = a.next;
				int num2 = a.end;
				if (num >= num2)
				{
					CharacterSet.failUTFConversion();
				}
				int num3 = (int)((sbyte)bytes[num]);
				int utfbyteLength = CharacterSetUTF.getUTFByteLength((byte)num3);
				// Fails on an invalid lead byte or when the sequence would run past end. For
				// example, a length of 3 at next = 8 with end = 10 needs index 10, which is out of
				// range.
				if (utfbyteLength == 0 || num + (utfbyteLength - 1) >= num2)
				{
					CharacterSet.failUTFConversion();
				}
				// A high-surrogate sequence with enough room is widened to six bytes so both
				// halves decode together.
				if (utfbyteLength == 3 && CharacterSetUTF.isHiSurrogate((byte)num3, (byte)((int)((sbyte)bytes[num + 1]))) && num + 5 < num2)
				{
					utfbyteLength = 6;
				}
				try
				{
					char[] array = new char[2];
					int[] array2 = new int[1];
					array2[0] = utfbyteLength;
					int num4 = CharacterSet.convertUTFBytesToJavaChars(bytes, num, array, 0, array2, false);
					// next advances only after a successful conversion.
					a.next += utfbyteLength;
					if (num4 != 1)
					{
						// Two chars are packed as high << 16 | low. encode splits this form back
						// into two chars.
						return (int)array[0] << 16 | (int)array[1];
					}
					return (int)array[0];
				}
				catch (SQLException)
				{
				}
				CharacterSet.failUTFConversion();
				return 0;
			}

			[ThrowsAttribute(new string[]
			{
				"java.sql.SQLException"
			})]
			[LineNumberTable(new byte[]
			{
				160, 247, 137, 135, 212,
				247, 69, 135, 204, 213,
				110
			})]
			[MethodImpl(MethodImplOptions.NoInlining)]
			internal override void encode(CharacterBuffer a, int b)
			{
				char[] array;
				int num;
				// Any bits above 16 mean a packed pair from decode. Six bytes are reserved for two
				// three-byte sequences.
				if ((b & -65536) != 0)
				{
					CharacterSet.need(a, 6);
					array = new char[]
					{
						(char)(b >> 16),
						(char)b
					};
					num = CharacterSet.convertJavaCharsToUTFBytes(array, 0, a.bytes, a.next, 2);
				}
				else
				{
					CharacterSet.need(a, 3);
					array = new char[]
					{
						(char)b
					};
					num = CharacterSet.convertJavaCharsToUTFBytes(array, 0, a.bytes, a.next, 1);
				}
				// Advances by the byte count the converter actually wrote, not by the reserved
				// space.
				a.next += num;
			}

			[LineNumberTable(420)]
			[MethodImpl(MethodImplOptions.NoInlining)]
			public override int encodedByteLength(string a)
			{
				return CharacterSet.stringUTFLength(a);
			}

			[LineNumberTable(433)]
			[MethodImpl(MethodImplOptions.NoInlining)]
			public override int encodedByteLength(char[] a)
			{
				return CharacterSet.charArrayUTF8Length(a);
			}

			[LineNumberTable(53)]
			static CharacterSetUTF()
			{
				CharacterSet.dwo();
				// Unassigned entries default to 0, marking those nibbles as invalid lead bytes.
				CharacterSetUTF.m_byteLen = new int[16];
				CharacterSetUTF.m_byteLen[0] = 1;
				CharacterSetUTF.m_byteLen[1] = 1;
				CharacterSetUTF.m_byteLen[2] = 1;
				CharacterSetUTF.m_byteLen[3] = 1;
				CharacterSetUTF.m_byteLen[4] = 1;
				CharacterSetUTF.m_byteLen[5] = 1;
				CharacterSetUTF.m_byteLen[6] = 1;
				CharacterSetUTF.m_byteLen[7] = 1;
				CharacterSetUTF.m_byteLen[12] = 2;
				CharacterSetUTF.m_byteLen[13] = 2;
				CharacterSetUTF.m_byteLen[14] = 3;
			}

			[MethodImpl(MethodImplOptions.NoInlining)]
			[SpecialName]
			public static void eka()
			{
			}
		}
	}
}
