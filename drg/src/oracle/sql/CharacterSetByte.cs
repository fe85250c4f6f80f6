/*
 * Handles a character set where each char maps straight to one byte. Outgoing strings become bytes
 * through charsToBytes, which writes chars up to 0xFF as they are and gives larger ones the
 * replacement byte, or fails when that byte is zero. Incoming bytes are read as ASCII, and the
 * walker and buffer methods move one byte per character.
 */
using java.io;
using java.lang;
using java.sql;

namespace oracle.sql
{
	internal sealed class CharacterSetByte : CharacterSet, CharacterRepConstants
	{
		private string toString(byte[] bytes, int offset, int length, char replacement)
		{
			try
			{
				return String.newhelper(bytes, offset, length, "ASCII");
			}
			catch (UnsupportedEncodingException)
			{
				throw new SQLException("ascii not supported");
			}
		}

		internal static byte[] charsToBytes(char[] chars, byte replacement)
		{
			int replacementValue = (sbyte)replacement;
			byte[] array = new byte[chars.Length];
			for (int i = 0; i < chars.Length; i++)
			{
				// 'é' (0xE9) passes through as byte 0xE9, while '€' (0x20AC) becomes 63 in
				// convertWithReplacement and calls failCharacterConversion in convert, which
				// passes 0.
				if (chars[i] > '\u00ff')
				{
					array[i] = (byte)replacementValue;
					if (replacementValue == 0)
					{
						failCharacterConversion(CharacterSet.make(31));
					}
				}
				else
				{
					array[i] = (byte)chars[i];
				}
			}
			return array;
		}

		internal CharacterSetByte(int id) : base(id)
		{
			this.rep = 1;
		}

		public override bool isLossyFrom(CharacterSet other)
		{
			// Only another rep-1 set maps onto these bytes one to one; every other rep counts as
			// lossy.
			return other.rep != 1;
		}

		public override bool isConvertibleFrom(CharacterSet other)
		{
			return other.rep <= 1024;
		}

		public override string toStringWithReplacement(byte[] bytes, int offset, int length)
		{
			try
			{
				return toString(bytes, offset, length, '?');
			}
			catch (SQLException)
			{
				throw new Error("CharacterSetByte.toString");
			}
		}

		public override string toString(byte[] bytes, int offset, int length)
		{
			return toString(bytes, offset, length, '\0');
		}

		public override byte[] convert(string str)
		{
			int length = str.Length;
			char[] chars = new char[str.Length];
			str.CopyTo(0, chars, 0, length);
			return charsToBytes(chars, 0);
		}

		public override byte[] convertWithReplacement(string str)
		{
			int length = str.Length;
			char[] chars = new char[str.Length];
			str.CopyTo(0, chars, 0, length);
			try
			{
				return charsToBytes(chars, 63);
			}
			catch (SQLException)
			{
				return new byte[0];
			}
		}

		public override byte[] convert(CharacterSet other, byte[] bytes, int offset, int length)
		{
			byte[] result;
			if (other.rep == 1)
			{
				result = useOrCopy(bytes, offset, length);
			}
			else if (other.rep == 2)
			{
				// Rep 2 bytes are decoded here by UTFToJavaChar instead of by the source set's
				// toString.
				char[] chars = UTFToJavaChar(bytes, offset, length);
				result = charsToBytes(chars, 0);
			}
			else
			{
				string str = other.toString(bytes, offset, length);
				char[] chars = str.ToCharArray();
				result = charsToBytes(chars, 0);
			}
			return result;
		}

		internal override int decode(CharacterWalker walker)
		{
			byte[] bytes = walker.bytes;
			int next = walker.next;
			walker.next = next + 1;
			// The C# byte is unsigned, so 0xE9 returns 233 and never a negative value.
			return bytes[next];
		}

		internal override void encode(CharacterBuffer buffer, int value)
		{
			need(buffer, 1);
			// Values of 256 and up write no byte and leave next unchanged.
			if (value < 256)
			{
				buffer.bytes[buffer.next] = (byte)value;
				buffer.next = buffer.next + 1;
			}
		}
	}
}
