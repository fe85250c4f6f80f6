/*
 * Holds Turkish messages for the two converter error codes, one for mapping Oracle characters to
 * Unicode and one for the reverse. The constructor fills the pair table, and getContents exposes
 * it to the ListResourceBundle lookup.
 */
using IKVM.Attributes;
using System.Runtime.CompilerServices;

namespace oracle.i18n.text.converter
{
	public class Messages_tr : java.util.ListResourceBundle
	{
		[LineNumberTable(new byte[]
		{
			159,
			164,
			232,
			73
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public Messages_tr()
		{
			Messages_tr messages_tr = this;
			this.contents = new object[][]
			{
				new object[]
				{
					"17154",
					"Oracle karakteri, Unicode ile eşleştirilemiyor"
				},
				new object[]
				{
					"17155",
					"Unicode, Oracle karakteriyle eşlenemiyor"
				}
			};
		}

		[MethodImpl(MethodImplOptions.NoInlining), SpecialName]
		public static void dua()
		{
		}

		/// <summary>
		/// Hands back the field set in the constructor; the base class takes key/value pairs from
		/// this array.
		/// </summary>
		public override object[][] getContents()
		{
			return this.contents;
		}

		[HideFromJava]
		static Messages_tr()
		{
			java.util.ListResourceBundle.__n3f1040d18b54b1c2cd1e4b5e();
		}

		private object[][] contents;
	}
}
