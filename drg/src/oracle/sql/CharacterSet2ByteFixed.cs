/*
 * Converts between character codes and a fixed two-byte encoding for converter group 6.
 * getInstance builds an instance only when the converters report that group. decode and encode
 * then move the next cursor of a CharacterWalker or CharacterBuffer forward by exactly two bytes
 * per character, high byte first, leaving next at the following character.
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
	internal sealed class CharacterSet2ByteFixed : CharacterSetWithConverter
	{
		internal const string CHAR_CONV_SUPERCLASS_NAME = "oracle.sql.converter.CharacterConverter2ByteFixed";

		internal const short MAX_7BIT = 127;

		internal const short MIN_8BIT_SB = 161;

		internal const short MAX_8BIT_SB = 223;

		internal const short CHARLENGTH = 2;

		internal static global::java.lang.Class m_charConvSuperclass;

		[LineNumberTable(new byte[] { 39, 137, 202 })]
		internal static CharacterSet2ByteFixed getInstance(int charSetId, CharacterConverters converters)
		{
			// Returns null rather than throwing when the converters belong to another group.
			if (converters.getGroupId() != 6)
			{
				return null;
			}
			return new CharacterSet2ByteFixed(charSetId, converters);
		}

		[LineNumberTable(new byte[] { 30, 104 })]
		internal CharacterSet2ByteFixed(int charSetId, CharacterConverters converters)
			: base(charSetId, converters)
		{
		}

		[LineNumberTable(new byte[]
		{
			51, 142, 174, 143, 114, 208, 176
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override int decode(CharacterWalker src)
		{
			// Expects next to index a valid byte; this first byte is taken whole and becomes the
			// high half of the result.
			int num = (int)src.bytes[src.next];
			src.next++;
			if (src.bytes.Length <= src.next)
			{
				string message = "destination too small";
				throw new global::java.sql.SQLException(message);
			}
			// Example: bytes 0xB0 0xA1 give 0xB0 << 8 | 0xA1 = 0xB0A1; the mask stops the sbyte
			// cast from sign-extending the low byte.
			num = (num << 8 | ((int)((sbyte)src.bytes[src.next]) & 255));
			src.next++;
			return num;
		}

		[LineNumberTable(new byte[]
		{
			71, 135, 127, 5, 127, 3
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override void encode(CharacterBuffer dest, int ch)
		{
			// Asks for room for both bytes before either write.
			CharacterSet.need(dest, 2);
			byte[] bytes = dest.bytes;
			CharacterBuffer characterBuffer = dest;
			int num = characterBuffer.next;
			characterBuffer.next = num + 1;
			int num2 = num;
			// Subtracting 256 leaves the low eight bits unchanged under the byte cast, so ch
			// 0xB0A1 writes 0xB0 here and 0xA1 next.
			bytes[num2] = (byte)((ch >> 8 & 255) - 256);
			byte[] bytes2 = dest.bytes;
			CharacterBuffer characterBuffer2 = dest;
			num = characterBuffer2.next;
			characterBuffer2.next = num + 1;
			num2 = num;
			bytes2[num2] = (byte)((ch & 255) - 256);
		}
	}
}
