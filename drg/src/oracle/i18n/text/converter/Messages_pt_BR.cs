/*
 * Brazilian Portuguese resource bundle, found through the _pt_BR suffix, which is checked before
 * the plain _pt bundle.
 */
namespace oracle.i18n.text.converter
{
	public class Messages_pt_BR : global::java.util.ListResourceBundle
	{
		private object[][] contents;
		
		    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		    public Messages_pt_BR()
		{
			// The keys mirror the base bundle; only the wording differs from the _pt variant.
			object[][] entries = new object[][] {new object[] {("17154"), ("não é possível mapear caractere Oracle para Unicode")}, new object[] {("17155"), ("não é possível mapear Unicode para caractere Oracle")}};
			this.contents = entries;
		}
		
		public override object[][] getContents() {
			return contents;
		}
	}
}
