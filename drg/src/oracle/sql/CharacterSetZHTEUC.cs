/*
 * Handles converter group 5, whose characters take one of three forms. A character is four bytes
 * starting with one of the converters' leading codes, one byte up to 127, or two bytes otherwise.
 * decode tries the four-byte form first by matching the next two bytes against m_leadingCodes,
 * then falls back to one- or two-byte reading. encode accepts only characters whose top 16 bits
 * are a leading code.
 */
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;
using ikvm.@internal;
using ikvm.lang;
using oracle.sql.converter;

namespace oracle.sql
{
	[Modifiers(Modifiers.Super)]
	internal sealed class CharacterSetZHTEUC : CharacterSetWithConverter
	{
		internal const string CHAR_CONV_SUPERCLASS_NAME = "oracle.sql.converter.CharacterConverterZHTEUC";

		internal const int MAX_7BIT = 127;

		internal const int CHARLENGTH = 4;

		internal static global::java.lang.Class m_charConvSuperclass;

		internal char[] m_leadingCodes;

		[LineNumberTable(new byte[] { 44, 137, 202 })]
		internal static CharacterSetZHTEUC getInstance(int charSetId, CharacterConverters converters)
		{
			if (converters.getGroupId() != 5)
			{
				return null;
			}
			return new CharacterSetZHTEUC(charSetId, converters);
		}

		[LineNumberTable(new byte[] { 33, 138, 108 })]
		internal CharacterSetZHTEUC(int charSetId, CharacterConverters converters)
			: base(charSetId, converters)
		{
			this.m_leadingCodes = converters.getLeadingCodes();
		}

		[LineNumberTable(new byte[]
		{
			61, 212, 191, 1, 143, 206, 145, 176, 130, 134, 31, 5, 230, 69, 226, 46, 
			233, 89, 142, 142, 197, 143, 114, 208, 208
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override int decode(CharacterWalker src)
		{
			int num;
			// The leading-code check needs two bytes, so when a single byte remains, decode goes
			// straight to the shorter forms.
			if (src.next + 1 < src.bytes.Length)
			{
				num = ((int)src.bytes[src.next] << 8 | (int)src.bytes[src.next + 1]);
				for (int i = 0; i < this.m_leadingCodes.Length; i++)
				{
					if (num == (int)this.m_leadingCodes[i])
					{
						// A matched code with fewer than four bytes left throws instead of falling
						// back.
						if (src.bytes.Length - src.next < 4)
						{
							string message = "destination too small";
							throw new global::java.sql.SQLException(message);
						}
						int num2 = 0;
						// Example: with leading code 0x8EA2, bytes 8E A2 B0 C1 give 0x8EA2B0C1.
						for (int j = 0; j < 4; j++)
						{
							num2 = (num2 << 8 | (int)src.bytes[src.next]);
							src.next++;
						}
						return num2;
					}
				}
			}
			num = (int)src.bytes[src.next];
			src.next++;
			// A byte above 127 with no following byte throws; otherwise 0xB0 0xC1 give 0xB0C1.
			if (num > 127)
			{
				if (src.bytes.Length > src.next)
				{
					num = (num << 8 | (int)src.bytes[src.next]);
					src.next++;
				}
				else
				{
					string message = "destination too small";
					throw new global::java.sql.SQLException(message);
				}
			}
			return num;
		}

		[LineNumberTable(new byte[]
		{
			119, 133, 140, 203, 135, 134, 126, 229, 61, 230, 70, 225, 50, 233, 83
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override void encode(CharacterBuffer dest, int ch)
		{
			int num = ch >> 16;
			for (int i = 0; i < this.m_leadingCodes.Length; i++)
			{
				if (num == (int)this.m_leadingCodes[i])
				{
					CharacterSet.need(dest, 4);
					// Writes the lowest byte first and shifts ch right by 8 on each pass, so
					// 0x8EA2B0C1 goes out as C1 B0 A2 8E.
					for (int j = 0; j < 4; j++)
					{
						byte[] bytes = dest.bytes;
						CharacterBuffer characterBuffer = dest;
						int num2 = characterBuffer.next;
						characterBuffer.next = num2 + 1;
						int num3 = num2;
						int num4 = ch;
						bytes[num3] = (byte)num4;
						ch = num4 >> 8;
					}
					return;
				}
			}
			// Any character whose top 16 bits match no leading code ends here, with an exception
			// that carries no message.
			throw new global::java.sql.SQLException();
		}
	}
}
