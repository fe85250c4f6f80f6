/*
 * Supplies Thai texts for the converter's two character-mapping error codes as a list resource
 * bundle. The constructor builds the pair table once, and the base class reads it through
 * getContents to answer key lookups.
 */
using IKVM.Attributes;
using System.Runtime.CompilerServices;

namespace oracle.i18n.text.converter
{
	public class Messages_th : java.util.ListResourceBundle
	{
		[LineNumberTable(new byte[]
		{
			159,
			164,
			232,
			73
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public Messages_th()
		{
			Messages_th messages_th = this;
			// Each inner array is a key/value pair; keys are the codes as strings, so lookups must
			// pass "17154" or "17155", not integers.
			this.contents = new object[][]
			{
				new object[]
				{
					"17154",
					"ไม่สามารถแมปอักขระของ Oracle เข้ากับยูนิโค้ด"
				},
				new object[]
				{
					"17155",
					"ไม่สามารถแมปยูนิโค้ดเข้ากับอักขระของ Oracle"
				}
			};
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[SpecialName]
		public static void dtz()
		{
		}

		public override object[][] getContents()
		{
			return this.contents;
		}

		[HideFromJava]
		static Messages_th()
		{
			java.util.ListResourceBundle.__n3f1040d18b54b1c2cd1e4b5e();
		}

		private object[][] contents;
	}
}
