/*
 * Korean resource bundle, chosen through the _ko suffix, supplying the two character-mapping error
 * messages.
 */
namespace oracle.i18n.text.converter
{
	public class Messages_ko : global::java.util.ListResourceBundle
	{
		private object[][] contents;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public Messages_ko()
		{
			// Keys 17154 and 17155 mirror the base bundle; these texts replace the base ones for
			// Korean.
			object[][] entries = new object[][] {new object[] {("17154"), ("Oracle 문자를 유니코드에 매핑할 수 없습니다.")}, new object[] {("17155"), ("유니코드를 Oracle 문자에 매핑할 수 없습니다.")}};
			this.contents = entries;
		}
		
		public override object[][] getContents() {
			return contents;
		}
	}
}
