using System;

namespace oracle.jdbc.driver
{
	using System.Runtime.CompilerServices;
	
	
	/// <summary>
	/// Sends a session switch or detach as function 107 with message type 17.
	/// </summary>
	sealed class T4CTTIoses:T4CTTIfun
	{
		
		/// Operaton : switch session 
		/// 
		internal const int OSESSWS = 1;
		
		/// Operaton : detach the current transaction 
		/// 
		internal const int OSESDET = 3;
		
		public const bool TRACE = false;
		
		public const bool PRIVATE_TRACE = false;
		public const System.String BUILD_DATE = "Sat_Feb__2_11:39:40_PST_2008";

/// <exception cref="java.io.IOException"></exception>
/// <exception cref="java.sql.SQLException"></exception>
[MethodImpl(MethodImplOptions.NoInlining)]
		internal T4CTTIoses(T4CMAREngine param0):base((byte) 17, 0)
		{
			base.setMarshalingEngine(param0);
			base.setFunCode(107);
		}
		
		/// Do marshalling 
		/// 
		/// <exception cref="java.io.IOException">, marshalFunHeader()
		/// 
		/// </exception>
		/// <exception cref="java.io.IOException"></exception>
		/// <exception cref="java.sql.SQLException"></exception>
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void  marshal(int context, int enqueue, int operation)
		{
			
			// Only switch and detach are marshalled. Any other operation throws before the header
			// is written, so nothing partial is sent.
			switch (operation)
			{
				
				case OSESSWS: case OSESDET:  //switch session or detach
					marshalFunHeader();
					// Wire order is context, enqueue, then operation, each as UB4.
					meg.marshalUB4(context);
					meg.marshalUB4(enqueue);
					meg.marshalUB4(operation);
					break;

				default: 

					// yet unknown operation
					System.String s = "Wrong operation : can only do switch or detach";
		
					throw new java.sql.SQLException(s);
			}
		}
	}
}
