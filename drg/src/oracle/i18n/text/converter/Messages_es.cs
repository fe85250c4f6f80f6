/*
 * Spanish resource bundle, found through the _es suffix, with the two character-mapping error
 * messages.
 */
namespace oracle.i18n.text.converter
{
	public class Messages_es : global::java.util.ListResourceBundle
	{
		private object[][] contents;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public Messages_es()
		{
			// Entry 17154 covers the failure to map into Unicode and 17155 the failure to map from
			// it; the keys match the base bundle.
			object[][] entries = new object[][] {new object[] {("17154"), ("no se puede asignar el carácter Oracle a Unicode")}, new object[] {("17155"), ("no se puede asignar Unicode al carácter Oracle")}};
			this.contents = entries;
		}
		
		public override object[][] getContents() {
			return contents;
		}
	}
}
