/*
 * Hungarian resource bundle, chosen through the _hu suffix, holding the two character-mapping
 * error messages.
 */
namespace oracle.i18n.text.converter
{
	public class Messages_hu : global::java.util.ListResourceBundle
	{
		private object[][] contents;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public Messages_hu()
		{
			// The keys match the base bundle; under a Hungarian locale, lookups of 17154 and 17155
			// return these texts.
			object[][] entries = new object[][] {new object[] {("17154"), ("az Oracle-karakter nem képezhető le Unicode-karakterre")}, new object[] {("17155"), ("a Unicode-karakter nem képezhető le Oracle-karakterre")}};
			this.contents = entries;
		}
		
		public override object[][] getContents() {
			return contents;
		}
	}
}
