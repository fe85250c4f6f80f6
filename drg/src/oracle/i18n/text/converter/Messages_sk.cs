/*
 * Slovak resource bundle, selected by the _sk suffix, that holds translations of the two
 * character-mapping errors.
 */
namespace oracle.i18n.text.converter
{
	public class Messages_sk : global::java.util.ListResourceBundle
	{
		private object[][] contents;
		
		    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		    public Messages_sk()
		{
			// Key 17154 is the mapping failure into Unicode and 17155 the reverse direction; the
			// keys mirror the base bundle.
			object[][] entries = new object[][] {new object[] {("17154"), ("Oracle znak nie je možné mapovať ku kódu Unicode")}, new object[] {("17155"), ("Kód Unicode nie je možné mapovať k Oracle znaku")}};
			this.contents = entries;
		}
		
		public override object[][] getContents() {
			return contents;
		}
	}
}
