/*
 * German resource bundle, selected by the _de suffix, translating the two character-mapping error
 * messages.
 */
namespace oracle.i18n.text.converter
{
	public class Messages_de : global::java.util.ListResourceBundle
	{
		private object[][] contents;
		
		    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		    public Messages_de()
		{
			// Key 17154 is the mapping failure into Unicode and 17155 is the reverse direction;
			// the keys mirror the base bundle.
			object[][] entries = new object[][] {new object[] {("17154"), ("Oracle-Zeichensatz kann Unicode nicht zugeordnet werden")}, new object[] {("17155"), ("Unicode kann Oracle-Zeichensatz nicht zugeordnet werden")}};
			this.contents = entries;
		}
		
		public override object[][] getContents() {
			return contents;
		}
	}
}
