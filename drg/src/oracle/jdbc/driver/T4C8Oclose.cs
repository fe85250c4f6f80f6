/*
 * Builds the request that closes one or more server cursors. The constructor binds the marshaling
 * engine and selects function code 120. initCloseQuery and initCloseStatement switch the code to
 * 120 or 105. marshal then writes the function header, a pointer marker, the cursor count and each
 * cursor ID.
 */
#pragma warning disable 109

namespace oracle.jdbc.driver{

	using System.Runtime.CompilerServices;
	using ByteCodeHelper = IKVM.Runtime.ByteCodeHelper;
	using SQLException = java.sql.SQLException;


	internal sealed class T4C8Oclose : T4CTTIfun
	{
		
		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		public const string BUILD_DATE = "Sat_Feb__2_11:39:38_PST_2008";
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal T4C8Oclose(T4CMAREngine mare)
			: base((byte) 17, 0)
		{
			setMarshalingEngine(mare);
			setFunCode(120);
		}
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void  initCloseQuery()
		{
			setFunCode(120);
		}
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void  initCloseStatement()
		{
			setFunCode(105);
		}
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void  marshal(int[] cursorIDs, int numcursors)
		{
			marshalFunHeader();
			meg.marshalPTR();
			meg.marshalUB4((int) numcursors);
			// Only the first numcursors entries are sent, so cursorIDs must hold at least that
			// many or indexing throws.
			for (int i = 0; i < numcursors; i++)
			{
				meg.marshalUB4((int) cursorIDs[i]);
			}
		}

		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
	}
}
