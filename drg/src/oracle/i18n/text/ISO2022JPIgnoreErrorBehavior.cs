/*
 * Supplies the ISO-2022-JP converter behavior whose failure hook, onFailConversion, has an empty
 * body, so a failed conversion of any length raises nothing and processing goes on.
 */
using System.Runtime.CompilerServices;
using IKVM.Attributes;

namespace oracle.i18n.text
{
	[InnerClass(null, Modifiers.Static)]
	[Modifiers(Modifiers.Super)]
	[SourceFile("OraCharsetISO2022JP.java")]
	internal sealed class ISO2022JPIgnoreErrorBehavior : OraCharsetISO2022JP.CharacterConverterBehavior
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable((ushort)553)]
		internal ISO2022JPIgnoreErrorBehavior()
		{
		}

		[Throws(new string[]
		{
			"java.nio.charset.MalformedInputException"
		})]
		public override void onFailConversion(int length)
		{
		}
	}
}
