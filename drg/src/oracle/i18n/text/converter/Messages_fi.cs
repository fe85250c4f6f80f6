/*
 * Finnish resource bundle, selected by the _fi suffix, containing the two translated
 * character-mapping error messages.
 */
namespace oracle.i18n.text.converter
{
	public class Messages_fi : global::java.util.ListResourceBundle
	{
		private object[][] contents;
		
		    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		    public Messages_fi()
		{
			// The keys mirror the base bundle, so a lookup of 17154 or 17155 resolves here under a
			// Finnish locale.
			object[][] entries = new object[][] {new object[] {("17154"), ("Oracle-merkille ei voi määrittää vastaavaa Unicode-merkkiä")}, new object[] {("17155"), ("Unicode-merkille ei voi määrittää vastaavaa Oracle-merkkiä")}};
			this.contents = entries;
		}
		
		public override object[][] getContents() {
			return contents;
		}
	}
}
