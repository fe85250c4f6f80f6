/*
 * Converts between strings and UTF-8 bytes, and steps through UTF-8 one character at a time.
 * Decode takes the lead byte's top four bits into a length table to learn how many bytes to hand
 * to the shared byte-to-char helper. A sequence yielding two chars comes back packed as first char
 * << 16 | second char, and encode splits such a packed value back into two chars before writing.
 */
using java.lang;
using java.sql;

namespace oracle.sql
{
	internal sealed class CharacterSetAL32UTF8 : CharacterSet, CharacterRepConstants
	{
		/// <summary>
		/// Byte count for each top nibble of a lead byte; 0 marks nibbles that cannot start a
		/// character, and decode rejects those.
		/// </summary>
		private static int[] m_byteLen;

		private static int getUTFByteLength(byte leadByte)
		{
			int value = (sbyte)leadByte;
			// Lead byte 0xE2 casts to -30, -30 >> 4 is -2, and & 15 gives 14, so the entry is 3.
			return CharacterSetAL32UTF8.m_byteLen[value >> 4 & 15];
		}

		internal CharacterSetAL32UTF8(int id) : base(id)
		{
			this.rep = 6;
		}

		public override bool isLossyFrom(CharacterSet other)
		{
			return !other.isUnicode();
		}

		public override bool isConvertibleFrom(CharacterSet other)
		{
			return other.rep <= 1024;
		}

		public override bool isUnicode()
		{
			return true;
		}

		public override string toStringWithReplacement(byte[] bytes, int offset, int length)
		{
			try
			{
				// Sized by the whole array; no UTF-8 sequence yields more chars than it has bytes,
				// so this covers any length that fits in it.
				char[] chars = new char[bytes.Length];
				int[] lengthHolder = new int[]
				{
					length
				};
				int count = convertAL32UTF8BytesToJavaChars(bytes, offset, chars, 0, lengthHolder, true);
				return String.newhelper(chars, 0, count);
			}
			catch (SQLException)
			{
				return "";
			}
		}

		public override string toString(byte[] bytes, int offset, int length)
		{
			try
			{
				char[] chars = new char[bytes.Length];
				int[] lengthHolder = new int[]
				{
					length
				};
				int count = convertAL32UTF8BytesToJavaChars(bytes, offset, chars, 0, lengthHolder, false);
				return String.newhelper(chars, 0, count);
			}
			catch (SQLException)
			{
				failUTFConversion();
				return "";
			}
		}

		public override byte[] convertWithReplacement(string str)
		{
			return stringToAL32UTF8(str);
		}

		public override byte[] convert(string str)
		{
			return stringToAL32UTF8(str);
		}

		public override byte[] convert(CharacterSet other, byte[] bytes, int offset, int length)
		{
			byte[] result;
			if (other.rep == 6)
			{
				result = useOrCopy(bytes, offset, length);
			}
			else
			{
				string str = other.toString(bytes, offset, length);
				result = stringToAL32UTF8(str);
			}
			return result;
		}

		internal override int decode(CharacterWalker walker)
		{
			byte[] bytes = walker.bytes;
			int next = walker.next;
			int end = walker.end;
			if (next >= end)
			{
				failUTFConversion();
			}
			int leadByte = (sbyte)bytes[next];
			int byteLength = CharacterSetAL32UTF8.getUTFByteLength((byte)leadByte);
			// With next at 5 and a 3-byte lead, end must exceed 7 so that the bytes at 5, 6 and 7
			// exist.
			if (byteLength == 0 || next + (byteLength - 1) >= end)
			{
				failUTFConversion();
			}
			char[] chars;
			int count;
			try
			{
				// Two slots hold the most one sequence can produce; a 4-byte sequence gives a
				// pair.
				chars = new char[2];
				int[] lengthHolder = new int[]
				{
					byteLength
				};
				count = convertAL32UTF8BytesToJavaChars(bytes, next, chars, 0, lengthHolder, false);
				walker.next += byteLength;
			}
			catch (SQLException)
			{
				failUTFConversion();
				return 0;
			}
			if (count == 1)
			{
				return chars[0];
			}
			return (int)chars[0] << 16 | (int)chars[1];
		}

		internal override void encode(CharacterBuffer buffer, int value)
		{
			char[] chars;
			int written;
			// Bits above 16 mean a packed pair from decode, which needs up to 4 bytes; a single
			// char needs up to 3.
			if ((value & -65536) != 0)
			{
				need(buffer, 4);
				chars = new char[]
				{
					(char)(value >> 16),
					(char)value
				};
				written = convertJavaCharsToAL32UTF8Bytes(chars, 0, buffer.bytes, buffer.next, 2);
			}
			else
			{
				need(buffer, 3);
				chars = new char[]
				{
					(char)value
				};
				written = convertJavaCharsToAL32UTF8Bytes(chars, 0, buffer.bytes, buffer.next, 1);
			}
			buffer.next += written;
		}

		public override int encodedByteLength(string str)
		{
			return string32UTF8Length(str);
		}

		public override int encodedByteLength(char[] chars)
		{
			return charArray32UTF8Length(chars);
		}

		static CharacterSetAL32UTF8()
		{
			m_byteLen = new int[]
			{
				1,
				1,
				1,
				1,
				1,
				1,
				1,
				1,
				0,
				0,
				0,
				0,
				2,
				2,
				3,
				4
			};
		}
	}
}
