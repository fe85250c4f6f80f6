/*
 * French resource bundle, picked by the _fr suffix, that supplies translated text for the two
 * character-mapping errors.
 */
namespace oracle.i18n.text.converter
{
	public class Messages_fr : global::java.util.ListResourceBundle
	{
		private object[][] contents;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public Messages_fr()
		{
			// Key 17154 is the mapping failure into Unicode and 17155 the mapping failure out of
			// it; the keys must equal the base bundle's.
			object[][] entries = new object[][] {new object[] {("17154"), ("Impossible de mettre en correspondance un caractère Oracle avec Unicode")}, new object[] {("17155"), ("Impossible de mettre en correspondance Unicode avec le caractère Oracle")}};
			this.contents = entries;
		}
		
		public override object[][] getContents() {
			return contents;
		}
	}
}
