/*
 * Adapts OraCharset to the java.nio encoder contract, mirroring the decoder. encodeLoop drains
 * every remaining char of the source, converts the resulting string to bytes in one call, and then
 * either writes all of the bytes or rewinds the source. The two constructors differ only in
 * whether replacement bytes are handed to the base encoder.
 */
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using java.nio;
using java.nio.charset;
using java.sql;

namespace oracle.i18n.text
{
	[Modifiers(Modifiers.Super)]
	internal sealed class OraCharsetEncoder : CharsetEncoder
	{
		[LineNumberTable(new byte[]
		{
			159,
			179,
			109
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal OraCharsetEncoder(OraCharset oraCharset, float averageBytesPerChar, float maxBytesPerChar, byte[] replacement) : base(oraCharset, averageBytesPerChar, maxBytesPerChar, replacement)
		{
		}

		[LineNumberTable(new byte[]
		{
			159,
			186,
			107
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal OraCharsetEncoder(OraCharset oraCharset, float averageBytesPerChar, float maxBytesPerChar) : base(oraCharset, averageBytesPerChar, maxBytesPerChar)
		{
		}

		[LineNumberTable(new byte[]
		{
			0,
			103,
			167,
			163,
			198,
			103,
			232,
			69,
			255,
			35,
			69,
			136,
			198,
			136,
			187,
			136,
			151,
			129,
			136
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override CoderResult encodeLoop(CharBuffer src, ByteBuffer des)
		{
			// Kept so the bulk read can be undone on overflow or failure.
			int position = src.position();
			int num = src.remaining();
			// An empty source finishes at once, without building a string.
			if (num == 0)
			{
				return CoderResult.UNDERFLOW;
			}
			char[] array = new char[num];
			src.get(array);
			byte[] array2;
			try
			{
				// REPLACE for unmappable characters picks the replacing conversion. Otherwise a
				// SQLException from the plain conversion lands in the catch below.
				array2 = ((CodingErrorAction.REPLACE == this.unmappableCharacterAction()) ? ((OraCharset)base.charset()).convertWithReplacement(new string(array, 0, array.Length)) : ((OraCharset)base.charset()).convert(new string(array, 0, array.Length)));
				int num2 = des.remaining();
				// If 6 bytes result and only 4 fit in des, nothing is written and OVERFLOW leaves
				// the chars in place to be read again.
				if (num2 < array2.Length)
				{
					src.position(position);
					CoderResult underflow = CoderResult.OVERFLOW;
					return underflow;
				}
			}
			catch (SQLException)
			{
				src.position(position);
				// Reported as unmappable across all num chars taken from the source.
				CoderResult coderResult = CoderResult.unmappableForLength(num);
				return coderResult;
			}
			try
			{
				des.put(array2);
				CoderResult result = CoderResult.UNDERFLOW;
				return result;
			}
			catch (SQLException)
			{
				src.position(position);
				CoderResult coderResult = CoderResult.unmappableForLength(num);
				return coderResult;
			}
		}

		[HideFromJava]
		static OraCharsetEncoder()
		{
			CharsetEncoder.__n3f1040d18b54b1c2cd1e4b5e();
		}
	}
}
