/*
 * Hebrew resource bundle, found through the legacy iw language code that Java locales use for
 * Hebrew.
 */
namespace oracle.i18n.text.converter
{
	public class Messages_iw : global::java.util.ListResourceBundle
	{
		private object[][] contents;
		
		    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		    public Messages_iw()
		{
			// The keys mirror the base bundle so lookups of 17154 and 17155 resolve here.
			object[][] entries = new object[][] {new object[] {("17154"), ("אין אפשרות למפות תו של Oracle ל-Unicode.")}, new object[] {("17155"), ("אין אפשרות למפות Unicode לתו של Oracle.")}};
			this.contents = entries;
		}
		
		public override object[][] getContents() {
			return contents;
		}
	}
}
