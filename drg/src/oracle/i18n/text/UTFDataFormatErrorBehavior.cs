/*
 * A converter behavior that reports conversion failures by throwing UTFDataFormatException, either
 * unconditionally or only for one specific char value.
 */
using IKVM.Attributes;
using IKVM.Runtime;
using java.io;

namespace oracle.i18n.text
{
	[SourceFile("OraCharset.java")]
	[InnerClass(null, Modifiers.Static)]
	[Modifiers(Modifiers.Super)]
	internal sealed class UTFDataFormatErrorBehavior : OraCharset.@CharacterConverterBehavior
	{
		public static void duf()
		{
		}

		[LineNumberTable(1083)]
		[Throws(new string[] { "java.io.UTFDataFormatException" })]
		internal UTFDataFormatErrorBehavior(string name)
			: base(name)
		{
		}

		[LineNumberTable(1080)]
		[Throws(new string[] { "java.io.UTFDataFormatException" })]
		public override void onFailConversion()
		{
			// With no char to inspect, every failure is fatal.
			throw new UTFDataFormatException();
		}

		[LineNumberTable(new byte[] { 158, 127, 131, 136, 139 })]
		[Throws(new string[] { "java.io.UTFDataFormatException" })]
		public override void onFailConversion(char value)
		{
			// Only the char 65533 is treated as a failure; any other value returns, so conversion
			// carries on.
			int num = (int)value;
			if (num != 65533)
			{
				return;
			}
			throw new UTFDataFormatException();
		}

		[HideFromJava]
		static UTFDataFormatErrorBehavior()
		{
			OraCharset.CharacterConverterBehavior.due();
		}
	}
}
