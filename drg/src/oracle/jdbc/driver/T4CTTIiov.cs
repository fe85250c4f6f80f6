/*
 * Reads the bind direction vector that follows a row header and builds accessors for output binds.
 * unmarshalV10 first lets rxh read its header (handing it rxd) and takes numRqsts as the bind
 * count. It then reads one signed byte per bind, keeps only its in (32) and out (16) bits in
 * iovector, and counts in and out binds. processRXD walks such a vector and allocates accessors
 * through the statement for out binds that lack one, growing the array when needed. It also flags
 * existing accessors of binds that are not out. getIOVector and isIOVectorEmpty expose the vector
 * and are only meaningful after unmarshalV10.
 */
using java.sql;
using oracle.jdbc.driver;
using oracle.jdbc.oracore;

namespace oracle.jdbc.driver
{
	[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Super)]
	internal sealed class T4CTTIiov : T4CTTIMsg
	{
		internal T4C8TTIrxh rxh;

		internal T4CTTIrxd rxd;

		internal byte bindtype;

		internal byte[] iovector;

		internal int bindcnt;

		/// <summary>
		/// inbinds and outbinds are zeroed only by the constructor, so repeated unmarshalV10 calls
		/// on one instance keep adding to them.
		/// </summary>
		internal int inbinds;

		internal int outbinds;

		internal const byte BV_IN_V = 32;

		internal const byte BV_OUT_V = 16;

		[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Private | global::IKVM.Attributes.Modifiers.Static | global::IKVM.Attributes.Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public new const string BUILD_DATE = "Sat_Feb__2_11:39:39_PST_2008";

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			12,
			232,
			43,
			167,
			103,
			103,
			231,
			82,
			135,
			103,
			103
		})]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException",
			"java.io.IOException"
		})]
		internal T4CTTIiov(T4CMAREngine t4cmarengine, T4C8TTIrxh t4c8ttirxh, T4CTTIrxd t4cttirxd)
		{
			this.bindtype = 0;
			this.bindcnt = 0;
			this.inbinds = 0;
			this.outbinds = 0;
			this.setMarshalingEngine(t4cmarengine);
			this.rxh = t4c8ttirxh;
			this.rxd = t4cttirxd;
		}

		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException",
			"java.io.IOException"
		})]
		internal void init()
		{
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			160,
			81,
			145,
			241,
			82,
			145,
			206,
			249,
			69,
			234,
			70,
			141,
			115,
			174,
			141,
			115,
			238,
			40,
			233,
			99
		})]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.io.IOException",
			"java.sql.SQLException"
		})]
		internal void unmarshalV10()
		{
			this.rxh.unmarshalV10(this.rxd);
			this.bindcnt = this.rxh.numRqsts;
			// A fresh zeroed vector on each call; each slot later gets only bits 32 and 16 ORed
			// in.
			this.iovector = new byte[this.bindcnt];
			int index = 0;
			while (true)
			{
				if (index >= this.bindcnt)
				{
					break;
				}
				int type = (int)((sbyte)this.meg.unmarshalSB1());
				this.bindtype = (byte)type;
				// A zero direction byte raises SQL error 401; a nonzero byte with neither bit,
				// such as 64, is accepted and leaves the slot 0.
				if (type == 0)
				{
					DatabaseError.throwSqlException(401);
				}
				// The bits are tested independently: 48 sets both, so the slot becomes 48 and both
				// counters rise.
				if (((int)this.bindtype & (int)T4CTTIiov.BV_IN_V) > 0)
				{
					this.iovector[index] = (byte)((int)this.iovector[index] | 32);
					this.inbinds++;
				}
				if (((int)this.bindtype & (int)T4CTTIiov.BV_OUT_V) > 0)
				{
					this.iovector[index] = (byte)((int)this.iovector[index] | 16);
					this.outbinds++;
				}
				index++;
			}
		}

		[global::IKVM.Attributes.LineNumberTable((ushort)273)]
		internal bool isIOVectorEmpty()
		{
			// Throws NullReferenceException before unmarshalV10 has run; true when numRqsts was 0.
			return this.iovector.Length == 0;
		}

		internal byte[] getIOVector()
		{
			return this.iovector;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException",
			"java.io.IOException"
		})]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			54,
			135,
			139,
			252,
			73,
			234,
			69,
			173,
			130,
			101,
			130,
			239,
			73,
			167,
			148,
			135,
			131,
			106,
			137,
			133,
			138,
			133,
			137,
			102,
			233,
			61,
			232,
			70,
			230,
			70,
			166,
			246,
			70,
			233,
			159,
			184,
			233,
			160,
			79
		})]
		internal Accessor[] processRXD(Accessor[] accessors, int bindCount, byte[] bindBytes, char[] bindChars, short[] bindIndicators, int indicatorOffset, DBConversion conversion, byte[] tmpBytes, byte[] ioVector, java.io.InputStream[][] streams, byte[][][] datums, OracleTypeADT[][] otypes, OracleStatement oracleStatement, byte[] ibtBytes, char[] ibtChars, short[] ibtIndicators)
		{
			// A null vector returns accessors unchanged; the caller must use the returned array,
			// since it may be a new, larger one.
			if (ioVector != null)
			{
				for (int i = 0; i < ioVector.Length; i++)
				{
					if (((int)ioVector[i] & (int)T4CTTIiov.BV_OUT_V) != 0 && (accessors == null || accessors.Length <= i || accessors[i] == null))
					{
						// Each bind owns 10 indicator slots after a 5-slot offset; with
						// indicatorOffset 0 and i = 2 the type is read from bindIndicators[25],
						// masked to 0..65535.
						int indicatorIndex = indicatorOffset + 5 + 10 * i;
						int type = (int)bindIndicators[indicatorIndex + 0] & 65535;
						// Type 9 is allocated as type 1.
						if (type == 9)
						{
							type = 1;
						}
						Accessor accessor = oracleStatement.allocateAccessor(type, type, i, 0, 0, null, false);
						accessor.rowSpaceIndicator = null;
						if (accessor.defineType == 109 || accessor.defineType == 111)
						{
							accessor.setOffsets(1);
						}
						if (accessors == null)
						{
							accessors = new Accessor[i + 1];
							accessors[i] = accessor;
						}
						else
						{
							// A too-short array is replaced by one of length i + 1, with existing
							// non-null entries copied; e.g. length 2 and i = 4 give a 5-slot array
							// with slots 2 and 3 null. The continue skips the store below because
							// grown already holds the new accessor.
							if (accessors.Length <= i)
							{
								Accessor[] grown = new Accessor[i + 1];
								grown[i] = accessor;
								for (int j = 0; j < accessors.Length; j++)
								{
									if (accessors[j] != null)
									{
										grown[j] = accessors[j];
									}
								}
								accessors = grown;
								continue;
							}
							accessors[i] = accessor;
						}
					}
					else
					{
						// Binds without the out bit that already have an accessor are flagged
						// isUseLess rather than removed, so array length and indices stay as they
						// were.
						if (((int)ioVector[i] & (int)T4CTTIiov.BV_OUT_V) == 0 && accessors != null && i < accessors.Length && accessors[i] != null)
						{
							accessors[i].isUseLess = true;
						}
					}
				}
			}
			return accessors;
		}
	}
}
