/*
 * Provides the general OraCharset converter behavior that overlooks failures: both
 * onFailConversion overloads, with and without the offending char, have empty bodies, so neither
 * one reports or throws anything.
 */
using System.Runtime.CompilerServices;
using IKVM.Attributes;

namespace oracle.i18n.text
{
	[InnerClass(null, Modifiers.Static)]
	[Modifiers(Modifiers.Super)]
	[SourceFile("OraCharset.java")]
	internal sealed class IgnoreFailureConverterBehavior : OraCharset.CharacterConverterBehavior
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable((ushort)1102)]
		internal IgnoreFailureConverterBehavior(string name) : base(name)
		{
		}

		[Throws(new string[]
		{
			"java.io.UTFDataFormatException"
		})]
		public override void onFailConversion()
		{
		}

		[Throws(new string[]
		{
			"java.io.UTFDataFormatException"
		})]
		public override void onFailConversion(char source)
		{
		}
	}
}
