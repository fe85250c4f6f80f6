/*
 * Japanese resource bundle, picked by the _ja suffix, with the two character-mapping error
 * messages.
 */
namespace oracle.i18n.text.converter
{
	public class Messages_ja : global::java.util.ListResourceBundle
	{
		private object[][] contents;
		
		    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		    public Messages_ja()
		{
			// The keys equal the base bundle's, so only the message text differs for a Japanese
			// locale.
			object[][] entries = new object[][] {new object[] {("17154"), ("OracleキャラクタをUnicodeにマップできません")}, new object[] {("17155"), ("UnicodeをOracleキャラクタにマップできません")}};
			this.contents = entries;
		}
		
		public override object[][] getContents() {
			return contents;
		}
	}
}
