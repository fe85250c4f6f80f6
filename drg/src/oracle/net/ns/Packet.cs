using System;
namespace oracle.net.ns
{
	using System.Runtime.CompilerServices;
	
	/// <summary>The class <code>Packet</code> defines all necessary methods for
	/// managing data packets. Controls de receiving and sending data packets
	/// and supply the class <code>DataPacket</code> to deal with request and
	/// response packets. This class only deal with the low level of SQL*NET protocol.
	/// This class record several session attributes.<br>
	/// Hierarchy:<code> DataPacket -> Packet -> Object</code>
	/// </summary>
	public class Packet : global::System.Object, SQLnetDef
	{
		/// <summary><code>receive</code> method receives SQL*NET packets.
		/// The header is read and checked first, then the rest of the packet
		/// is read into the buffer.
		/// header[2] and header[3] in the packet is not used by the driver.
		/// </summary>
		protected internal virtual void  receive()
		{
			// The read loop must fill all 8 header bytes before any field is parsed, because the
			// stream may return fewer bytes than requested.
			int i = 0;
			while (i < header.Length)
			{
				try
				{
					// A read result of zero or less means the stream ended mid-header, which is
					// reported as error 0; a timeout during the header read becomes error 504.
					if ((i += sAtts.ntInputStream.read(header, i, header.Length - i)) <= 0)
					{
						throw new NetException(0);
					}
				}
				catch (java.io.InterruptedIOException)
				{
					throw new NetException(504);
				}
			}
			
			// The first two header bytes hold the packet length big-endian, so 0x01 0x2C gives
			// 300; bytes 2 and 3 are read but never used.
			length = header[0];
			length <<= 8;
			length |= (int) (header[1] & 0xff);
			type = (sbyte) header[4];
			flags = (sbyte) header[5];
			// Packet types above 19 are rejected before the length checks.
			if (type > 19)
			{
				throw new NetException(204);
			}
			// The length may not exceed 32767 or the negotiated sdu, so the body always fits a
			// buffer sized to sdu.
			if (length > 32767 || length > sdu)
			{
				throw new NetException(203);
			}
			// Anything shorter than the 8-byte header cannot be a valid packet.
			if (length < 8)
			{
				throw new NetException(207);
			}
			
			// The type and flag bytes are copied into the buffer because the body read below
			// starts at offset 8 (i is already 8) and never writes these header positions.
			buffer[5] = (byte) flags;
			buffer[4] = (byte) type;
			// Reads continue until the whole declared length is in the buffer; unlike the header
			// loop, a timeout here is swallowed and the read is retried.
			while (i < length)
			{
				try
				{
					if ((i += sAtts.ntInputStream.read(buffer, i, length - i)) <= 0)
					{
						throw new NetException(0);
					}
				}
				catch (java.io.InterruptedIOException)
				{
				}
			}
		}
		
		private int buffer2send;
		
		/// <summary>Maximum size of buffer. sdu is defined whonn both client
		/// and server connect to each other.
		/// </summary>
		protected internal int sdu;
		
		/// <summary>Maximum size of packets</summary>
		protected internal int tdu;
		
		/// <summary>The size of this packet</summary>
		protected internal int length;
		
		/// <summary>The type of this packet. types are defined in class <code>SQLnetDef</code></summary>
		public int type;
		
		/// <summary>flags</summary>
		protected internal int flags;
		
		/// <summary>The data size (unused space) of the packet.</summary>
		protected internal int dataLen;
		
		/// <summary>The offset of the data in the packet</summary>
		protected internal int dataOff;
		
		/// <summary>The data part of the packet.</summary>
		protected internal System.String data;
		
		/// <summary>The buffer of this packet.
		/// <dl>
		/// <dd>-TNS header --     8 bytes</dd>
		/// <dd>-Payload-- up to 32767 bytes</dd>
		/// </dl>
		/// </summary>
		protected internal byte[] buffer;
		
		/// <summary>The header of the packet</summary>
		protected internal byte[] header;
		
		/// <summary>record session parameters.</summary>
		public SessionAtts sAtts;
		
		/// <summary>
		/// The header array always holds 8 bytes, and sdu and tdu are fixed from the session when
		/// the packet is built.
		/// </summary>
		public Packet(SessionAtts sa)
		{
			header = new byte[8];
			sAtts = sa;
			sdu = sa.getSDU();
			tdu = sa.getTDU();
		}

		protected internal virtual void  createBuffer(int i)
		{
			buffer = new byte[i];
			// Store the buffer size big-endian in bytes 0-1; for example, 2048 becomes 8 and 0.
			buffer[0] = (byte) (i / 256);
			buffer[1] = (byte) (i % 256);
		}
		
		protected internal virtual void  createBuffer(int i1, int i2, int i3)
		{
			buffer = new byte[i1];
			buffer[0] = (byte) (i1 / 256);
			buffer[1] = (byte) (i1 % 256);
			// Byte 5 holds the flags and byte 4 holds the packet type, matching the offsets read
			// in receive.
			buffer[5] = (byte) i3;
			buffer[4] = (byte) i2;
		}
		
		/// <summary>TNS Packet creats a packet with only customized buffer size.</summary>
		public Packet(SessionAtts sa, int i):this(sa)
		{
			createBuffer(i);
		}
		
		/// <summary>TNS Packet creat a packet with customized packet type, flag with a customized buffer size.</summary>
		public Packet(SessionAtts sa, int i1, int i2, int i3):this(sa)
		{
			createBuffer(i1, i2, i3);
		}
		
		/// <summary>TNS packet creats dataFlags, data length and data offset, this instance packet gets the 
		/// rest packet setup-information from the input packet, do not create new buffer here!
		/// </summary>
		public Packet(Packet p):this(p.sAtts)
		{
			length = p.length;
			type = p.type;
			flags = p.flags;
			dataLen = p.dataLen;
			dataOff = p.dataOff;
			// The buffer is shared with the source packet, not copied, so writes through either
			// object are seen by both.
			buffer = p.buffer;
		}
		
		/// <summary><code>send </code> method writes the whole buffer to the output stream.
		/// The buffer size have been created in the packet creating methods.
		/// </summary>
		protected internal virtual void  send()
		{
			// Writes are serialized on the output stream so that packets from different threads do
			// not interleave.
			lock(sAtts.ntOutputStream)
			{
				sAtts.ntOutputStream.write(buffer, 0, buffer.Length);
			}
		}
		
		/// <summary>
		/// Extracts the data part of the packet into <code>data</code>, either from the buffer
		/// or from the input stream.
		/// </summary>
		protected internal virtual void  extractData()
		{
			if (dataLen <= 0)
			{
				data = "";
				return ;
			}
			// When the data offset lies inside the received packet, the data is taken from the
			// buffer; otherwise dataLen bytes are read from the session input stream.
			if (length > dataOff)
			{
				// ISO-8859-1 maps each byte to one char, so the string length equals dataLen.
				data = global::System.Text.Encoding.GetEncoding("ISO-8859-1").GetString(buffer, dataOff, dataLen);
				return ;
			}
			byte[] rtemp = new byte[dataLen];
			int r = 0;
			while (r < dataLen)
			{
				int n = sAtts.nsInputStream.read(rtemp, r, dataLen - r);
				if (n <= 0)
				{
					throw new NetException(0);
				}
				r += n;
			}
			data = global::System.Text.Encoding.GetEncoding("ISO-8859-1").GetString(rtemp);
		}
		
		/// <returns> the data part of the packet </returns>
		protected internal virtual System.String getData()
		{
			return data;
		}
		
		/// <summary>it is a tool to dump data in buffer into hexadecimal base format. </summary>
		protected internal virtual void  dump(byte[] barr, int i1, int i2)
		{
			int i = 0;
			global::java.lang.System.@out.println("Packet dump");
			global::java.lang.System.@out.println("buffer.length=" + barr.Length);
			global::java.lang.System.@out.println("offset       =" + i1);
			global::java.lang.System.@out.println("len          =" + i2);
			// Each pass prints one row of up to 8 bytes; i2 is compared as an end index, not as a
			// count from i1.
			for (int i3 = i1; i3 < i2; i3 += 8)
			{
				global::java.lang.System.@out.print("|");
				for (int i4 = 0; i4 < 8 && i < i2 - 1; i4++)
				{
					i = i3 + i4;
					oracle.net.nl.RepConversion.printInHex(barr[i]);
					global::java.lang.System.@out.print(" ");
				}
				
				global::java.lang.System.@out.println("|");
			}
			
			global::java.lang.System.@out.println("finish dump");
		}
	}
}
