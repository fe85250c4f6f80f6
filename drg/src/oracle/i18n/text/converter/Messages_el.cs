/*
 * Greek resource bundle, chosen through the _el suffix, supplying translations of the
 * character-mapping errors.
 */
namespace oracle.i18n.text.converter
{
	public class Messages_el : global::java.util.ListResourceBundle
	{
		private object[][] contents;
		
		    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		    public Messages_el()
		{
			// The keys are the same as the base bundle; only the message texts change, so code
			// looking up 17154 or 17155 gets Greek text.
			object[][] entries = new object[][] {new object[] {("17154"), ("δεν είναι δυνατή η αντιστοίχιση του χαρακτήρα Oracle σε χαρακτήρα Unicode")}, new object[] {("17155"), ("δεν είναι δυνατή η αντιστοίχιση του χαρακτήρα Unicode σε χαρακτήρα Oracle")}};
			this.contents = entries;
		}
		
		public override object[][] getContents() {
			return contents;
		}
	}
}
