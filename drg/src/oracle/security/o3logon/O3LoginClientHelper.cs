/*
 * Wraps one C0 instance and a flag, and the flag defaults to true in the parameterless
 * constructor. getSessionKey passes both strings and the flag to m, then gives that result and
 * barr to j.
 */
using java.lang;


namespace oracle.security.o3logon
{
	public sealed class O3LoginClientHelper : Object
	{
		private bool option;
		
		private C0 cipher;
		
		public O3LoginClientHelper(bool option)
		{
			this.option = option;
			cipher = new C0();
		}
		
		public byte[] getSessionKey(string str1, string str2, byte[] barr)
		{
			byte[] key = cipher.m(str1, str2, option);
			return cipher.j(key, barr);
		}
		
		public byte[] getEPasswd(byte[] barr1, byte[] barr2)
		{
			return cipher.c(barr1, barr2);
		}
		
		public O3LoginClientHelper()
		{
			option = true;
			cipher = new C0();
		}
	}
}
