/*
 * Marshals a function call, set up in the base from 3, 0 and 4, that carries a cursor id, an
 * iteration count and an options word after the function header.
 */
using IKVM.Attributes;

namespace oracle.jdbc.driver
{
	[Modifiers( Modifiers.Super )]
	internal sealed class T4CTTIoexec : T4CTTIfun
	{
		/// <summary>
		/// These four constants are the distinct bits 1, 2, 4 and 8, so any combination fits in one
		/// int.
		/// </summary>
		internal const int EXE_COMMIT_ON_SUCCESS = 1;
		internal const int EXE_LEAVE_CUR_MAPPED = 2;
		internal const int EXE_BATCH_DML_ERRORS = 4;
		internal const int EXE_SCROL_READ_ONLY = 8;
		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		public const string BUILD_DATE = "Sat_Feb__2_11:39:40_PST_2008";

		[System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
		[LineNumberTable( new byte[]
			                {
				                 6, 139, 103
			                } ), ThrowsAttribute( new string[]
				                                      {
					                                       "java.io.IOException", "java.sql.SQLException"
				                                      } )]
		internal T4CTTIoexec( T4CMAREngine engine ) : base( 3, 0, 4 )
		{
			setMarshalingEngine( engine );
		}

		[System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
		[LineNumberTable( new byte[]
			                {
				                 14, 102, 108, 108, 108, 108
			                } ), ThrowsAttribute( new string[]
				                                      {
					                                       "java.io.IOException", "java.sql.SQLException"
				                                      } )]
		internal void marshal( int cursorId, int iterations, int options )
		{
			// The field order is fixed: header, cursor id, iterations, a constant 0 and then
			// options, each written as a signed word.
			marshalFunHeader();
			meg.marshalSWORD( cursorId );
			meg.marshalSWORD( iterations );
			meg.marshalSWORD( 0 );
			meg.marshalSWORD( options );
		}

		[ModifiersAttribute(Modifiers.Private | Modifiers.Final | Modifiers.Static)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_;
	}
}
