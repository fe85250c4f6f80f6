/*
 * Does the same work as the big-endian two-byte set, but with the low byte first in every unit.
 * This holds when encoding and decoding single values and when whole strings go through its byte
 * helpers. Bytes from a set whose rep equals this one's are reused or copied as they are; anything
 * else is decoded to a string by the source set and encoded again.
 */
using java.lang;
using java.sql;

namespace oracle.sql
{
	internal sealed class CharacterSetAL16UTF16LE : CharacterSet, CharacterRepConstants
	{
		internal CharacterSetAL16UTF16LE(int id) : base(id)
		{
			// Rep 5 marks little-endian bytes, which convert passes through without re-encoding.
			this.rep = 5;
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
				// The char count is capped by half of length and by half of what the array holds
				// past offset: with 10 bytes, offset 4 and length 20, min(3, 10) gives 3 slots.
				char[] chars = new char[Math.min((int)((uint)(bytes.Length - offset) >> 1), (int)((uint)length >> 1))];
				int count = convertAL16UTF16LEBytesToJavaChars(bytes, offset, chars, 0, length, true);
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
				char[] chars = new char[Math.min((int)((uint)(bytes.Length - offset) >> 1), (int)((uint)length >> 1))];
				int count = convertAL16UTF16LEBytesToJavaChars(bytes, offset, chars, 0, length, false);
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
			return stringToAL16UTF16LEBytes(str);
		}

		public override byte[] convertWithReplacement(string str)
		{
			return stringToAL16UTF16LEBytes(str);
		}

		public override byte[] convert(CharacterSet other, byte[] bytes, int offset, int length)
		{
			byte[] result;
			if (other.rep == 5)
			{
				result = useOrCopy(bytes, offset, length);
			}
			else
			{
				string str = other.toString(bytes, offset, length);
				result = stringToAL16UTF16LEBytes(str);
			}
			return result;
		}

		internal override int decode(CharacterWalker walker)
		{
			byte[] bytes = walker.bytes;
			int next = walker.next;
			int end = walker.end;
			// Needs two bytes left before end, with the same > test as the big-endian set.
			if (next + 2 > end)
			{
				failUTFConversion();
			}
			// The first byte read is the low half of the result, in the same order encode
			// writes it below.
			int low = (sbyte)bytes[next++];
			int high = (sbyte)bytes[next++];
			// Bytes 0xAC then 0x20 give low 0xAC and high 0x2000, so the result is 0x20AC.
			int result = (high << 8 & 65280) | (low & 255);
			walker.next = next;
			return result;
		}

		internal override void encode(CharacterBuffer buffer, int value)
		{
			if (value > 65535)
			{
				failUTFConversion();
			}
			else
			{
				need(buffer, 2);
				// 0x20AC is written as 0xAC then 0x20.
				buffer.bytes[buffer.next++] = (byte)(value & 255);
				buffer.bytes[buffer.next++] = (byte)(value >> 8 & 255);
			}
		}
	}
}
