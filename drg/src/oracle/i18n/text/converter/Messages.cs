/*
 * Base resource bundle that serves when no locale-specific variant matches; the constructor builds
 * a two-entry key/message table for the character-mapping errors 17154 and 17155, and getContents
 * returns it.
 */
namespace oracle.i18n.text.converter
{
	public class Messages : global::java.util.ListResourceBundle
	{
		private object[][] contents;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public Messages()
		{
			object[][] entries = new object[][] {new object[] {("17154"), ("cannot map Oracle character to Unicode")}, new object[] {("17155"), ("cannot map Unicode to Oracle character")}};
			this.contents = entries;
		}
		
		public override object[][] getContents() {
			return contents;
		}
	}
}
