using System;
namespace oracle.net.ns
{
	using System.Runtime.CompilerServices;
	
	/// <summary>The subclass of <code>Packet</code>. Deal with data packet.
	/// <br>Hierarchy:</br>
	/// <dl>
	/// <dd>DataPacket -> Packet<br> -> Object</br></dd>
	/// </dl>
	/// </summary>
	public class DataPacket:Packet, SQLnetDef
	{
		
		/// <summary>used as a debug tool.</summary>
		internal const bool DEBUG2 = false;
		
		/// <summary>the offset in the buffer of data packet where available for next reading or writing</summary>
		protected internal int pktOffset;
		
		protected internal int dataFlags;
		
		/// <summary>record whether the data packet is full.</summary>
		protected internal bool isBufferFull;
		
		/// <summary>record whether the data packet is empty.</summary>
		protected internal bool isBufferEmpty;
		
		/// <summary>record the size of available bytes to be sent.</summary>
		protected internal int availableBytesToSend;
		
		/// <summary>record the size of available bytes to be read.</summary>
		protected internal int availableBytesToRead;
		
		public DataPacket(SessionAtts sa):this(sa, sa.getSDU())
		{
		}
		
		/// <summary>
		/// Copies at most i2 bytes from the unread part of the received packet and returns the
		/// count, which is 0 once the packet is drained.
		/// </summary>
		protected internal virtual int getDataFromBuffer(byte[] barr, int i1, int i2)
		{
			int i = length - pktOffset >= i2?i2:length - pktOffset;
			if (i > 0)
			{
				System.Array.Copy(buffer, pktOffset, barr, i1, i);
				pktOffset += i;
				isBufferEmpty = pktOffset == length;
				availableBytesToRead = dataOff + dataLen - pktOffset;
			}
			return i;
		}
		
		
		/// <summary>This <code>receive</code> method receives a data packet and sets
		/// the data offset, the data length and the data flags.
		/// If the data packet is the last packet from server,
		/// make <code>dataEOF</code> in <code>SessionAtts</code> is true.
		/// </summary>
		protected internal override void  receive()
		{
			base.receive();
			int i;
			// Data packets carry a 2-byte data-flags field after the 8-byte header, so the payload
			// starts at offset 10.
			dataOff = (i = 10);
			pktOffset = i;
			dataLen = length - dataOff;
			dataFlags = buffer[8] & 0xff;
			dataFlags <<= 8;
			dataFlags |= buffer[9] & 0xff;
			// Flag bit 64 on a data packet marks end of data for the session.
			if (type == 6 && (dataFlags & 64) != 0)
			{
				sAtts.dataEOF = true;
			}
			// A data packet with no payload is relabelled as type 7 so callers treat it apart from
			// data.
			if (type == 6 && 0 == dataLen)
			{
				type = 7;
			}
		}
		
		/// <summary>create a customized data buffer with a specified size.</summary>
		public DataPacket(SessionAtts sa, int i):base (sa, i, 6, 0)
		{
			this.isBufferFull = false;
			this.isBufferEmpty = false;
			this.availableBytesToSend = 0;
			this.availableBytesToRead = 0;
			initialize(i);
		}
		
		/// <summary><code>pktOffset</code> is current location on the buffer, the buffer will
		/// check whether there are enough space. If so, get the data from input array, put
		/// into packet buffer, update <code>pktoffset</code>, return the length of filled space in packet buffer.
		/// register buffer status.
		/// </summary>
		protected internal virtual int putDataInBuffer(byte[] barr, int i1, int i2)
		{
			// Copies no more than the free space left in the buffer and returns the number of
			// bytes taken; the caller sends and repeats for the rest.
			int i = buffer.Length - pktOffset >= i2?i2:buffer.Length - pktOffset;
			if (i > 0)
			{
				System.Array.Copy(barr, i1, buffer, pktOffset, i);
				pktOffset += i;
				isBufferFull = pktOffset == buffer.Length;
				availableBytesToSend = (dataOff >= pktOffset)?0:pktOffset - dataOff;
			}
			return i;
		}
		
		/// <summary><code>send</code> method put the header into packet buffer before
		/// sending buffer out.
		/// </summary>
		protected internal virtual void  send(int i)
		{
			// The data-flags argument is written big-endian into bytes 8-9.
			buffer[8] = (byte) (i / 256);
			buffer[9] = (byte) (i % 256);
			// Only the filled part is sent, so the length field is rewritten to pktOffset first.
			setBufferLength(pktOffset);
			lock(sAtts.ntOutputStream)
			{
				sAtts.ntOutputStream.write(buffer, 0, pktOffset);
			}
			// After sending, the write position is reset to the start of the payload so the buffer
			// can be reused.
			pktOffset = 10;
			availableBytesToSend = 0;
			isBufferFull = false;
		}

		protected internal virtual void  initialize(int i)
		{
			int i2;
			dataOff = (i2 = 10);
			dataLen = i - dataOff;
			dataFlags = 0;
			pktOffset = i2;
		}
		
		/// <summary>Change the buffer length after modifying the data. <br>
		/// Point buffer[0] is first byte and buffer[1] is second byte.
		/// </br>
		/// </summary>
		protected internal virtual void  setBufferLength(int i)
		{
			buffer[0] = (byte) (i / 256);
			buffer[1] = (byte) (i % 256);
		}
		
		/// <summary>this <code>send</code> method puts the header into the buffer and sends buffer out.</summary>
		protected internal override void  send()
		{
			send(0);
		}
	}
}
