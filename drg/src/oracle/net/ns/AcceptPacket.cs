/*
 * Parses a received accept packet from the buffer of the packet it wraps. It reads two-byte header
 * fields high byte first, then extracts the data, and records the negotiated SDU and TDU in the
 * session attributes.
 */
using System.Runtime.CompilerServices;
/* IKVM.NET.ANNOTATIONS */
using IKVM.Attributes;
namespace oracle.net.ns
{
[Implements(new string[]{"oracle.net.ns.SQLnetDef"})]
[SourceFile(null)]
public class AcceptPacket:Packet, SQLnetDef
{
	protected internal int version;
	protected internal int options;
	protected internal int sduSize;
	protected internal int tduSize;
	protected internal int myHWByteOrder;
	protected internal int flag0;
	protected internal int flag1;

	[MethodImpl(MethodImplOptions.NoInlining)]
	[ThrowsAttribute(new string[]{"java.io.IOException", "oracle.net.ns.NetException"})]
	public AcceptPacket(oracle.net.ns.Packet p):base(p)
	{


		// Each field combines two bytes as high*256+low; bytes 1 and 52 would give 308.
		version = buffer[8];
		version <<= 8;
		version |= buffer[9];
		options = buffer[10];
		options <<= 8;
		options |= buffer[11];
		sduSize = buffer[12];
		sduSize <<= 8;
		sduSize |= buffer[13];
		tduSize = buffer[14];
		tduSize <<= 8;
		tduSize |= buffer[15];
		myHWByteOrder = buffer[16];
		myHWByteOrder <<= 8;
		myHWByteOrder |= buffer[17];
		dataLen = buffer[18];
		dataLen <<= 8;
		dataLen |= buffer[19];
		dataOff = buffer[20];
		dataOff <<= 8;
		dataOff |= buffer[21];
		// The flag bytes are cast to sbyte, so values above 127 become negative.
		flag0 = (sbyte) buffer[22];
		flag1 = (sbyte) buffer[23];

		// Runs only after dataLen and dataOff have been read from the header.
		extractData();

		sAtts.setSDU(sduSize);
		sAtts.setTDU(tduSize);
		// The SDU is capped at the TDU: SDU 8192 with TDU 2048 leaves both at 2048.
		if (tduSize < sduSize)
		{
			sAtts.setSDU(tduSize);
		}
	}
}
}
