/*
 * Converts between Unicode strings and a stateful byte encoding in which byte 14 switches to
 * two-byte codes and byte 15 switches back to single-byte codes. Decoding starts in single-byte
 * mode and consumes the switch bytes without output. It then reads one or two bytes per code,
 * depending on the current mode, before mapping through the inherited toUnicode lookups. Encoding
 * maps each char or surrogate pair through toOracleCharacter and inserts a switch byte whenever
 * the code width changes. A non-empty result always closes in single-byte mode. The strict methods
 * throw SQLException, while the replacement variants substitute a value or stop early.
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
	public class CharacterConverterShift : CharacterConverter12Byte
	{
		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static long serialVersionUID;

		[Modifiers(Modifiers.Public | Modifiers.Final)]
		public byte SHIFT_OUT;

		[Modifiers(Modifiers.Public | Modifiers.Final)]
		public byte SHIFT_IN;

		[MethodImpl(MethodImplOptions.NoInlining)]
		public CharacterConverterShift()
		{
			SHIFT_OUT = 14;
			SHIFT_IN = 15;
			m_groupId = 7;
			averageCharsPerByte = 1f;
			maxCharsPerByte = 1f;
			maxBytesPerChar = 4f;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public override string toUnicodeString(byte[] barr, int i1, int i2)
		{
			int end = i1 + i2;
			char[] chars = new char[i2 * 2];
			int count = 0;
			int pos = i1;
			// Decoding begins in single-byte mode (15) for every call, because no shift state is
			// kept between calls.
			int shiftState = 15;
			while (pos < end)
			{
				// Switch bytes are tested before any data byte, so a 14 or 15 met in double-byte
				// mode changes the mode and is never taken as half of a pair.
				if ((sbyte)barr[pos] == 15)
				{
					shiftState = 15;
					pos++;
					continue;
				}
				if ((sbyte)barr[pos] == 14)
				{
					shiftState = 14;
					pos++;
					continue;
				}
				int code;
				int length;
				if (shiftState == 15)
				{
					code = barr[pos];
					length = 1;
				}
				else
				{
					// A double-byte code needs two bytes, so a lone final byte is a truncated
					// code.
					if (pos >= end - 1)
					{
						throw new SQLException(GDKMessage.getORAMessage(17154), null, 17154);
					}
					// The lead byte is shifted into the high byte with the trail byte in the low
					// byte, and pos advances by length below rather than inside this branch.
					code = (sbyte)barr[pos] << 8 & HIBYTEMASK | barr[pos + 1];
					length = 2;
				}
				int unicode = toUnicode(code);
				if ((uint)unicode > 65535u)
				{
					chars[count++] = (char)((uint)unicode >> 16);
					chars[count++] = (char)(unicode & 0xFFFF);
				}
				else
				{
					chars[count++] = (char)unicode;
				}
				pos += length;
			}
			return java.lang.String.newhelper(chars, 0, count);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public override string toUnicodeStringWithReplacement(byte[] barr, int i1, int i2)
		{
			int end = i1 + i2;
			char[] chars = new char[i2 * 2];
			int count = 0;
			int pos = i1;
			int shiftState = 15;
			while (pos < end)
			{
				if ((sbyte)barr[pos] == 15)
				{
					shiftState = 15;
					pos++;
					continue;
				}
				if ((sbyte)barr[pos] == 14)
				{
					shiftState = 14;
					pos++;
					continue;
				}
				int code;
				int length;
				if (shiftState == 15)
				{
					code = barr[pos];
					length = 1;
				}
				else
				{
					// Unlike the strict decoder, a truncated final code ends decoding and returns
					// the chars produced so far.
					if (pos >= end - 1)
					{
						break;
					}
					code = (sbyte)barr[pos] << 8 & HIBYTEMASK | barr[pos + 1];
					length = 2;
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
				pos += length;
			}
			return java.lang.String.newhelper(chars, 0, count);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public override byte[] toOracleString(string str)
		{
			int length = str.Length;
			if (length == 0)
			{
				return new byte[0];
			}
			char[] chars = new char[length];
			java.lang.String.instancehelper_getChars(str, 0, length, chars, 0);
			// The worst case is three bytes per char (a switch plus a two-byte code) plus one
			// closing 15, so four bytes per char always fit, and the excess is trimmed below.
			byte[] bytes = new byte[length * 4];
			int count = 0;
			int shiftState = 15;
			for (int i = 0; i < length; i++)
			{
				int code;
				// A high surrogate (0xD800-0xDBFF) must be followed by a low surrogate
				// (0xDC00-0xDFFF), and the pair is mapped as one character. A lone low surrogate
				// falls to the single-char branch.
				if (chars[i] >= 55296 && chars[i] < 56320)
				{
					if (i + 1 < length && chars[i + 1] >= 56320 && chars[i + 1] <= 57343)
					{
						code = toOracleCharacter(chars[i], chars[i + 1]);
						i++;
					}
					else
					{
						throw new SQLException(GDKMessage.getORAMessage(17155), null, 17155);
					}
				}
				else
				{
					code = toOracleCharacter(chars[i], '\0');
				}
				int highByte;
				// Any bit set under HIBYTEMASK marks a two-byte code, so the chars single, double,
				// single encode as s, 14, hi, lo, 15, s.
				if ((highByte = code & HIBYTEMASK) != 0)
				{
					if (shiftState == 15)
					{
						shiftState = 14;
						bytes[count++] = 14;
					}
					bytes[count++] = (byte)(highByte >> 8);
					bytes[count++] = (byte)code;
				}
				else
				{
					if (shiftState == 14)
					{
						shiftState = 15;
						bytes[count++] = 15;
					}
					bytes[count++] = (byte)code;
				}
			}
			// This closes an open double-byte run, so the output ends in the same single-byte mode
			// the decoder starts in.
			if (shiftState == 14)
			{
				bytes[count++] = 15;
			}
			if (count < bytes.Length)
			{
				byte[] result = new byte[count];
				Array.Copy(bytes, 0, result, 0, count);
				return result;
			}
			return bytes;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public override byte[] toOracleStringWithReplacement(string str)
		{
			int length = str.Length;
			if (length == 0)
			{
				return new byte[0];
			}
			char[] chars = new char[length];
			java.lang.String.instancehelper_getChars(str, 0, length, chars, 0);
			byte[] bytes = new byte[length * 4];
			int code = 65535;
			int count = 0;
			int shiftState = 15;
			for (int i = 0; i < length; i++)
			{
				if (chars[i] >= 55296 && chars[i] < 56320)
				{
					if (i + 1 < length && chars[i + 1] >= 56320 && chars[i + 1] <= 57343)
					{
						code = toOracleCharacterWithReplacement(chars[i], chars[i + 1]);
						i++;
					}
					else
					{
						// An unpaired high surrogate is encoded as m_2ByteOraCharReplacement
						// instead of raising SQLException 17155.
						code = m_2ByteOraCharReplacement;
					}
				}
				else
				{
					code = toOracleCharacterWithReplacement(chars[i], '\0');
				}
				int highByte;
				if ((highByte = code & HIBYTEMASK) != 0)
				{
					if (shiftState == 15)
					{
						shiftState = 14;
						bytes[count++] = 14;
					}
					bytes[count++] = (byte)(highByte >> 8);
					bytes[count++] = (byte)code;
				}
				else
				{
					if (shiftState == 14)
					{
						shiftState = 15;
						bytes[count++] = 15;
					}
					bytes[count++] = (byte)code;
				}
			}
			if (shiftState == 14)
			{
				bytes[count++] = 15;
			}
			if (count < bytes.Length)
			{
				byte[] result = new byte[count];
				Array.Copy(bytes, 0, result, 0, count);
				return result;
			}
			return bytes;
		}

		static CharacterConverterShift()
		{
			serialVersionUID = GDKOracleMetaData.getOracleVersionID();
		}

		[HideFromJava]
		protected CharacterConverterShift(SerializationInfo info, StreamingContext context)
			: base(info, context)
		{
		}
	}
}
