/*
 * Czech resource bundle, chosen through the _cs suffix, holding translations of the two
 * character-mapping errors.
 */
namespace oracle.i18n.text.converter
{
	public class Messages_cs : global::java.util.ListResourceBundle
	{
		private object[][] contents;
		
		    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		    public Messages_cs()
		{
			// Key 17154 covers the mapping failure into Unicode; 17155 covers the mapping failure
			// out of Unicode.
			object[][] entries = new object[][] {new object[] {("17154"), ("znak Oracle nelze mapovat na Unicode")}, new object[] {("17155"), ("Unicode nelze mapovat na znak Oracle")}};
			this.contents = entries;
		}
		
		public override object[][] getContents() {
			return contents;
		}
	}
}
