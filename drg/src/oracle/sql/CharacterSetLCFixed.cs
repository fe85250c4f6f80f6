/*
 * Handles a fixed four-byte encoding for converter group 3, in which the top two bytes must be one
 * of the leading codes supplied by the converters. decode checks the first two bytes against
 * m_leadingCodes before consuming anything. encode checks the top 16 bits of ch against the same
 * table, so both directions reject the same characters with "Leading code invalid". Bytes go high
 * first in both directions.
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
	internal sealed class CharacterSetLCFixed : CharacterSetWithConverter
	{
		internal const string CHAR_CONV_SUPERCLASS_NAME = "oracle.sql.converter.CharacterConverterLCFixed";

		internal const int CHARLENGTH = 4;

		internal static global::java.lang.Class m_charConvSuperclass;

		/// <summary>
		/// Leading codes obtained from the converters at construction; decode and encode search
		/// them linearly on every call.
		/// </summary>
		internal char[] m_leadingCodes;

		[LineNumberTable(new byte[] { 44, 137, 202 })]
		internal static CharacterSetLCFixed getInstance(int charSetId, CharacterConverters converters)
		{
			if (converters.getGroupId() != 3)
			{
				return null;
			}
			return new CharacterSetLCFixed(charSetId, converters);
		}

		[LineNumberTable(new byte[] { 33, 138, 108 })]
		internal CharacterSetLCFixed(int charSetId, CharacterConverters converters)
			: base(charSetId, converters)
		{
			this.m_leadingCodes = converters.getLeadingCodes();
		}

		[LineNumberTable(new byte[]
		{
			56, 145, 208, 191, 1, 143, 203, 130, 134, 31, 5, 230, 69, 226, 51, 233, 
			82
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override int decode(CharacterWalker src)
		{
			// Fewer than four remaining bytes throws before any byte is consumed, even when the
			// leading code would be invalid.
			if (src.bytes.Length - src.next < 4)
			{
				string message = "destination too small";
				throw new global::java.sql.SQLException(message);
			}
			int num = ((int)src.bytes[src.next] & 255) << 8 | ((int)src.bytes[src.next + 1] & 255);
			for (int i = 0; i < this.m_leadingCodes.Length; i++)
			{
				if (num == (int)this.m_leadingCodes[i])
				{
					int num2 = 0;
					// Example: with leading code 0x8EA2 in the table, bytes 8E A2 B0 C1 return
					// 0x8EA2B0C1 and advance next by four.
					for (int j = 0; j < 4; j++)
					{
						num2 = (num2 << 8 | ((int)src.bytes[src.next] & 255));
						src.next++;
					}
					return num2;
				}
			}
			// Reached only when no code matches; next is left unchanged.
			string message2 = "Leading code invalid";
			throw new global::java.sql.SQLException(message2);
		}

		[LineNumberTable(new byte[]
		{
			90, 133, 143, 203, 135, 134, 31, 12, 230, 69, 225, 51, 233, 82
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
					// num2 runs from 3 down to 0, shifting by 24, 16, 8 and 0, so the output
					// matches decode's byte order.
					for (int num2 = 3; num2 >= 0; num2--)
					{
						byte[] bytes = dest.bytes;
						CharacterBuffer characterBuffer = dest;
						int num3 = characterBuffer.next;
						characterBuffer.next = num3 + 1;
						int num4 = num3;
						int num5 = ch;
						int num6 = 8 * num2;
						bytes[num4] = (byte)(num5 >> num6 & 255);
					}
					return;
				}
			}
			string message = "Leading code invalid";
			throw new global::java.sql.SQLException(message);
		}
	}
}
