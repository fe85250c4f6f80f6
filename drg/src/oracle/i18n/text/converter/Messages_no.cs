/*
 * Norwegian resource bundle, found through the _no suffix, with the two translated
 * character-mapping error messages.
 */
namespace oracle.i18n.text.converter
{
	public class Messages_no : global::java.util.ListResourceBundle
	{
		private object[][] contents;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public Messages_no()
		{
			// The keys must stay identical to the base bundle so that lookups of 17154 and 17155
			// resolve here.
			object[][] entries = new object[][] {new object[] {("17154"), ("kan ikke tilordne Oracle-tegn til Unicode")}, new object[] {("17155"), ("kan ikke tilordne Unicode til Oracle-tegn")}};
			this.contents = entries;
		}
		
		public override object[][] getContents() {
			return contents;
		}
	}
}
