/*
 * Adapts OraCharset to the java.nio decoder contract. decodeLoop takes every remaining byte of the
 * source in one pass, converts them through the charset and writes either the whole string or
 * nothing. Whenever no output is written, the source position is restored, so the caller can retry
 * with the same input.
 */
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using java.nio;
using java.nio.charset;
using java.sql;

namespace oracle.i18n.text
{
	[Modifiers(Modifiers.Super)]
	internal sealed class OraCharsetDecoder : CharsetDecoder
	{
		[LineNumberTable(new byte[]
		{
			159,
			179,
			107
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal OraCharsetDecoder(OraCharset oraCharset, float averageCharsPerByte, float maxCharsPerByte) : base(oraCharset, averageCharsPerByte, maxCharsPerByte)
		{
		}

		[LineNumberTable(new byte[]
		{
			159,
			184,
			103,
			167,
			131,
			198,
			103,
			200,
			103,
			223,
			25,
			168,
			170,
			104,
			219,
			243,
			70,
			226,
			60,
			129,
			104,
			135
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override CoderResult decodeLoop(ByteBuffer src, CharBuffer des)
		{
			// Saved so that each early exit can rewind the source to where this call started.
			int position = src.position();
			int num = src.remaining();
			if (num == 0)
			{
				return CoderResult.UNDERFLOW;
			}
			byte[] array = new byte[num];
			src.get(array);
			string str;
			try
			{
				this.malformedInputAction();
				// A REPLACE action for unmappable characters selects the charset's replacing
				// conversion. Any other action uses the plain conversion, and a SQLException from
				// it is caught below.
				str = ((CodingErrorAction.REPLACE == this.unmappableCharacterAction()) ? ((OraCharset)base.charset()).toStringWithReplacement(array, 0, array.Length) : ((OraCharset)base.charset()).toString(array, 0, array.Length));
				int num2 = des.remaining();
				// Output is all or nothing: if 10 bytes decode to 8 chars and des has 5 chars
				// left, the source is rewound and OVERFLOW asks for more room.
				if (num2 < str.Length)
				{
					src.position(position);
					CoderResult underflow = CoderResult.OVERFLOW;
					return underflow;
				}
			}
			catch (SQLException)
			{
				src.position(position);
				// The failure is reported over all num bytes read, not over a single character.
				CoderResult coderResult = CoderResult.unmappableForLength(num);
				return coderResult;
			}
			try
			{
				des.put(str);
			}
			catch (SQLException)
			{
				src.position(position);
				CoderResult coderResult = CoderResult.unmappableForLength(num);
				return coderResult;
			}
			CoderResult result = CoderResult.UNDERFLOW;
			return result;
		}

		[HideFromJava]
		static OraCharsetDecoder()
		{
			CharsetDecoder.__n3f1040d18b54b1c2cd1e4b5e();
		}
	}
}
