/*
 * Russian resource bundle, picked by the _ru suffix, containing the two translated
 * character-mapping error messages.
 */
namespace oracle.i18n.text.converter
{
	public class Messages_ru : global::java.util.ListResourceBundle
	{
		private object[][] contents;
		
		    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		    public Messages_ru()
		{
			// The keys equal those in the base bundle, so lookups of 17154 and 17155 resolve here
			// for Russian.
			object[][] entries = new object[][] {new object[] {("17154"), ("невозможно отобразить символ Oracle в символ Unicode")}, new object[] {("17155"), ("невозможно отобразить символ Unicode в символ Oracle")}};
			this.contents = entries;
		}
		
		public override object[][] getContents() {
			return contents;
		}
	}
}
