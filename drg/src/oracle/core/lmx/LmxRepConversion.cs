/*
 * Converts binary values to uppercase ASCII hex digit bytes, one digit per four-bit nibble, and
 * back again, and prints those digits to standard output. Every encoding and printing path goes
 * through nibbleToHex, and nibbles2bArray decodes with asciiHexToNibble. Digits are always written
 * high nibble first, so decoding the output of bArray2nibbles gives back the original bytes.
 */
using JavaSystem = java.lang.System;
using Object = java.lang.Object;
using String = java.lang.String;
using StringBuffer = java.lang.StringBuffer;

namespace oracle.core.lmx
{
	public class LmxRepConversion : Object
	{
		/// <summary>
		/// Only the low four bits are used: 0-9 map to '0'-'9' (48-57) and 10-15 map to 'A'-'F'
		/// (65-70), so 11 gives 'B'.
		/// </summary>
		public static byte nibbleToHex(byte b)
		{
			int num = (int)((sbyte)b);
			num = (int)((sbyte)(num & 15));
			return (byte)((num < 10) ? (num + 48) : (num - 10 + 65));
		}

		/// <summary>
		/// Accepts either case, so 'c' (99) and 'C' (67) both give 12; a byte that is not a hex
		/// digit is returned unchanged.
		/// </summary>
		public static byte asciiHexToNibble(byte b)
		{
			int num = (int)((sbyte)b);
			sbyte b2;
			if (num >= 97 && num <= 102)
			{
				b2 = (sbyte)(num - 97 + 10);
			}
			else if (num >= 65 && num <= 70)
			{
				b2 = (sbyte)(num - 65 + 10);
			}
			else if (num >= 48 && num <= 57)
			{
				b2 = (sbyte)(num - 48);
			}
			else
			{
				b2 = (sbyte)num;
			}
			return (byte)b2;
		}

		/// <summary>
		/// Always yields 16 digits, filled from the last slot backward so the lowest nibble ends up
		/// last; 255L gives "00000000000000FF", and negatives appear in two's complement, so -1L
		/// gives sixteen 'F's.
		/// </summary>
		public static byte[] toHex(long l)
		{
			int num = 16;
			byte[] array = new byte[num];
			num--;
			while (num >= 0)
			{
				array[num] = (byte)((int)LmxRepConversion.nibbleToHex((byte)((int)(l & 15L))));
				l >>= 4;
				num--;
			}
			return array;
		}

		/// <summary>
		/// Uses the same scheme as the long overload with eight digits; 0x1A gives "0000001A".
		/// </summary>
		public static byte[] toHex(int i)
		{
			int num = 8;
			byte[] array = new byte[num];
			num--;
			while (num >= 0)
			{
				array[num] = (byte)((int)LmxRepConversion.nibbleToHex((byte)(i & 15)));
				i >>= 4;
				num--;
			}
			return array;
		}

		/// <summary>
		/// Four digits; each step reads only the low nibble, so -1 gives "FFFF".
		/// </summary>
		public static byte[] toHex(short s)
		{
			int num = (int)s;
			int num2 = 4;
			byte[] array = new byte[num2];
			num2--;
			while (num2 >= 0)
			{
				array[num2] = (byte)((int)LmxRepConversion.nibbleToHex((byte)(num & 15)));
				num = (int)((short)(num >> 4));
				num2--;
			}
			return array;
		}

		public LmxRepConversion()
		{
		}

		public static void printInHex(byte b)
		{
			int num = (int)((sbyte)b);
			JavaSystem.@out.print((char)((int)LmxRepConversion.nibbleToHex((byte)((num & 240) >> 4))));
			JavaSystem.@out.print((char)((int)LmxRepConversion.nibbleToHex((byte)(num & 15))));
		}

		/// <summary>
		/// Writes two digits per input byte, high nibble first, so barr2 must be at least twice as
		/// long as barr1.
		/// </summary>
		public static void bArray2nibbles(byte[] barr1, byte[] barr2)
		{
			for (int i = 0; i < barr1.Length; i++)
			{
				barr2[i * 2] = (byte)((int)LmxRepConversion.nibbleToHex((byte)(((int)barr1[i] & 240) >> 4)));
				barr2[i * 2 + 1] = (byte)((int)LmxRepConversion.nibbleToHex((byte)((int)barr1[i] & 15)));
			}
		}

		/// <summary>
		/// Produces the same digits as bArray2nibbles but as a string; {0x0A, 0xFF} gives "0AFF",
		/// and an empty array gives "".
		/// </summary>
		public static string bArray2String(byte[] barr)
		{
			StringBuffer stringBuffer = new StringBuffer(barr.Length * 2);
			for (int i = 0; i < barr.Length; i++)
			{
				stringBuffer.append((char)((int)LmxRepConversion.nibbleToHex((byte)(((int)barr[i] & 240) >> 4))));
				stringBuffer.append((char)((int)LmxRepConversion.nibbleToHex((byte)((int)barr[i] & 15))));
			}
			return stringBuffer.toString();
		}

		/// <summary>
		/// Combines each pair of digits as high then low, so "0AFF" gives {0x0A, 0xFF}; with an odd
		/// length the last digit is dropped.
		/// </summary>
		public static byte[] nibbles2bArray(byte[] barr)
		{
			byte[] array = new byte[barr.Length / 2];
			for (int i = 0; i < array.Length; i++)
			{
				array[i] = (byte)((int)((sbyte)(LmxRepConversion.asciiHexToNibble(barr[i * 2]) << 4)));
				byte[] array2 = array;
				int num = i;
				array2[num] |= LmxRepConversion.asciiHexToNibble(barr[i * 2 + 1]);
			}
			return array;
		}

		/// <summary>
		/// Prints the fixed-width digits with no line break.
		/// </summary>
		public static void printInHex(long l)
		{
			byte[] array = LmxRepConversion.toHex(l);
			JavaSystem.@out.print(String.newhelper(array, 0));
		}

		public static void printInHex(int i)
		{
			byte[] array = LmxRepConversion.toHex(i);
			JavaSystem.@out.print(String.newhelper(array, 0));
		}

		public static void printInHex(short s)
		{
			int num = (int)s;
			byte[] array = LmxRepConversion.toHex((short)num);
			JavaSystem.@out.print(String.newhelper(array, 0));
		}
	}
}
