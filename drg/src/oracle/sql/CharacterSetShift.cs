/*
 * Encodes and decodes a stateful single- and double-byte encoding for converter group 7, in which
 * byte 14 switches to two-byte characters and byte 15 switches back. decode keeps no such state:
 * it treats bytes 128..160 and bytes above 223 as lead bytes, and returns 14 and 15 as ordinary
 * one-byte values. encode finds the current state by scanning the bytes already in the destination
 * buffer. It inserts a switch byte when the character's width disagrees with that state, then
 * writes the character high byte first.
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
	internal sealed class CharacterSetShift : CharacterSetWithConverter
	{
		internal const string CHAR_CONV_SUPERCLASS_NAME = "oracle.sql.converter.CharacterConverterShift";

		internal const short MAX_7BIT = 127;

		internal const short MIN_8BIT_SB = 161;

		internal const short MAX_8BIT_SB = 223;

		internal const byte SHIFT_OUT = 14;

		internal const byte SHIFT_IN = 15;

		internal static global::java.lang.Class m_charConvSuperclass;

		[LineNumberTable(new byte[] { 39, 137, 202 })]
		internal static CharacterSetShift getInstance(int charSetId, CharacterConverters converters)
		{
			if (converters.getGroupId() != 7)
			{
				return null;
			}
			return new CharacterSetShift(charSetId, converters);
		}

		[LineNumberTable(new byte[] { 30, 104 })]
		internal CharacterSetShift(int charSetId, CharacterConverters converters)
			: base(charSetId, converters)
		{
		}

		[LineNumberTable(new byte[]
		{
			51, 142, 142, 213, 143, 114, 208, 208
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override int decode(CharacterWalker src)
		{
			int num = (int)src.bytes[src.next];
			src.next++;
			// Bytes 0..127 and 161..223 are single-byte characters; the others need a second byte,
			// for example 0x81 0x40 → 0x8140.
			if (num > 223 || (num > 127 && num < 161))
			{
				if (src.bytes.Length <= src.next)
				{
					string message = "destination too small";
					throw new global::java.sql.SQLException(message);
				}
				num = (num << 8 | ((int)src.bytes[src.next] & 255));
				src.next++;
			}
			return num;
		}

		[LineNumberTable(new byte[]
		{
			75, 103, 130, 132, 140, 130, 162, 140, 130, 194, 98, 130, 136, 101, 167, 132, 
			176, 99, 131, 135, 99, 165, 135, 99, 165, 135, 132, 191, 2, 132, 191, 2, 
			132, 127, 13, 135
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override void encode(CharacterBuffer dest, int ch)
		{
			int num = dest.next;
			int num2 = 1;
			// Walks back from next to the most recent switch byte; when none is found, the buffer
			// is taken to be in single-byte mode (num2 = 1).
			while (num > 0)
			{
				num--;
				if ((int)((sbyte)dest.bytes[num]) == 15)
				{
					num2 = 1;
					break;
				}
				if ((int)((sbyte)dest.bytes[num]) == 14)
				{
					num2 = 0;
					break;
				}
			}
			CharacterBuffer characterBuffer = dest;
			short num3 = 0;
			short num4 = 1;
			while (ch >> ((int)num3 + 8) != 0)
			{
				num3 = (short)((int)num3 + 8);
				num4 = (short)((int)num4 + 1);
			}
			// Only one- and two-byte characters can be written.
			if (num4 > 2)
			{
				string message = "Character invalid, too many bytes";
				throw new global::java.sql.SQLException(message);
			}
			int num7 = 0;
			int num8 = 0;
			// Example: after a 14, ch 0x41 gets a 15 first; in single-byte mode, ch 0xB0A1 gets a
			// 14 first, so three bytes are written.
			if (num4 == 1 && num2 == 0)
			{
				num7 = 1;
				num4 = (short)((int)num4 + 1);
			}
			if (num4 == 2 && num2 != 0)
			{
				num8 = 1;
				num4 = (short)((int)num4 + 1);
			}
			// num4 now counts any switch byte as well, so this one need call covers everything
			// written below.
			CharacterSet.need(characterBuffer, (int)num4);
			if (num7 != 0)
			{
				byte[] bytes = characterBuffer.bytes;
				int num9 = characterBuffer.next;
				int num10 = num9;
				characterBuffer.next = num9 + 1;
				bytes[num10] = 15;
			}
			if (num8 != 0)
			{
				byte[] bytes2 = characterBuffer.bytes;
				int num9 = characterBuffer.next;
				int num10 = num9;
				characterBuffer.next = num9 + 1;
				bytes2[num10] = 14;
			}
			while (true)
			{
				int num5 = (int)num3;
				if (num5 < 0)
				{
					break;
				}
				byte[] bytes3 = characterBuffer.bytes;
				int num9 = characterBuffer.next;
				int num10 = num9;
				characterBuffer.next = num9 + 1;
				bytes3[num10] = (byte)(ch >> num5 & 255);
				num3 = (short)((int)num3 - 8);
			}
		}
	}
}
