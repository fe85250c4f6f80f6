/*
 * Handles one negotiation exchange with the server through the shared marshaling engine meg.
 * marshal writes the message code, then the client's fixed version bytes and client string.
 * receive reads the reply: it checks the leading byte, maps the server protocol version to
 * oVersion and copies it into meg, records character set id and flags, and skips the character set
 * graph. For version 5 or later it also pulls NCHAR_CHARSET out of a length-prefixed block. The
 * getters and printServerInfo only report what receive stored, so they show server data only after
 * receive has returned, which svrInfoAvailable marks.
 */
using java.io;
using java.lang;
using java.sql;

namespace oracle.jdbc.driver
{
	[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Super)]
	internal sealed class T4C8TTIpro : T4CTTIMsg
	{
		internal short svrCharSet;

		/// <summary>
		/// Element count of the server's character set graph; receive reads it and skips 5 bytes
		/// per element without keeping them.
		/// </summary>
		internal short svrCharSetElem;

		internal byte svrFlags;

		internal byte[] proSvrStr;

		internal byte proSvrVer;

		/// <summary>
		/// Stays -1 from the constructor until receive maps the protocol version to 7230, 8030 or
		/// 8100.
		/// </summary>
		internal short oVersion;

		/// <summary>
		/// Set by receive once charset, flags and element count are read; printServerInfo checks it
		/// before reading proSvrStr, which is null until receive fills it.
		/// </summary>
		internal bool svrInfoAvailable;

		internal byte[] proCliVerTTC8;

		internal byte[] proCliStrTTC8;

		/// <summary>
		/// Stays 0 unless the server protocol version is 5 or more.
		/// </summary>
		internal short NCHAR_CHARSET;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public new const string BUILD_DATE = "Sat_Feb__2_11:39:38_PST_2008";

		[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Private | global::IKVM.Attributes.Modifiers.Static | global::IKVM.Attributes.Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		internal short getOracleVersion()
		{
			return this.oVersion;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			46,
			233,
			35,
			135,
			167,
			255,
			9,
			70,
			255,
			62,
			71,
			231,
			79,
			103
		})]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException",
			"java.io.IOException"
		})]
		internal T4C8TTIpro(T4CMAREngine t4cmarengine) : base(1)
		{
			this.oVersion = -1;
			this.svrInfoAvailable = false;
			// Both client arrays end in a 0 byte and are written whole by marshal.
			this.proCliVerTTC8 = new byte[]
			{
				6,
				5,
				4,
				3,
				2,
				1,
				0
			};
			this.proCliStrTTC8 = new byte[]
			{
				74,
				97,
				118,
				97,
				95,
				84,
				84,
				67,
				45,
				56,
				46,
				50,
				46,
				48,
				0
			};
			this.NCHAR_CHARSET = 0;
			this.setMarshalingEngine(t4cmarengine);
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			81,
			111,
			138,
			114,
			242,
			69,
			220,
			139,
			194,
			139,
			162,
			139,
			162,
			170,
			141,
			115,
			172,
			114,
			178,
			250,
			71,
			180,
			167,
			106,
			225,
			71,
			243,
			69,
			146,
			236,
			70,
			146,
			173,
			139,
			111,
			149,
			106,
			225,
			69,
			141,
			105,
			44,
			200,
			141,
			105,
			44,
			232,
			73
		})]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException",
			"java.io.IOException"
		})]
		internal void receive()
		{
			// The first byte of the reply must be 1; any other value raises SQL error 401 before
			// anything else is read.
			int code = (int)((sbyte)this.meg.unmarshalSB1());
			if (code != 1)
			{
				DatabaseError.throwSqlException(401);
			}
			this.proSvrVer = (byte)((sbyte)this.meg.unmarshalSB1());
			// Copied into the engine before the switch validates it, so meg holds the server
			// version even when the switch below throws.
			this.meg.proSvrVer = (byte)this.proSvrVer;
			// Only versions 4, 5 and 6 are accepted; e.g. 5 gives oVersion 8030, and 7 raises
			// error 444.
			switch ((sbyte)this.proSvrVer)
			{
			case 4:
				this.oVersion = 7230;
				break;
			case 5:
				this.oVersion = 8030;
				break;
			case 6:
				this.oVersion = 8100;
				break;
			default:
				DatabaseError.throwSqlException(444);
				break;
			}
			// One byte between the version and the server string is read and discarded.
			this.meg.unmarshalSB1();
			this.proSvrStr = this.meg.unmarshalTEXT(50);
			this.oVersion = this.getOracleVersion();
			this.svrCharSet = (short)this.meg.unmarshalUB2();
			this.svrFlags = (byte)((sbyte)this.meg.unmarshalUB1());
			// Read as UB2 but cast through short, so values above 32767 become negative and the
			// graph bytes are not skipped.
			int elementCount = (int)((short)this.meg.unmarshalUB2());
			this.svrCharSetElem = (short)elementCount;
			if (elementCount > 0)
			{
				// The graph itself is discarded at 5 bytes per element; e.g. 3 elements consume 15
				// bytes.
				this.meg.unmarshalNBytes((int)(this.svrCharSetElem * 5));
			}
			this.svrInfoAvailable = true;
			if ((int)((sbyte)this.proSvrVer) >= 5)
			{
				// The length UB2 is decoded with representation 0 for type 1, and the previous
				// representation is restored right after, so later reads keep using the one set
				// before.
				int rep = (int)((sbyte)this.meg.types.getRep(1));
				this.meg.types.setRep(1, 0);
				int length = this.meg.unmarshalUB2();
				this.meg.types.setRep(1, (byte)rep);
				byte[] data = this.meg.unmarshalNBytes(length);
				// data[5] and data[6] are read as unsigned bytes and added to 6 to find the
				// charset; e.g. 2 and 3 give offset 11, so the NCHAR id is data[14] as high byte
				// and data[15] as low byte.
				int offset = 6 + (int)data[5] + (int)data[6];
				this.NCHAR_CHARSET = (short)(((int)data[offset + 3] & 255) << 8);
				this.NCHAR_CHARSET = (short)((int)this.NCHAR_CHARSET | ((int)data[offset + 4] & 255));
				if ((int)((sbyte)this.proSvrVer) >= 6)
				{
					// Version 6 adds two counted lists, each a UB1 count followed by that many UB1
					// values, which are read and dropped.
					int count = this.meg.unmarshalUB1();
					for (int i = 0; i < count; i++)
					{
						this.meg.unmarshalUB1();
					}
					count = this.meg.unmarshalUB1();
					for (int j = 0; j < count; j++)
					{
						this.meg.unmarshalUB1();
					}
				}
			}
		}

		internal short getCharacterSet()
		{
			return this.svrCharSet;
		}

		internal short getncharCHARSET()
		{
			return this.NCHAR_CHARSET;
		}

		internal byte getFlags()
		{
			return (byte)((sbyte)this.svrFlags);
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			160,
			185,
			134,
			113,
			209
		})]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException",
			"java.io.IOException"
		})]
		internal void marshal()
		{
			// The message code comes first, then the version bytes, then the client string; the
			// order is fixed.
			this.marshalTTCcode();
			this.meg.marshalB1Array(this.proCliVerTTC8);
			this.meg.marshalB1Array(this.proCliStrTTC8);
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			160,
			200,
			174,
			139,
			130,
			159,
			10,
			159,
			9,
			134,
			139,
			106,
			149,
			111,
			159,
			9,
			159,
			10,
			191,
			9,
			208,
			142,
			142
		})]
		internal void printServerInfo(int c, int p, int tag)
		{
			OracleLog.print(this, c, p, tag, " ---- Server's Information ---- ");
			if (this.svrInfoAvailable)
			{
				int num = 0;
				OracleLog.print(this, c, p, tag, "Protocol version :" + (int)((sbyte)this.proSvrVer));
				OracleLog.print(this, c, p, tag, "oVersion :" + (int)this.oVersion);
				java.io.StringWriter stringWriter = new java.io.StringWriter();
				stringWriter.write("Protocol string  :");
				while (num < this.proSvrStr.Length)
				{
					// Each byte is sign-extended before widening to a char, so bytes 128 and up
					// print as chars 0xFF80 to 0xFFFF; e.g. 0x80 becomes 0xFF80.
					stringWriter.write((int)(ushort)(sbyte)this.proSvrStr[num++]);
				}
				OracleLog.print(this, c, p, tag, stringWriter.toString());
				OracleLog.print(this, c, p, tag, "Caracter Set ID  :" + (int)this.svrCharSet);
				OracleLog.print(this, c, p, tag, "Remote flags     :" + (int)((sbyte)this.svrFlags));
				OracleLog.print(this, c, p, tag, "Number of Elements in Server's Character Set Graph :" + (int)this.svrCharSetElem);
				OracleLog.print(this, c, p, tag, "Don't expect the graph, we threw it away :-)");
			}
			else
			{
				OracleLog.print(this, c, p, tag, " Not Available !!");
			}
			OracleLog.print(this, c, p, tag, " ---- -------------------- ---- ");
		}
	}
}
