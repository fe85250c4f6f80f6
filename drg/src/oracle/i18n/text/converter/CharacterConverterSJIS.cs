/*
 * Decodes a byte range in which bytes 128-160 and 224-255 start a two-byte code and every other
 * byte stands alone, mapping each resulting code through the inherited toUnicode lookups. The
 * strict decoder throws SQLException 17154 when a lead byte has no trail byte. The replacement
 * decoder instead looks up the lone lead byte with the replacement mapping. Encoding is left to
 * the base class.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization;

using IKVM.Attributes;

using java.sql;

using oracle.i18n.util;

namespace oracle.i18n.text.converter
{
	[Serializable]
	public class CharacterConverterSJIS : CharacterConverter12Byte
	{
		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static long serialVersionUID;

		internal const short MIN_8BIT_SB = 161;

		internal const short MAX_8BIT_SB = 223;

		[MethodImpl(MethodImplOptions.NoInlining)]
		public CharacterConverterSJIS()
		{
			m_groupId = 4;
			averageCharsPerByte = 1f;
			maxCharsPerByte = 1f;
			maxBytesPerChar = 2f;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public override string toUnicodeString(byte[] barr, int i1, int i2)
		{
			int end = i1 + i2;
			// Each input byte yields at most two chars (one surrogate pair), so twice the byte
			// count always holds the output.
			char[] chars = new char[i2 * 2];
			int count = 0;
			for (int pos = i1; pos < end; pos++)
			{
				int code = barr[pos];
				// For example, 0x88 (136) starts a pair while 0xB1 (177) and 0x41 (65) are single
				// characters.
				if (code > 223 || (code > 127 && code < 161))
				{
					if (pos >= end - 1)
					{
						throw new SQLException(GDKMessage.getORAMessage(17154), null, 17154);
					}
					// The lead byte goes into the high byte and the trail byte into the low byte,
					// and pos++ skips the consumed trail byte.
					code = (sbyte)barr[pos] << 8 & HIBYTEMASK | barr[pos + 1];
					pos++;
				}
				int unicode = toUnicode(code);
				// A result above 0xFFFF packs a surrogate pair as high<<16 | low, and this splits
				// it back into two chars.
				if ((uint)unicode > 65535u)
				{
					chars[count++] = (char)((uint)unicode >> 16);
					chars[count++] = (char)(unicode & 0xFFFF);
				}
				else
				{
					chars[count++] = (char)unicode;
				}
			}
			return java.lang.String.newhelper(chars, 0, count);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public override string toUnicodeStringWithReplacement(byte[] barr, int i1, int i2)
		{
			int end = i1 + i2;
			char[] chars = new char[i2 * 2];
			int count = 0;
			for (int pos = i1; pos < end; pos++)
			{
				int code = barr[pos];
				if (code > 223 || (code > 127 && code < 161))
				{
					// A lead byte in the last position is not paired, so it reaches the
					// replacement lookup on its own instead of raising an exception.
					if (pos < end - 1)
					{
						code = (sbyte)barr[pos] << 8 & HIBYTEMASK | barr[pos + 1];
						pos++;
					}
				}
				int unicode = toUnicodeWithReplacement(code);
				if ((uint)unicode > 65535u)
				{
					chars[count++] = (char)((uint)unicode >> 16);
					chars[count++] = (char)(unicode & 0xFFFF);
				}
				else
				{
					chars[count++] = (char)unicode;
				}
			}
			return java.lang.String.newhelper(chars, 0, count);
		}

		static CharacterConverterSJIS()
		{
			serialVersionUID = GDKOracleMetaData.getOracleVersionID();
		}

		[HideFromJava]
		protected CharacterConverterSJIS(SerializationInfo info, StreamingContext context)
			: base(info, context)
		{
		}
	}
}
