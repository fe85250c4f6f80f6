/*
 * Converts between Java strings and AL32UTF8 bytes through the OraCharset helpers and creates nio
 * encoders and decoders for this charset. Encoding fills an oversized buffer and then trims it to
 * the bytes actually written. Decoding has a lenient path that returns an empty string on a format
 * error and a strict path that raises an SQLException.
 */
using IKVM.Attributes;
using IKVM.Runtime;
using java.io;
using java.nio.charset;
using java.sql;
using oracle.i18n.text.converter;

namespace oracle.i18n.text
{
	[Modifiers(Modifiers.Super)]
	internal sealed class OraCharsetAL32UTF8 : OraCharset
	{
		public static void dui()
		{
		}

		[LineNumberTable(new byte[] { 159, 179, 104 })]
		internal OraCharsetAL32UTF8(string name, int id)
			: base(name, id)
		{
		}

		[LineNumberTable(new byte[] { 85, 103, 106, 108, 103, 138 })]
		internal override byte[] convertWithReplacement(string value)
		{
			char[] array = value.ToCharArray();
			// The buffer allows three bytes per char, and the helper's returned count trims it: if
			// 2 chars produce 4 bytes, the 6-byte buffer is copied into a 4-byte result.
			byte[] array2 = new byte[array.Length * 3];
			int num = OraCharset.javaCharsToAL32UTF8(array, 0, array.Length, array2, 0);
			byte[] array3 = new byte[num];
			ByteCodeHelper.arraycopy_primitive_1(array2, 0, array3, 0, num);
			return array3;
		}

		public override bool contains(Charset charset)
		{
			return true;
		}

		[LineNumberTable(49)]
		public override CharsetDecoder newDecoder()
		{
			// One char per byte, both on average and at most.
			return new OraCharsetDecoder(this, 1f, 1f);
		}

		[LineNumberTable(55)]
		public override CharsetEncoder newEncoder()
		{
			// One byte per char on average and up to four.
			return new OraCharsetEncoder(this, 1f, 4f);
		}

		[LineNumberTable(new byte[] { 23, 104, 239, 69, 151, 193 })]
		internal override string toStringWithReplacement(byte[] bytes, int offset, int length)
		{
			while (true)
			{
				try
				{
					// Sized to the whole input array rather than to length, giving one char per
					// byte from any offset; num then cuts the string down to the chars actually
					// decoded.
					char[] array = new char[bytes.Length];
					int num = OraCharset.AL32UTF8ToJavaChar(bytes, offset, length, array, OraCharset.CharacterConverterBehavior.REPLACEMENT);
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
		[LineNumberTable(new byte[] { 60, 104, 239, 69, 151, 129 })]
		internal override string toString(byte[] bytes, int offset, int length)
		{
			while (true)
			{
				try
				{
					char[] array = new char[bytes.Length];
					int num = OraCharset.AL32UTF8ToJavaChar(bytes, offset, length, array, OraCharset.CharacterConverterBehavior.REPORT_ERROR);
					return new string(array, 0, num);
				}
				catch (UTFDataFormatException)
				{
				}
				break;
			}
			// In strict mode the same format error becomes an SQLException with message 17037.
			string oRAMessage = GDKMessage.getORAMessage(17037);
			throw new SQLException(oRAMessage);
		}

		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(156)]
		internal override byte[] convert(string value)
		{
			// There is no separate strict encoding; convert shares the replacement path.
			return convertWithReplacement(value);
		}

		[HideFromJava]
		static OraCharsetAL32UTF8()
		{
			OraCharset.dud();
		}
	}
}
