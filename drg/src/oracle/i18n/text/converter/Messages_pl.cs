/*
 * Polish resource bundle, picked by the _pl suffix, holding the two character-mapping error
 * messages.
 */
namespace oracle.i18n.text.converter
{
	public class Messages_pl : global::java.util.ListResourceBundle
	{
		private object[][] contents;
		
		    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		    public Messages_pl()
		{
			// Key 17154 covers the failure to map into Unicode and 17155 the reverse; both keys
			// mirror the base bundle.
			object[][] entries = new object[][] {new object[] {("17154"), ("nie można odwzorować znaku Oracle na Unicode")}, new object[] {("17155"), ("nie można odwzorować Unicode na znak Oracle")}};
			this.contents = entries;
		}
		
		public override object[][] getContents() {
			return contents;
		}
	}
}
