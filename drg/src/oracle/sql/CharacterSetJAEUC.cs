/*
 * Decodes and encodes a multibyte encoding for converter group 2. In it, bytes up to 127 stand
 * alone, other bytes lead a two-byte character, and lead byte 143 starts a three-byte one. decode
 * packs the bytes high first into an int. encode writes the int's significant bytes back in the
 * same order, so a round trip keeps the byte layout.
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
	internal sealed class CharacterSetJAEUC : CharacterSetWithConverter
	{
		internal const string CHAR_CONV_SUPERCLASS_NAME = "oracle.sql.converter.CharacterConverterJAEUC";

		internal const short MAX_7BIT = 127;

		internal const short LEADINGCODE = 143;

		internal static global::java.lang.Class m_charConvSuperclass;

		[LineNumberTable(new byte[] { 38, 137, 202 })]
		internal static CharacterSetJAEUC getInstance(int charSetId, CharacterConverters converters)
		{
			if (converters.getGroupId() != 2)
			{
				return null;
			}
			return new CharacterSetJAEUC(charSetId, converters);
		}

		[LineNumberTable(new byte[] { 29, 104 })]
		internal CharacterSetJAEUC(int charSetId, CharacterConverters converters)
			: base(charSetId, converters)
		{
		}

		[LineNumberTable(new byte[]
		{
			50, 142, 142, 136, 200, 146, 114, 240, 71, 134, 143, 114, 238, 59, 230, 75
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override int decode(CharacterWalker src)
		{
			int num = (int)src.bytes[src.next];
			src.next++;
			if (num > 127)
			{
				// A missing trailing byte is not an error here: the lead is returned by itself,
				// with next at the end of the array.
				if (num != 143)
				{
					if (src.bytes.Length > src.next)
					{
						num = (num << 8 | ((int)((sbyte)src.bytes[src.next]) & 255));
						src.next++;
					}
				}
				else
				{
					// Example: 0x8F 0xA1 0xA2 yields 0x8FA1A2; each trail byte is read only if it
					// is present.
					for (int i = 0; i < 2; i++)
					{
						if (src.bytes.Length > src.next)
						{
							num = (num << 8 | ((int)((sbyte)src.bytes[src.next]) & 255));
							src.next++;
						}
					}
				}
			}
			return num;
		}

		[LineNumberTable(new byte[]
		{
			86, 98, 130, 136, 101, 231, 70, 135, 132, 127, 8, 135
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override void encode(CharacterBuffer dest, int ch)
		{
			short num = 0;
			short num2 = 1;
			// Counts bytes up to the highest nonzero one: 0x8FA1A2 ends with num 16 and num2 3,
			// while 0x41 stays at 0 and 1.
			for (;;)
			{
				int num3 = ch;
				int num4 = (int)num + 8;
				if (num3 >> num4 == 0)
				{
					break;
				}
				num = (short)((int)num + 8);
				num2 = (short)((int)num2 + 1);
			}
			CharacterSet.need(dest, (int)num2);
			while (true)
			{
				int num3 = (int)num;
				if (num3 < 0)
				{
					break;
				}
				byte[] bytes = dest.bytes;
				CharacterBuffer characterBuffer = dest;
				int num5 = characterBuffer.next;
				characterBuffer.next = num5 + 1;
				int num6 = num5;
				num3 = ch;
				int num4 = (int)num;
				// Writes from shift num down to 0, most significant byte first, matching decode's
				// order.
				bytes[num6] = (byte)(num3 >> num4 & 255);
				num = (short)((int)num - 8);
			}
		}
	}
}
