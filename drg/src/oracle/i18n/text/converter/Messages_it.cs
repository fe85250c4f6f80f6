/*
 * Italian resource bundle, selected by the _it suffix, translating the two character-mapping error
 * messages.
 */
namespace oracle.i18n.text.converter
{
	public class Messages_it : global::java.util.ListResourceBundle
	{
		private object[][] contents;
		
		    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		    public Messages_it()
		{
			// Entry 17154 is the failure to map into Unicode and 17155 the reverse; both keys
			// repeat those in the base bundle.
			object[][] entries = new object[][] {new object[] {("17154"), ("impossibile mappare il carattere Oracle al carattere Unicode")}, new object[] {("17155"), ("impossibile mappare il carattere Unicode al carattere Oracle")}};
			this.contents = entries;
		}
		
		public override object[][] getContents() {
			return contents;
		}
	}
}
