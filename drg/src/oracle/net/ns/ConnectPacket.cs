/*
 * Builds an outgoing connect packet from the session's connect data. It writes a 34-byte header
 * holding fixed version bytes, the SDU and TDU, the data length, the data offset and option flags.
 * Connect data of at most 230 bytes is copied in after that header. Longer data leaves the packet
 * at 34 bytes, and send writes the data to the session output stream after the packet.
 */
using System;
using System.Runtime.CompilerServices;
/* IKVM.NET.ANNOTATIONS */
using IKVM.Attributes;
using java.lang;
namespace oracle.net.ns
{
[Implements(new string[]{"oracle.net.ns.SQLnetDef"})]
[SourceFile(null)]
public class ConnectPacket:Packet, SQLnetDef
{
	// True when the connect data exceeds 230 bytes and must be sent after the packet rather than
	// inside it.
	private bool connDataOflow = false;

	[MethodImpl(MethodImplOptions.NoInlining)]
	public ConnectPacket(SessionAtts sa):base(sa)
	{
		data = sa.cOption.conn_data.toString();
		dataLen = data != null?data.Length:0;

		connDataOflow = dataLen > 230?true:false;

		// With 100 bytes of data the buffer is 134 bytes; with 300 it stays at 34.
		int sze = connDataOflow?34:34 + dataLen;

		createBuffer(sze, 1, 0);

		buffer[8] = 1;
		buffer[9] = 52;
		buffer[10] = 1;
		buffer[11] = 44;
		buffer[12] = 0;
		buffer[13] = 0;

		// Sizes are split into high and low bytes; an sdu of 2048 gives 8 and 0.
		buffer[14] = (byte) (sdu / 256);
		buffer[15] = (byte) (sdu % 256);
		buffer[16] = (byte) (tdu / 256);
		buffer[17] = (byte) (tdu % 256);
		buffer[18] = 79;
		buffer[19] = unchecked((byte) (-104));
		buffer[22] = 0;
		buffer[23] = 1;
		// The length is written even on overflow, when the data itself is not in the buffer.
		buffer[24] = (byte) (dataLen / 256);
		buffer[25] = (byte) (dataLen % 256);

		// 34 matches the offset at which the data is copied below.
		buffer[27] = 34;
		// Without ANO, both flag bytes are 4; otherwise both carry the session's ANO flags.
		if (!sa.anoEnabled)
		{
			buffer[32] = buffer[33] = (byte) 4;
		}
		else
		{
			buffer[32] = buffer[33] = (byte) sa.getANOFlags();
		}

		if (!connDataOflow && dataLen > 0)
		{
			java.lang.String.instancehelper_getBytes(data, 0, dataLen, buffer, 34);
		}


	}
	[MethodImpl(MethodImplOptions.NoInlining)]
	[ThrowsAttribute(new string[]{"java.io.IOException"})]
	override protected internal void  send()
	{

		base.send();

		// On overflow the buffer held no data, so the data is written and flushed here, after the
		// header packet.
		if (connDataOflow)
		{
			byte[] b = new byte[dataLen];
			java.lang.String.instancehelper_getBytes(data, 0, dataLen, b, 0);

			sAtts.nsOutputStream.write(b);
			sAtts.nsOutputStream.flush();
		}
	}
}
}
