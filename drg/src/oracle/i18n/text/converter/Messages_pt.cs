/*
 * Portuguese resource bundle, selected by the _pt suffix; the more specific _pt_BR bundle takes
 * precedence for the Brazil locale.
 */
namespace oracle.i18n.text.converter
{
	public class Messages_pt : global::java.util.ListResourceBundle
	{
		private object[][] contents;
		
		    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		    public Messages_pt()
		{
			// The keys match the base bundle, so lookups of 17154 and 17155 return these texts
			// under Portuguese locales.
			object[][] entries = new object[][] {new object[] {("17154"), ("não é possível efectuar a correspondência do carácter Oracle com o Unicode")}, new object[] {("17155"), ("não é possível efectuar a correspondência do Unicode com o carácter Oracle")}};
			this.contents = entries;
		}
		
		public override object[][] getContents() {
			return contents;
		}
	}
}
