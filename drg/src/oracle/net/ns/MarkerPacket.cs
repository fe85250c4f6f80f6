using System;
namespace oracle.net.ns
{
	using System.Runtime.CompilerServices;
	/// <summary>Subclass of the class <code>Packet</code>.<br>
    /// Hierarchy:<code> MarkerPacket -> Packet -> Object</code>
	/// </summary>
	public class MarkerPacket:Packet, SQLnetDef
	{
		/// <summary>the marker type</summary>
		protected internal int type;
		/// <summary>the marker data.</summary>
		protected internal int data;
		
		/// <summary>record reset status.</summary>
		private bool isReset;
		
		/// <summary>record releasement status.</summary>
		private bool isBreak;
		
		/// <summary>This  method peeks the buffer. </summary>
		public MarkerPacket(Packet p):base(p)
		{
			// The marker type is at offset 8: type 1 with data byte 2 means reset, any other data
			// byte means break, type 0 means break, and any other type raises error 205.
			this.type = (sbyte) buffer[8];
			switch (type)
			{
				
				case 1:  {
						data = (sbyte) buffer[10];
						if (data == 2)
						{
							this.isReset = true;
						}
						else
						{
							this.isBreak = true;
						}
						break;
					}
				
				case 0:  {
						data = 0;
						this.isBreak = true;
						break;
					}
				
				default: 
					{
						throw new NetException(205);
					}
				
			}
		}
		
		public virtual bool isBreakPkt()
		{
			return isBreak;
		}
		
		/// <summary>This method creates buffer to hold data revieved from server or hold the data needs to be sent. </summary>
		public MarkerPacket(SessionAtts sa, int i):base(sa)
		{
			// Builds an 11-byte packet of type 12; byte 8 marks a type 1 marker and byte 10
			// carries the caller's marker value.
			this.createBuffer(11, 12, 0);
			buffer[4] = 12;
			buffer[8] = 1;
			buffer[10] = (byte) i;
		}
	}
}
