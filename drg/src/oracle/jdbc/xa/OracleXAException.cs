/*
 * An XAException that also keeps the Oracle error it came from. The packed error code is split
 * into primary, its low 16 bits, and secondary, the bits above them. The XA code is either given
 * directly or derived by errorConvert from the low 16 bits. getXAErrorMessage turns an XA code
 * into fixed text, and unknown codes get a generic message.
 */
using System;
using System.Runtime.Serialization;
using IKVM.Attributes;
using IKVM.Runtime;
using javax.transaction.xa;

namespace oracle.jdbc.xa
{
	[Serializable]
	public class OracleXAException : XAException
	{
		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		[LineNumberTable(new byte[]
		{
			159, 186, 238, 47, 103, 103, 231, 84, 
			108, 109, 106
		})]
		public OracleXAException(int errorCode) : base(errorConvert(errorCode))
		{
			this.xaError = 0;
			this.primary = 0;
			this.secondary = 0;
			this.xaError = OracleXAException.errorConvert(errorCode);
			// For errorCode 61759668, which is 942 * 65536 + 24756, primary is 24756, secondary is
			// 942, and errorConvert gives -4. The shift is arithmetic, so a negative errorCode
			// yields a negative secondary.
			this.primary = (errorCode & 65535);
			this.secondary = errorCode >> 16;
		}

		[LineNumberTable(new byte[]
		{
			6, 233, 35, 103, 103, 231, 93, 103, 
			109, 106
		})]
		public OracleXAException(int errorCode, int xae) : base(xae)
		{
			this.xaError = 0;
			this.primary = 0;
			this.secondary = 0;
			this.xaError = xae;
			// The given xae is used as is, without errorConvert.
			this.primary = (errorCode & 65535);
			this.secondary = errorCode >> 16;
		}

		public static int errorConvert(int errorCode, int defaultXAE)
		{
			// Only the low 16 bits select the case, so codes that carry a secondary error in their
			// upper bits still map; anything unlisted returns defaultXAE.
			switch (errorCode & 65535)
			{
			case 1033:
			case 1034:
			case 1041:
			case 1089:
			case 1090:
			case 3113:
			case 3114:
			case 12571:
			case 17002:
			case 17410:
			case 24768:
				return -7;
			case 2056:
			case 17448:
			case 24763:
			case 24769:
			case 24770:
			case 24775:
			case 24776:
				return -6;
			case 2091:
			case 2092:
			case 24761:
				return 100;
			case 24756:
				return -4;
			case 24764:
				return 7;
			case 24765:
				return 6;
			case 24766:
				return 5;
			case 24767:
				return 3;
			case 25351:
				return 4;
			default:
				return defaultXAE;
			}
		}

		[LineNumberTable(69)]
		public static int errorConvert(int errorCode)
		{
			// Unlisted codes fall back to -3, whose text from getXAErrorMessage is the resource
			// manager error message.
			return OracleXAException.errorConvert(errorCode, -3);
		}

		[LineNumberTable(new byte[]
		{
			159, 176, 232, 57, 103, 103, 231, 69
		})]
		public OracleXAException()
		{
			// The no-argument form leaves all three values at zero.
			this.xaError = 0;
			this.primary = 0;
			this.secondary = 0;
		}

		public virtual int getXAError()
		{
			return this.xaError;
		}

		public virtual int getOracleError()
		{
			// Returns the low 16 bits of the packed code; getOracleSQLError returns the bits above
			// them.
			return this.primary;
		}

		public virtual int getOracleSQLError()
		{
			return this.secondary;
		}

		public static string getXAErrorMessage(int errorCode)
		{
			// Keyed by the XA code, not the Oracle error; any code without a case, including 0,
			// returns Internal XA Error.
			switch (errorCode)
			{
			case -9:
				return "The resource manager is doing work outside global transaction.";
			case -8:
				return "The XID already exists.";
			case -7:
				return "Resource manager is unavailable.";
			case -6:
				return "Routine was invoked in an inproper context.";
			case -5:
				return "Invalid arguments were given.";
			case -4:
				return "The XID is not valid.";
			case -3:
				return "A resource manager error has occured in the transaction branch.";
			case -2:
				return "Asynchronous operation already outstanding.";
			case 3:
				return "The transaction branch has been read-only and has been committed.";
			case 4:
				return "Routine returned with no effect and may be reissued.";
			case 5:
				return "The transaction branch has been heuristically committed and rolled back.";
			case 6:
				return "The transaction branch has been heuristically rolled back.";
			case 7:
				return "The transaction branch has been heuristically committed.";
			case 8:
				return "The transaction branch may have been heuristically completed.";
			case 9:
				return "Resumption must occur where suspension occured.";
			case 100:
				return "The inclusive lower bound oof the rollback codes.";
			case 101:
				return "Rollback was caused by communication failure.";
			case 102:
				return "A deadlock was detected.";
			case 103:
				return "A condition that violates the integrity of the resource was detected.";
			case 104:
				return "The resource manager rolled back the transaction branch for a reason not on this list.";
			case 105:
				return "A protocol error occured in the resource manager.";
			case 106:
				return "A transaction branch took too long.";
			case 107:
				return "The inclusive upper bound of the rollback error code.";
			default:
				return "Internal XA Error";
			}
		}

		[HideFromJava]
		protected OracleXAException(SerializationInfo A_0, StreamingContext A_1) : base(A_0, A_1)
		{
		}

		private int xaError;

		private int primary;

		private int secondary;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:41_PST_2008";
	}
}
