/*
 * Arabic resource bundle, found through the _ar suffix, giving translations of the two
 * character-mapping error messages.
 */
namespace oracle.i18n.text.converter
{
	public class Messages_ar : global::java.util.ListResourceBundle
	{
		private object[][] contents;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public Messages_ar()
		{
			// The keys match the base bundle, so lookups of 17154 and 17155 resolve here.
			object[][] entries = new object[][] {new object[] {("17154"), ("لا يمكن تخطيط حرف أوراكل إلى Unicode")}, new object[] {("17155"), ("لا يمكن تخطيط Unicode إلى حرف أوراكل")}};
			this.contents = entries;
		}
		
		public override object[][] getContents() {
			return contents;
		}
	}
}
