/*
 * Negotiates data type representations with the server during session setup. The constructor fills
 * fixed capability arrays and the representation table. It then overwrites the client character
 * set IDs and flags from the marshaling engine, so setMarshalingEngine must run before those
 * reads. marshal sends the TTC code, both character set IDs, the flags, the two capability arrays
 * when the server protocol version is 6 or more, and the representation table. receive expects
 * reply code 2, consumes the server's representation list with validTypeReps, and then records
 * base representations in the engine's type table.
 */
#pragma warning disable 109

namespace oracle.jdbc.driver{
	using System.Runtime.CompilerServices;
	using ByteCodeHelper = IKVM.Runtime.ByteCodeHelper;
	using SQLException = java.sql.SQLException;


	internal sealed class T4C8TTIdty : T4CTTIMsg
	{
		/// <summary>
		/// Character set IDs sent for input and output. The constructor's initial value of 1 is
		/// replaced by the client character set.
		/// </summary>
		internal short cliRIN;
		internal short cliROUT;
		/// <summary>
		/// Single-bit values from 1 to 64, so several can be combined in one flags value.
		/// </summary>
		internal const int TTCLXMULTI = 1;
		internal const int TTCLXMCONV = 2;
		internal const int TTCLXNOCNV = 4;
		internal const int TTCLXPCEFC = 8;
		internal const int TTCLXSCSID = 16;
		internal const int TTCLXSIGNCNV = 32;
		internal const int TTCLXRSBCF = 64;
		internal byte cliFlags;
		internal int NUMTYPES;
		
		/// <summary>
		/// CTcap carries TTC_FLD_VSN_820 in its second byte, and RTcap carries TTC_FLD_VSN_902 as
		/// its only byte.
		/// </summary>
		internal const byte TTC_FLD_VSN_820 = 1;
		internal const byte TTC_FLD_VSN_902 = 2;
		internal const byte TTC_FLD_VSN_1000 = 3;
		internal const byte TTC_FLD_VSN_MAX = 3;
		
		internal const byte KPULMAXL = 6;
		
		/// <summary>
		/// Each group below uses one bit per value, from 1 to 128, so the values can be ORed into
		/// one capability byte.
		/// </summary>
		internal const byte KPCCAP_CTB_TTC1_EOCS = 1;
		internal const byte KPCCAP_CTB_TTC1_PBLB = 2;
		internal const byte KPCCAP_CTB_TTC1_FNTY = 4;
		internal const byte KPCCAP_CTB_TTC1_INRC = 8;
		internal const byte KPCCAP_CTB_TTC1_FCSC = 16;
		internal const byte KPCCAP_CTB_TTC1_FBVC = 32;
		internal const byte KPCCAP_CTB_TTC1_NTEC = 64;
		internal const byte KPCCAP_CTB_TTC1_RSHP = 128;
		
		internal const byte KPCCAP_CTB_OCI1_DTME = 1;
		internal const byte KPCCAP_CTB_OCI1_NOMIP = 2;
		internal const byte KPCCAP_CTB_OCI1_PDFC = 4;
		internal const byte KPCCAP_CTB_OCI1_FEXF = 8;
		internal const byte KPCCAP_CTB_OCI1_FSAP = 16;
		internal const byte KPCCAP_CTB_OCI1_BFLTDBL = 32;
		internal const byte KPCCAP_CTB_OCI1_CPSSDML = 64;
		internal const byte KPCCAP_CTB_OCI1_APCTX = 128;
		
		internal const byte KOLE_LOB_CAP_UB8_SIZE = 1;
		
		internal const byte KOLE_LOB_CAP_ENCS = 2;
		
		internal const byte KOLE_LOB_CAP_DIL = 4;
		
		internal const byte KOLE_LOB_CAP_TMPLOC_SZ = 8;
		/// <summary>
		/// 15 is the OR of the four LOB capability bits 1, 2, 4 and 8.
		/// </summary>
		internal const byte KOLE_LOB_CAP_ALL = 15;
		
		internal const byte KOPT_VNFT = (byte)(1 | 2);
		
		internal const byte KPCCAP_CTB_TTC2_ZLNP = 4;
		/// <summary>
		/// Each capability array goes out after its length, written with marshalUB1 as one unsigned
		/// byte, so neither array can exceed 255 entries.
		/// </summary>
		internal byte[] CTcap;
		internal byte[] RTcap;
		/// <summary>
		/// The whole table is written unchanged by marshalTypeReps, with no length prefix, and its
		/// final byte is 0.
		/// </summary>
		internal byte[] typeReps10;
		
		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		public const string BUILD_DATE = "Sat_Feb__2_11:39:38_PST_2008";
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void  marshalTypeReps()
		{
			meg.marshalB1Array(typeReps10);
		}
		
		/// <summary>
		/// Consumes the server's reply byte by byte until a zero arrives where an entry starts. In
		/// state 0 a zero ends the list, and any other value moves to state 1. In state 1 a nonzero
		/// byte sets temp to 1, the next byte resets temp to 0 whatever its value, and a zero while
		/// temp is 0 returns to state 0. Example: the bytes 5, 7, 9, 0, 0 move to state 1, set temp
		/// to 1, reset it to 0, return to state 0 and then return true.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal bool  validTypeReps()
		{
			int state = 0;
			int temp = 0;

			while (true)
			{
				// The sbyte cast turns values above 127 negative, but only comparisons with zero
				// matter here.
				int rep = (sbyte) meg.unmarshalUB1();

				switch (state)
				{

					case 0: 
						if (rep == 0)
						{
							return true;
						}
						state = 1;
						break;
					
					case 1: 
						switch (temp)
						{
							case 0: 
								if (rep == 0)
								{
									state = 0;
								}
								else
								{
									temp = 1;
								}
								
								break;
							
							case 1: 
								temp = 0;
								break;
							
							default: 
								break;
							
						}
						break;
				}
			}

		}
		
		/// <summary>
		/// Called from receive after the server list is consumed. Entry 0 of the engine's type
		/// table gets 0 and entries 1 through 4 get 1.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void  setBasicTypes(T4CTypeRep types)
		{
			types.setRep(0, 0);
			types.setRep(1, 1);
			types.setRep(2, 1);
			types.setRep(3, 1);
			types.setRep(4, 1);
		}
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void  marshal()
		{
			marshalTTCcode();
			meg.marshalUB2(cliRIN);
			meg.marshalUB2(cliROUT);
			meg.marshalUB1((sbyte) cliFlags);
			// Only servers at protocol version 6 or above receive the capability arrays. Older
			// servers get the representation table right after the flags.
			if (meg.proSvrVer >= 6)
			{
				meg.marshalUB1((short) CTcap.Length);
				meg.marshalB1Array(CTcap);
				meg.marshalUB1((short) RTcap.Length);
				meg.marshalB1Array(RTcap);
			}
			marshalTypeReps();
		}
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void  receive()
		{
			// Reply code 2 is the only one accepted. Any other code raises error 401 before any
			// representation byte is read.
			int tmp = meg.unmarshalSB1();
			if (tmp != 2)
			{
				 
				DatabaseError.throwSqlException(401);
			}
			if (!validTypeReps())
			{
				 
				DatabaseError.throwSqlException(411);
			}
			setBasicTypes(meg.types);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		internal T4C8TTIdty(T4CMAREngine mare):base((byte) 2)
		{
			// These initial character set IDs and flags are overwritten at the end of the
			// constructor.
			cliRIN = (short) 1;
			cliROUT = (short) 1;
			cliFlags = (byte) 0;
			NUMTYPES = 175;
			CTcap = new byte[]{KPULMAXL, TTC_FLD_VSN_820, 0, 0, 0, 1, 1, 3, 1, 1, 1, 1, 1, 1, 0, 40, 144, 3, 7, 3, 0, 1, 0, KOLE_LOB_CAP_ALL, 1, 0, 4, 0, 0};
			
			RTcap = new byte[]{TTC_FLD_VSN_902};

			typeReps10 = new byte[]{
				1, 1, 1, 0, 2, 2, 10, 0, 8, 8, 1, 0, 12, 12, 10, 0,
				100, 100, 1, 0, 21, 100, 1, 0, 101, 101, 1, 0, 22, 101, 1, 0,
				23, 23, 1, 0, 24, 24, 1, 0, 25, 25, 1, 0, 26, 26, 1, 0,
				27, 27, 1, 0, 28, 28, 1, 0, 29, 29, 1, 0, 30, 30, 1, 0,
				31, 31, 1, 0, 32, 32, 1, 0, 33, 33, 1, 0, 10, 10, 1, 0,
				11, 11, 1, 0, 34, 34, 1, 0, 35, 35, 1, 0, 36, 36, 1, 0,
				37, 37, 1, 0, 38, 38, 1, 0, 40, 40, 1, 0, 41, 41, 1, 0,
				42, 42, 1, 0, 43, 43, 1, 0, 44, 44, 1, 0, 45, 45, 1, 0,
				46, 46, 1, 0, 47, 47, 1, 0, 48, 48, 1, 0, 49, 49, 1, 0,
				50, 50, 1, 0, 51, 51, 1, 0, 52, 52, 1, 0, 53, 53, 1, 0,
				54, 54, 1, 0, 55, 55, 1, 0, 56, 56, 1, 0, 57, 57, 1, 0,
				58, 58, 1, 0, 59, 59, 1, 0, 60, 60, 1, 0, 61, 61, 1, 0,
				62, 62, 1, 0, 63, 63, 1, 0, 64, 64, 1, 0, 65, 65, 1, 0,
				66, 66, 1, 0, 67, 67, 1, 0, 71, 71, 1, 0, 72, 72, 1, 0,
				73, 73, 1, 0, 75, 75, 1, 0, 77, 77, 1, 0, 78, 78, 1, 0,
				79, 79, 1, 0, 80, 80, 1, 0, 81, 81, 1, 0, 82, 82, 1, 0,
				83, 83, 1, 0, 84, 84, 1, 0, 85, 85, 1, 0, 86, 86, 1, 0,
				87, 87, 1, 0, 89, 89, 1, 0, 90, 90, 1, 0, 92, 92, 1, 0,
				93, 93, 1, 0, 98, 98, 1, 0, 99, 99, 1, 0, 103, 103, 1, 0,
				107, 107, 1, 0, 117, 117, 1, 0, 120, 120, 1, 0, 124, 124, 1, 0,
				125, 125, 1, 0, 126, 126, 1, 0, 127, 127, 1, 0, 128, 128, 1, 0,
				129, 129, 1, 0, 130, 130, 1, 0, 131, 131, 1, 0, 132, 132, 1, 0,
				133, 133, 1, 0, 134, 134, 1, 0, 135, 135, 1, 0, 136, 136, 1, 0,
				137, 137, 1, 0, 138, 138, 1, 0, 139, 139, 1, 0, 140, 140, 1, 0,
				141, 141, 1, 0, 142, 142, 1, 0, 143, 143, 1, 0, 144, 144, 1, 0,
				145, 145, 1, 0, 148, 148, 1, 0, 149, 149, 1, 0, 150, 150, 1, 0,
				151, 151, 1, 0, 153, 153, 1, 0, 157, 157, 1, 0, 158, 158, 1, 0,
				159, 159, 1, 0, 160, 160, 1, 0, 161, 161, 1, 0, 162, 162, 1, 0,
				163, 163, 1, 0, 164, 164, 1, 0, 165, 165, 1, 0, 166, 166, 1, 0,
				167, 167, 1, 0, 168, 168, 1, 0, 169, 169, 1, 0, 170, 170, 1, 0,
				171, 171, 1, 0, 173, 173, 1, 0, 174, 174, 1, 0, 175, 175, 1, 0,
				176, 176, 1, 0, 177, 177, 1, 0, 180, 180, 1, 0, 181, 181, 1, 0,
				182, 182, 1, 0, 183, 183, 1, 0, 208, 208, 1, 0, 231, 231, 1, 0,
				233, 233, 1, 0, 3, 2, 10, 0, 4, 2, 10, 0, 5, 1, 1, 0,
				6, 2, 10, 0, 7, 2, 10, 0, 9, 1, 1, 0, 13, 0, 14, 0,
				15, 23, 1, 0, 16, 0, 17, 0, 18, 0, 19, 0, 20, 0, 21, 0,
				22, 0, 39, 120, 1, 93, 1, 38, 1, 0, 58, 0, 68, 2, 10, 0,
				69, 0, 70, 0, 74, 0, 76, 0, 88, 0, 91, 2, 10, 0, 94, 1,
				1, 0, 95, 23, 1, 0, 96, 96, 1, 0, 97, 96, 1, 0, 102, 102,
				1, 0, 104, 0, 105, 0, 106, 106, 1, 0, 107, 0, 108, 109, 1, 0,
				109, 109, 1, 0, 110, 111, 1, 0, 111, 111, 1, 0, 112, 112, 1, 0,
				113, 113, 1, 0, 114, 114, 1, 0, 115, 115, 1, 0, 116, 102, 1, 0,
				118, 0, 119, 0, 121, 0, 122, 0, 123, 0, 136, 0, 140, 0, 146, 146,
				1, 0, 147, 0, 152, 2, 10, 0, 153, 2, 10, 0, 154, 2, 10, 0,
				155, 1, 1, 0, 156, 12, 10, 0, 172, 2, 10, 0, 174, 0, 194, 194,
				1, 0, 211, 211, 1, 0, 237, 237, 1, 0, 0};

			// This must come before the following lines, which read meg's converter and type
			// table.
			setMarshalingEngine(mare);

			cliRIN = meg.conv.getClientCharSet();
			cliROUT = meg.conv.getClientCharSet();
			// The engine flags are narrowed to a byte, so any higher bits are dropped.
			cliFlags = (byte) meg.types.getFlags();
		}

		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

	}
}
