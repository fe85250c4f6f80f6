/*
 * Converts between Java strings and UTF bytes through the OraCharset helpers and creates nio
 * encoders and decoders for this charset. Encoding writes into a buffer of three bytes per char
 * and then trims it to the helper's count. Decoding returns an empty string on a format error in
 * lenient mode and throws an SQLException in strict mode.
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
	internal sealed class OraCharsetUTF : OraCharset
	{
		public static void duh()
		{
		}

		[LineNumberTable(new byte[] { 159, 178, 104 })]
		internal OraCharsetUTF(string name, int id)
			: base(name, id)
		{
		}

		[LineNumberTable(new byte[] { 81, 103, 106, 108, 103, 138 })]
		internal override byte[] convertWithReplacement(string value)
		{
			char[] array = value.ToCharArray();
			// Three bytes per char bounds the output; a returned count of 5 for 3 chars, for
			// example, trims the 9-byte buffer to a 5-byte result.
			byte[] array2 = new byte[array.Length * 3];
			int num = OraCharset.javaCharsToUTF(array, 0, array.Length, array2, 0);
			byte[] array3 = new byte[num];
			ByteCodeHelper.arraycopy_primitive_1(array2, 0, array3, 0, num);
			return array3;
		}

		public override bool contains(Charset charset)
		{
			return true;
		}

		[LineNumberTable(48)]
		public override CharsetDecoder newDecoder()
		{
			// One char per byte, both on average and at most.
			return new OraCharsetDecoder(this, 1f, 1f);
		}

		[LineNumberTable(54)]
		public override CharsetEncoder newEncoder()
		{
			// One byte per char on average and up to three, the same bound convertWithReplacement
			// uses for its buffer.
			return new OraCharsetEncoder(this, 1f, 3f);
		}

		[LineNumberTable(new byte[] { 22, 104, 239, 69, 151, 161 })]
		internal override string toStringWithReplacement(byte[] bytes, int offset, int length)
		{
			while (true)
			{
				try
				{
					// The whole input length is used as capacity, so there is room for one char
					// per byte wherever offset starts; num limits the string to the chars decoded.
					char[] array = new char[bytes.Length];
					int num = OraCharset.UTFToJavaChar(bytes, offset, length, array, OraCharset.CharacterConverterBehavior.REPLACEMENT);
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
		[LineNumberTable(new byte[] { 56, 104, 239, 69, 151, 129 })]
		internal override string toString(byte[] bytes, int offset, int length)
		{
			while (true)
			{
				try
				{
					char[] array = new char[bytes.Length];
					int num = OraCharset.UTFToJavaChar(bytes, offset, length, array, OraCharset.CharacterConverterBehavior.REPORT_ERROR);
					return new string(array, 0, num);
				}
				catch (UTFDataFormatException)
				{
				}
				break;
			}
			// In strict mode the format error becomes an SQLException with message 17037.
			string oRAMessage = GDKMessage.getORAMessage(17037);
			throw new SQLException(oRAMessage);
		}

		[LineNumberTable(152)]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override byte[] convert(string value)
		{
			// Encoding has only the replacement path, which convert shares.
			return convertWithReplacement(value);
		}

		[HideFromJava]
		static OraCharsetUTF()
		{
			OraCharset.dud();
		}
	}
}
