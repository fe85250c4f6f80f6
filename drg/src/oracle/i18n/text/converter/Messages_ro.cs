/*
 * Romanian resource bundle, chosen through the _ro suffix, supplying translations of the two
 * character-mapping error messages.
 */
namespace oracle.i18n.text.converter
{
	public class Messages_ro : global::java.util.ListResourceBundle
	{
		private object[][] contents;
		
		    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		    public Messages_ro()
		{
			// Entry 17154 is the failure to map into Unicode and 17155 the failure to map out of
			// it; the keys match the base bundle.
			object[][] entries = new object[][] {new object[] {("17154"), ("caracterele Oracle nu pot fi mapate la caracterele Unicode")}, new object[] {("17155"), ("caracterele Unicode nu pot fi mapate la caracterele Oracle")}};
			this.contents = entries;
		}
		
		public override object[][] getContents() {
			return contents;
		}
	}
}
