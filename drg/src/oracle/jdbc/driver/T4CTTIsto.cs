/*
 * Sends a database startup or shutdown request and reads the server's status. marshal maps
 * STOMFDBA and STOMFFRC to function code 48 and the other listed modes to 49, and rejects any
 * other value before writing anything. It then sends the header, the mode and a pointer marker.
 * receive returns the status from a code-8 reply, processes a code-4 error block, and raises error
 * 401 for any other code.
 */
#pragma warning disable 109

namespace oracle.jdbc.driver{
	using System.Runtime.CompilerServices;
	using ByteCodeHelper = IKVM.Runtime.ByteCodeHelper;
	using BreakNetException = oracle.net.ns.BreakNetException;
	using NetException = oracle.net.ns.NetException;
	using IOException = java.io.IOException;
	using SQLException = java.sql.SQLException;


	internal sealed class T4CTTIsto : T4CTTIfun
	{
		
		internal const int OV6STRT = (int) 48;
		
		internal const int OV6STOP = (int) 49;
		
		internal const int STOMFDBA = 0x0001;
		internal const int STOMFACA = 0x0002;
		internal const int STOMFALO = 0x0004;
		internal const int STOMFSHU = 0x0008;
		internal const int STOMFFRC = 0x0010;
		internal const int STOMFPOL = 0x0020;
		internal const int STOMFABO = 0x0040;
		internal const int STOMFATX = 0x0080;
		internal const int STOMFLTX = 0x0100;
		internal const int STOSDONE = 1;
		internal const int STOSINPR = 2;
		internal const int STOSERR = 3;
		internal T4CTTIoer oer;
		
		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		public const string BUILD_DATE = "Sat_Feb__2_11:39:40_PST_2008";

		[MethodImpl(MethodImplOptions.NoInlining)]
		internal T4CTTIsto(T4CMAREngine mare, T4CTTIoer oer)
			: base((byte) 3, 0, (short) 0)
		{
			this.oer = oer;
			setMarshalingEngine(mare);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void  marshal(int mode)
		{
			// mode must be exactly one listed flag. A combination such as 0x0009, STOMFDBA with
			// STOMFSHU, falls to default and throws.
			switch (mode)
			{
				
				case STOMFDBA: 
					funCode = OV6STRT;
					break;
				
				case STOMFFRC: 
					funCode = OV6STRT;
					break;
				
				case STOMFACA: 
					funCode = OV6STOP;
					break;
				
				case STOMFALO: 
					funCode = OV6STOP;
					break;
				
				case STOMFSHU: 
					funCode = OV6STOP;
					break;
				
				case STOMFPOL: 
					funCode = OV6STOP;
					break;
				
				case STOMFABO: 
					funCode = OV6STOP;
					break;
				
				case STOMFATX: 
					funCode = OV6STOP;
					break;
				
				case STOMFLTX: 
					funCode = OV6STOP;
					break;
				
				default: 
					throw new SQLException("Invalid mode.");
				
			}
			marshalFunHeader();
			meg.marshalSWORD((int) mode);
			meg.marshalPTR();
		}
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal int receive()
		{
			// Stays 0 unless a code-8 reply supplies a status, so 0 comes back whenever no status
			// arrives.
			int ex = 0;
			int temp;
			try
			{
				temp = (sbyte) meg.unmarshalSB1();
				if (temp == 8)
				{
					ex = (int) meg.unmarshalUB4();
					// Status 3 throws. Any other status is returned after one more byte is
					// consumed.
					if (ex == STOSERR)
					{
						 
						throw new SQLException("An error occurred during startup/shutdown");
					}
					meg.unmarshalUB1();
				}
				else if (temp == 4)
				{
					oer.init();
					oer.unmarshal();
					oer.processError();
				}
				else
				{
					 
					DatabaseError.throwSqlException(401);
				}
			}
			catch (BreakNetException)
			{
				temp = (sbyte) meg.unmarshalSB1();
				if (temp == 4)
				{
					oer.init();
					oer.unmarshal();
					oer.processError();
				}
			}
			return ex;
		}

		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
	}
}
