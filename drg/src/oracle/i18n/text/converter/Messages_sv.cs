/*
 * Supplies Swedish texts for two converter error codes as a Java-style list resource bundle. The
 * constructor fills a table of code/message pairs, and getContents hands that table to the
 * ListResourceBundle base class, which looks messages up by key.
 */
using IKVM.Attributes;
using System.Runtime.CompilerServices;

namespace oracle.i18n.text.converter
{
	public class Messages_sv : java.util.ListResourceBundle
	{
		[LineNumberTable(new byte[]
		{
			159,
			164,
			232,
			73
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public Messages_sv()
		{
			Messages_sv messages_sv = this;
			this.contents = new object[][]
			{
				new object[]
				{
					"17154",
					"Kan inte mappa Oracle-tecken till Unicode"
				},
				new object[]
				{
					"17155",
					"Kan inte mappa Unicode till Oracle-tecken"
				}
			};
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[SpecialName]
		public static void dtx()
		{
		}

		/// <summary>
		/// Returns the array built in the constructor, not a copy, so every call yields the same
		/// table.
		/// </summary>
		public override object[][] getContents()
		{
			return this.contents;
		}

		[HideFromJava]
		static Messages_sv()
		{
			java.util.ListResourceBundle.__n3f1040d18b54b1c2cd1e4b5e();
		}

		private object[][] contents;
	}
}
