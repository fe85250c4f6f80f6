/*
 * Dutch resource bundle, selected by the _nl suffix, containing translations of the two
 * character-mapping errors.
 */
namespace oracle.i18n.text.converter
{
	public class Messages_nl : global::java.util.ListResourceBundle
	{
		private object[][] contents;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public Messages_nl()
		{
			// Entry 17154 is the mapping failure into Unicode and 17155 the one out of it; the
			// keys match the base bundle.
			object[][] entries = new object[][] {new object[] {("17154"), ("kan Oracle teken niet toewijzen aan Unicode-teken")}, new object[] {("17155"), ("kan Unicode-teken niet toewijzen aan Oracle teken")}};
			this.contents = entries;
		}
		
		public override object[][] getContents() {
			return contents;
		}
	}
}
