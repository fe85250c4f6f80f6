/*
 * Encodes and decodes big-endian two-byte units: each Unicode value becomes a high byte then a low
 * byte, and whole byte runs become strings through a shared conversion helper. Bytes from another
 * set are reused when its rep matches this one's; otherwise that set's own decoder makes a string,
 * which is then encoded again.
 */
using java.lang;
using java.sql;

namespace oracle.sql
{
	internal sealed class CharacterSetAL16UTF16 : CharacterSet, CharacterRepConstants
	{
		internal CharacterSetAL16UTF16(int id) : base(id)
		{
			// Rep 4 is the tag that convert compares against to spot bytes already in this
			// encoding.
			this.rep = 4;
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
				// The unsigned shift halves length into a char count, so 7 bytes give 3 slots and
				// an odd last byte gets none.
				char[] chars = new char[(int)((uint)length >> 1)];
				int count = convertAL16UTF16BytesToJavaChars(bytes, offset, chars, 0, length, true);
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
				char[] chars = new char[(int)((uint)length >> 1)];
				int count = convertAL16UTF16BytesToJavaChars(bytes, offset, chars, 0, length, false);
				return String.newhelper(chars, 0, count);
			}
			catch (SQLException)
			{
				failUTFConversion();
				return "";
			}
		}

		public override byte[] convert(string str)
		{
			return stringToAL16UTF16Bytes(str);
		}

		public override byte[] convertWithReplacement(string str)
		{
			return stringToAL16UTF16Bytes(str);
		}

		public override byte[] convert(CharacterSet other, byte[] bytes, int offset, int length)
		{
			byte[] result;
			if (other.rep == 4)
			{
				result = useOrCopy(bytes, offset, length);
			}
			else
			{
				string str = other.toString(bytes, offset, length);
				result = stringToAL16UTF16Bytes(str);
			}
			return result;
		}

		internal override int decode(CharacterWalker walker)
		{
			byte[] bytes = walker.bytes;
			int next = walker.next;
			int end = walker.end;
			// Checks for two bytes left before reading; the test is >, so the final pair before
			// end still decodes.
			if (next + 2 > end)
			{
				failUTFConversion();
			}
			int high = (sbyte)bytes[next++];
			int low = (sbyte)bytes[next++];
			// The masks drop the sign spread from the sbyte casts: bytes 0xD8 and 0x3D give 0xD800
			// | 0x3D, which is 0xD83D.
			int result = (high << 8 & 65280) | (low & 255);
			walker.next = next;
			return result;
		}

		internal override void encode(CharacterBuffer buffer, int value)
		{
			// Only values up to 0xFFFF fit in one two-byte unit.
			if (value > 65535)
			{
				failUTFConversion();
			}
			else
			{
				need(buffer, 2);
				// 0x20AC is written as 0x20 then 0xAC.
				buffer.bytes[buffer.next++] = (byte)(value >> 8 & 255);
				buffer.bytes[buffer.next++] = (byte)(value & 255);
			}
		}
	}
}
