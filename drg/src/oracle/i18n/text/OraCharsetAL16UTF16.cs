/*
 * Converts between Java strings and AL16UTF16 bytes using the shared OraCharset helpers, with
 * buffers sized at two bytes per char, and creates nio encoders and decoders for this charset.
 * Encoding always goes through convertWithReplacement, which convert also uses. Decoding has two
 * paths: a lenient one that returns an empty string on a format error, and a strict one that
 * raises an SQLException.
 */
using System;
using IKVM.Attributes;
using IKVM.Runtime;
using java.io;
using java.nio.charset;
using java.sql;
using oracle.i18n.text.converter;

namespace oracle.i18n.text
{
	[Modifiers(Modifiers.Super)]
	internal sealed class OraCharsetAL16UTF16 : OraCharset
	{
		/// <summary>
		/// Replacement bytes handed to each encoder that newEncoder creates; there are two of them,
		/// matching the fixed width of one char.
		/// </summary>
		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static byte[] REPLACEMENT_CHAR_IN_BYTES = new byte[2]
		{
			byte.MaxValue,
			253
		};

		public static void dug()
		{
		}

		[LineNumberTable(new byte[] { 159, 179, 104 })]
		internal OraCharsetAL16UTF16(string name, int id)
			: base(name, id)
		{
		}

		[LineNumberTable(new byte[] { 50, 103, 106, 138 })]
		internal override byte[] convertWithReplacement(string value)
		{
			char[] array = value.ToCharArray();
			// Every char takes two bytes and the helper is given the full char count, so the array
			// is filled and returned without trimming: "ab" gives a 4-byte result.
			byte[] array2 = new byte[array.Length << 1];
			OraCharset.javaCharsToAL16UTF16Bytes(array, array.Length, array2);
			return array2;
		}

		public override bool contains(Charset charset)
		{
			return true;
		}

		[LineNumberTable(47)]
		public override CharsetDecoder newDecoder()
		{
			// Average 0.5 and maximum 1 char per byte, the inverse of two bytes per char.
			return new OraCharsetDecoder(this, 0.5f, 1f);
		}

		[LineNumberTable(52)]
		public override CharsetEncoder newEncoder()
		{
			OraCharsetEncoder.dup();
			// Two bytes per char both on average and at most, with the two-byte replacement above.
			return new OraCharsetEncoder(this, 2f, 2f, REPLACEMENT_CHAR_IN_BYTES);
		}

		[LineNumberTable(new byte[] { 10, 116, 239, 69, 151, 161 })]
		internal override string toStringWithReplacement(byte[] bytes, int offset, int length)
		{
			while (true)
			{
				try
				{
					// Capacity is the smaller of the bytes remaining after offset and the
					// requested length, halved: 10 bytes, offset 2 and length 6 give min(4, 3) = 3
					// chars.
					char[] array = new char[Math.Min((int)((uint)(bytes.Length - offset) >> 1), (int)((uint)length >> 1))];
					int num = OraCharset.AL16UTF16BytesToJavaChars(bytes, offset, length, array, OraCharset.CharacterConverterBehavior.REPLACEMENT);
					return new string(array, 0, num);
				}
				catch (UTFDataFormatException)
				{
				}
				break;
			}
			// In lenient mode a UTFDataFormatException from the helper becomes an empty string.
			return "";
		}

		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[] { 33, 116, 239, 69, 151, 129 })]
		internal override string toString(byte[] bytes, int offset, int length)
		{
			while (true)
			{
				try
				{
					char[] array = new char[Math.Min((int)((uint)(bytes.Length - offset) >> 1), (int)((uint)length >> 1))];
					int num = OraCharset.AL16UTF16BytesToJavaChars(bytes, offset, length, array, OraCharset.CharacterConverterBehavior.REPORT_ERROR);
					return new string(array, 0, num);
				}
				catch (UTFDataFormatException)
				{
				}
				break;
			}
			// In strict mode the same format error becomes an SQLException carrying message 17037.
			string oRAMessage = GDKMessage.getORAMessage(17037);
			throw new SQLException(oRAMessage);
		}

		[LineNumberTable(110)]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override byte[] convert(string value)
		{
			return convertWithReplacement(value);
		}

		[LineNumberTable(34)]
		static OraCharsetAL16UTF16()
		{
			OraCharset.dud();
		}
	}
}
