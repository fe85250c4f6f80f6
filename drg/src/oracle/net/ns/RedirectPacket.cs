/*
 * Wraps a received packet whose data length is a big-endian 16-bit value in bytes 8 and 9, with
 * the data starting at offset 10, then calls extractData.
 */
using System.Runtime.CompilerServices;
using IKVM.Attributes;

namespace oracle.net.ns
{
	[SourceFile(null)]
	public class RedirectPacket : Packet, SQLnetDef
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.io.IOException",
			"oracle.net.ns.NetException"
		})]
		public RedirectPacket(Packet p)
			: base(p)
		{
			dataOff = 10;
			dataLen = buffer[8];
			dataLen <<= 8;
			dataLen |= buffer[9];
			extractData();
		}
	}
}
