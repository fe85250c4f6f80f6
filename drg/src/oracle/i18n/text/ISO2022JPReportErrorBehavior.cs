/*
 * Supplies the ISO-2022-JP converter behavior that turns a conversion failure into an exception,
 * so the caller stops at bad input instead of passing over it.
 */
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using java.nio.charset;

namespace oracle.i18n.text
{
	[InnerClass(null, Modifiers.Static)]
	[Modifiers(Modifiers.Super)]
	[SourceFile("OraCharsetISO2022JP.java")]
	internal sealed class ISO2022JPReportErrorBehavior : OraCharsetISO2022JP.CharacterConverterBehavior
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.nio.charset.MalformedInputException"
		})]
		[LineNumberTable((ushort)543)]
		internal ISO2022JPReportErrorBehavior()
		{
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.nio.charset.MalformedInputException"
		})]
		[LineNumberTable((ushort)546)]
		public override void onFailConversion(int length)
		{
			// The length passed in becomes the exception's input length, which tells the caller
			// how many units were malformed.
			throw new MalformedInputException(length);
		}
	}
}
