/*
 * Failure behavior that ignores unclassifiable escapes: onFailConversion does nothing, so the
 * decoder drops that segment, and the encoder writes the replacement byte for unmapped characters.
 */
using IKVM.Attributes;

namespace oracle.i18n.text.converter
{
	[SourceFile("CharacterConverterMSOLISO2022JPBase.java")]
	[InnerClass(null, Modifiers.Static)]
	[Modifiers(Modifiers.Super)]
	internal sealed class ReplacementBehavior : CharacterConverterMSOLISO2022JPBase.CharacterConverterBehavior
	{
		[LineNumberTable(776)]
		internal ReplacementBehavior()
		{
		}
		
		[Throws(new string[] { "java.sql.SQLException" })]
		public override void onFailConversion(int pos)
		{
		}
	}
}
