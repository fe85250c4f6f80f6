/*
 * Decodes and encodes a variable-width encoding of one, two or four bytes for converter group 9.
 * decode packs the bytes of one character big-endian into an int and advances the walker past
 * them. encode picks a byte count from how many high bits of the int are set and writes the bytes
 * back most significant first. Four-byte codes come out of decode with the top bit set, and
 * encode's ch >> 16 test still treats them as four bytes.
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
	internal sealed class CharacterSetGB18030 : CharacterSetWithConverter
	{
		internal const int MAX_7BIT = 127;

		internal static global::java.lang.Class m_charConvSuperclass;

		[LineNumberTable(new byte[] { 36, 138, 202 })]
		internal static CharacterSetGB18030 getInstance(int charSetId, CharacterConverters converters)
		{
			if (converters.getGroupId() != 9)
			{
				return null;
			}
			return new CharacterSetGB18030(charSetId, converters);
		}

		[LineNumberTable(new byte[] { 27, 104 })]
		internal CharacterSetGB18030(int charSetId, CharacterConverters converters)
			: base(charSetId, converters)
		{
		}

		[LineNumberTable(new byte[]
		{
			48, 142, 200, 148, 255, 59, 71, 148, 255, 57, 69, 223, 39, 240, 70, 110, 
			240, 69, 240, 71, 159, 1, 240, 69, 208
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override int decode(CharacterWalker src)
		{
			int num = (int)src.bytes[src.next];
			// Bytes up to 127 are single-byte characters; anything higher needs at least one more
			// byte, or the call throws.
			if (num > 127)
			{
				if (src.bytes.Length > src.next + 1)
				{
					// A lead in 129..254 followed by a byte in 48..57 marks a four-byte sequence,
					// which must have all four bytes available.
					if (src.bytes[src.next] >= 129 && src.bytes[src.next] <= 254 && src.bytes[src.next + 1] >= 48 && src.bytes[src.next + 1] <= 57)
					{
						if (src.bytes.Length > src.next + 3)
						{
							if (src.bytes[src.next + 2] >= 129 && src.bytes[src.next + 2] <= 254 && src.bytes[src.next + 3] >= 48 && src.bytes[src.next + 3] <= 57)
							{
								// Example: 0x81 0x30 0x81 0x30 give 0x81308130, a negative int
								// because the lead lands in the sign bit.
								num = ((int)src.bytes[src.next] << 24 | (int)src.bytes[src.next + 1] << 16 | (int)src.bytes[src.next + 2] << 8 | (int)src.bytes[src.next + 3]);
								src.next += 4;
							}
							else
							{
								// If the third or fourth byte falls outside its range, only the
								// lead byte is consumed and it is returned alone.
								num = (int)src.bytes[src.next];
								src.next++;
							}
						}
						else
						{
							string message = "destination too small";
							throw new global::java.sql.SQLException(message);
						}
					}
					else
					{
						// Any other pair is a two-byte character, for example 0xB0 0xA1 → 0xB0A1.
						num = ((int)src.bytes[src.next] << 8 | (int)src.bytes[src.next + 1]);
						src.next += 2;
					}
				}
				else
				{
					string message = "destination too small";
					throw new global::java.sql.SQLException(message);
				}
			}
			else
			{
				src.next++;
			}
			return num;
		}

		[LineNumberTable(new byte[]
		{
			109, 98, 130, 136, 101, 167, 134, 98, 132, 133, 98, 196, 98, 162, 135, 132, 
			127, 8, 135
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override void encode(CharacterBuffer dest, int ch)
		{
			short num;
			short num2 = (short)(num = 0);
			for (;;)
			{
				int num3 = ch;
				int num4 = (int)num;
				// Stops after four bytes, so a four-byte code from decode, which is negative, ends too.
				if (num4 > 24 || num3 >> num4 == 0)
				{
					break;
				}
				num = (short)((int)num + 8);
				num2 = (short)((int)num2 + 1);
			}
			// Under arithmetic shift, negative values keep ch >> 16 nonzero, so they take the
			// four-byte branch.
			if (ch >> 16 != 0)
			{
				num = 24;
				num2 = 4;
			}
			else if (ch >> 8 != 0)
			{
				num = 8;
				num2 = 2;
			}
			else
			{
				num = 0;
				num2 = 1;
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
				// num is the shift for the byte being written, stepping 24, 16, 8, 0 for four
				// bytes; the loop ends once it drops below zero.
				bytes[num6] = (byte)(num3 >> num4 & 255);
				num = (short)((int)num - 8);
			}
		}
	}
}
