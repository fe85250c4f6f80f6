/*
 * Marshals a function call, set up in the base from 3, 0 and 5, that sends a cursor id and a row
 * count after the function header.
 */
using IKVM.Attributes;
using java.lang;

namespace oracle.jdbc.driver
{
	[Modifiers( Modifiers.Super )]
	internal sealed class T4CTTIofetch : T4CTTIfun
	{
		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		public const string BUILD_DATE = "Sat_Feb__2_11:39:40_PST_2008";

		[System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
		[LineNumberTable( new byte[]
			                {
				                 159, 170, 139, 103
			                } ), ThrowsAttribute( new string[]
				                                      {
					                                       "java.io.IOException", "java.sql.SQLException"
				                                      } )]
		internal T4CTTIofetch( T4CMAREngine engine ) : base( 3, 0, 5 )
		{
			setMarshalingEngine( engine );
		}

		[System.Runtime.CompilerServices.MethodImpl( System.Runtime.CompilerServices.MethodImplOptions.NoInlining )]
		[LineNumberTable( new byte[]
			                {
				                 159, 177, 102, 108, 108
			                } ), ThrowsAttribute( new string[]
				                                      {
					                                       "java.io.IOException", "java.sql.SQLException"
				                                      } )]
		internal void marshal( int cursorId, int rowCount )
		{
			// The header is written first, then cursorId and rowCount as signed words in that
			// order; nothing is read back here.
			marshalFunHeader();
			meg.marshalSWORD( cursorId );
			meg.marshalSWORD( rowCount );
		}

		[ModifiersAttribute(Modifiers.Private | Modifiers.Final | Modifiers.Static)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_;
	}
}
