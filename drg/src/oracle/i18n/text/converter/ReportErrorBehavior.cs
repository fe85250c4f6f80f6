/*
 * Failure behavior that aborts conversion: onFailConversion throws a plain SQLException at the
 * first unclassifiable escape, and the encoder throws on unmapped characters for any behavior
 * other than REPLACEMENT.
 */
using IKVM.Attributes;
using java.sql;

namespace oracle.i18n.text.converter
{
	[SourceFile("CharacterConverterMSOLISO2022JPBase.java")]
	[Modifiers(Modifiers.Super)]
	[InnerClass(null, Modifiers.Static)]
	internal sealed class ReportErrorBehavior : CharacterConverterMSOLISO2022JPBase.CharacterConverterBehavior
	{
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(766)]
		internal ReportErrorBehavior()
		{
		}
		
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(769)]
		public override void onFailConversion(int pos)
		{
			throw new SQLException();
		}
	}
}
