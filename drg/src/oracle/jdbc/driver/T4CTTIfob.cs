/*
 * Sends a one-byte message: the constructor passes 19 to the base and registers the engine, and
 * marshal writes that same value 19 as a single UB1 with nothing after it.
 */
using System.Runtime.CompilerServices;

namespace oracle.jdbc.driver
{
	using IKVM.Attributes;
	using java.lang;

	[Modifiers( Modifiers.Super )]
	internal sealed class T4CTTIfob : T4CTTIMsg
	{
		[MethodImpl( MethodImplOptions.NoInlining )]
		[LineNumberTable( new byte[]
			                {
				                 159, 179, 106, 103
			                } ), ThrowsAttribute( new string[]
				                                      {
					                                       "java.io.IOException", "java.sql.SQLException"
				                                      } )]
		internal T4CTTIfob( T4CMAREngine engine )
			: base( 19 )
		{
			setMarshalingEngine( engine );
		}

		/// <summary>
		/// Writes only the one-byte code and reads no reply, so it needs no state beyond the engine
		/// set in the constructor.
		/// </summary>
		[MethodImpl( MethodImplOptions.NoInlining )]
		[LineNumberTable( new byte[]
			                {
				                 159, 185, 109
			                } ), ThrowsAttribute( new string[]
				                                      {
					                                       "java.io.IOException", "java.sql.SQLException"
				                                      } )]
		internal void marshal()
		{
			meg.marshalUB1( 19 );
		}
	}
}
