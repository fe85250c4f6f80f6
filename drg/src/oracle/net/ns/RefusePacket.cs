/*
 * Wraps a received packet, reading signed user and system reason bytes from offsets 8 and 9, then
 * a big-endian data length from bytes 10 and 11, with data at offset 12.
 */
using System.Runtime.CompilerServices;
using IKVM.Attributes;

namespace oracle.net.ns
{
	[SourceFile(null)]
	public class RefusePacket : Packet, SQLnetDef
	{
		protected internal int userReason;

		protected internal int systemReason;

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.io.IOException",
			"oracle.net.ns.NetException"
		})]
		public RefusePacket(Packet p)
			: base(p)
		{
			userReason = (sbyte)buffer[8];
			systemReason = (sbyte)buffer[9];
			dataOff = 12;
			dataLen = buffer[10];
			dataLen <<= 8;
			dataLen |= buffer[11];
			extractData();
		}
	}
}
