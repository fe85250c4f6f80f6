/*
 * Converts between Java strings and a fixed two-bytes-per-char little-endian byte form for the
 * OraCharset framework. Encoding hands the whole char array to the shared
 * OraCharset.javaCharsToAL16UTF16LEBytes helper. Decoding in toString and toStringWithReplacement
 * goes through OraCharset.AL16UTF16LEBytesToJavaChars, and the two differ only in converter
 * behavior and in how a UTFDataFormatException surfaces. newDecoder and newEncoder build java.nio
 * coders whose per-char ratios match this fixed width.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using java.nio.charset;
using oracle.i18n.text.converter;

namespace oracle.i18n.text
{
	[Modifiers(Modifiers.Super)]
	internal sealed class OraCharsetAL16UTF16LE : OraCharset
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		[SpecialName]
		public static void duk()
		{
		}

		/// <summary>
		/// Two-byte sequence assigned in the static constructor and passed to every encoder from
		/// newEncoder as its replacement bytes; it is static final, so it is shared by all
		/// encoders.
		/// </summary>
		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static byte[] REPLACEMENT_CHAR_IN_BYTES;

		[LineNumberTable(new byte[]
		{
			159, 177, 104
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal OraCharsetAL16UTF16LE(string charsetName, int charsetId) : base(charsetName, charsetId)
		{
		}

		[LineNumberTable(new byte[]
		{
			51, 103, 106, 138
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override byte[] convertWithReplacement(string text)
		{
			char[] chars = text.ToCharArray();
			// Exactly two bytes per char, and a surrogate pair counts as two chars, so the buffer
			// never needs trimming.
			byte[] array = new byte[chars.Length * 2];
			OraCharset.javaCharsToAL16UTF16LEBytes(chars, chars.Length, array);
			return array;
		}

		public override bool contains(Charset charset)
		{
			// Reports any charset passed in as contained.
			return true;
		}

		[LineNumberTable(47)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override CharsetDecoder newDecoder()
		{
			// 0.5 average and 1 maximum chars per byte follow from the two-byte width.
			return new OraCharsetDecoder(this, 0.5f, 1f);
		}

		[LineNumberTable(53)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override CharsetEncoder newEncoder()
		{
			OraCharsetEncoder.dup();
			return new OraCharsetEncoder(this, 2f, 2f, OraCharsetAL16UTF16LE.REPLACEMENT_CHAR_IN_BYTES);
		}

		[LineNumberTable(new byte[]
		{
			11, 116, 239, 69, 151, 161
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override string toStringWithReplacement(byte[] bytes, int offset, int length)
		{
			string result;
			try
			{
				// Allows only whole byte pairs within both the requested length and the bytes left
				// after offset; e.g. length 5 with 10 bytes from offset 0 gives min(5, 2) = 2
				// chars, and the string keeps only the count the helper returns.
				char[] array = new char[System.Math.Min((int)((uint)(bytes.Length - offset) >> 1), (int)((uint)length >> 1))];
				int num = OraCharset.AL16UTF16LEBytesToJavaChars(bytes, offset, length, array, OraCharset.CharacterConverterBehavior.REPLACEMENT);
				result = new string(array, 0, num);
			}
			catch (java.io.UTFDataFormatException)
			{
				// Replacement mode turns a decoding failure into an empty string rather than a
				// partial result.
				return "";
			}
			return result;
		}

		[LineNumberTable(new byte[]
		{
			34, 116, 239, 69, 151, 129
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal override string toString(byte[] bytes, int offset, int length)
		{
			string result;
			try
			{
				char[] array = new char[System.Math.Min((int)((uint)(bytes.Length - offset) >> 1), (int)((uint)length >> 1))];
				int num = OraCharset.AL16UTF16LEBytesToJavaChars(bytes, offset, length, array, OraCharset.CharacterConverterBehavior.REPORT_ERROR);
				result = new string(array, 0, num);
			}
			catch (java.io.UTFDataFormatException)
			{
				// Strict mode turns the failure into an SQLException carrying the message for code
				// 17037.
				string oRAMessage = GDKMessage.getORAMessage(17037);
				throw new java.sql.SQLException(oRAMessage);
			}
			return result;
		}

		[LineNumberTable(111)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override byte[] convert(string text)
		{
			// There is no strict encode path; encoding always takes the replacing version.
			return convertWithReplacement(text);
		}

		[LineNumberTable(32)]
		static OraCharsetAL16UTF16LE()
		{
			OraCharset.dud();
			OraCharsetAL16UTF16LE.REPLACEMENT_CHAR_IN_BYTES = new byte[]
			{
				253,
				255
			};
		}
	}
}
