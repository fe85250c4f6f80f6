/*
 * Handles the authentication part of service negotiation with the server. a() sets the service id,
 * sub-packet count and request status, picks drivers through i(), and grows the count per selected
 * driver. f() gives the byte size of the block that n() writes: version, magic, status, then each
 * driver's id and name. d() reads the reply and sets the active flag from its status.
 */
using System;
using oracle.net.ns;
namespace oracle.net.ano
{
	using System.Runtime.CompilerServices;
	
	/// <summary> This class performs authentication-specific processing of the service negotiation. </summary>
	public class AuthenticationService:Service, SQLnetDef, AnoServices
	{
		internal override int a(SessionAtts o)
		{
			base.a(o);
			service = 1;
			serviceSubPackets = 3;
			this.status = STATUS_REQUEST;
			this.status = STATUS_REQUEST;
			availableDrivers = new System.String[0];
			listOfDrivers = new System.String[0];
			level = 3;
			i(listOfDrivers, AnoServices.AUTH_CLASSNAME, level);
			// Each selected driver adds two sub-packets, its id byte and its name string, both
			// sent by n().
			serviceSubPackets += (selectedDrivers.Length * 2);
			return 0x0001;
		}
		
		internal override int f()
		{
			// Twenty bytes of fixed fields, then per driver 5 bytes plus 4 plus the name length;
			// one driver with a 6-character name gives 20+5+10=35.
			int i = 20;
			for (int i1 = 0; i1 < selectedDrivers.Length; i1++)
			{
				i += 5;
				i += (4 + AnoServices.AUTH_NAME[(sbyte) selectedDrivers[i1]].Length);
			}
			return i;
		}
		
		internal override void  b()
		{
			if (this.active)
			{
			}
		}
		
		public override bool isActive()
		{
			return this.active;
		}

		private int status;
		private bool active;
		internal const bool ENABLED = true;
		internal const int AUTH_LEVEL = 3;
		internal const int STATUS_F7FF = 63487;
		internal const int STATUS_NOT_ACTIVE = 64511;
		internal const int STATUS_FDFF = 65023;
		internal const int STATUS_FEFF = 65279;
		internal const int SERVICE_MAGIC = 57569;
		internal const int RESPONSE_SUB_PACKETS = 2;
		internal const int STATUS_REQUEST = 64767;
		internal const int STATUS_F9FF = 63999;
		internal const int STATUS_F8FF = 63743;
		
		public AuthenticationService()
		{
			this.active = false;
		}
		
		internal override void  d()
		{
			// The reply must hold exactly two sub-packets, version and status, or error 305 is
			// raised.
			if (numSubPackets != 2)
			{
				throw new NetException(305);
			}
			version = comm.receiveVersion();
			this.status = comm.receiveStatus();
			// STATUS_OK and STATUS_NOT_ACTIVE set the active flag; any other status raises error
			// 307.
			if (this.status == STATUS_OK)
			{
				for (int i = 0; i < (numSubPackets - 2) / 2; i++)
				{
					comm.receiveUB1();
					comm.receiveString();
					this.active = true;
				}
			}
			else if (this.status == STATUS_NOT_ACTIVE)
			{
				this.active = false;
			}
			else
			{
				throw new NetException(307);
			}
		}
		
		internal override void  n()
		{
			comm.sendVersion();
			comm.sendUB2(SERVICE_MAGIC);
			comm.sendStatus(this.status);
			for (int i = 0; i < selectedDrivers.Length; i++)
			{
				comm.sendUB1((sbyte) selectedDrivers[i]);
				comm.sendString(AnoServices.AUTH_NAME[(sbyte) selectedDrivers[i]]);
			}
		}

		internal const int STATUS_OK = 64255;
    }
}
