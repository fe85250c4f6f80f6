/*
 * Describes one bind or column slot for the T4C protocol layer: its data type, flags, precision,
 * scale, maximum length, type OID, type version, character set and form of use. One of the init
 * overloads (plain types, PL/SQL index tables, ADT types, named-type accessors) fills the fields,
 * and marshal writes them to the T4CMAREngine in a fixed order. unmarshal reads the same layout
 * back from the engine. isOldSufficient checks whether an existing description can stand in for a
 * new one.
 */
using System;
using System.Runtime.CompilerServices;

using ikvm.lang;

using global::java.io;
using global::java.sql;

namespace oracle.jdbc.driver
{
	using SQLException = global::java.sql.SQLException;

	internal sealed class T4CTTIoac : global::java.lang.Object
	{
		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		internal const short UACFIND = 1;

		internal const short UACFALN = 2;

		internal const short UACFRCP = 4;

		internal const short UACFBBV = 8;

		internal const short UACFNCP = 16;

		internal const short UACFBLP = 32;

		internal const short UACFARR = 64;

		internal const short UACFIGN = 128;

		internal const short UACFNSCL = 1;

		internal const short UACFBUC = 2;

		internal const short UACFSKP = 4;

		internal const short UACFCHRCNT = 8;

		internal const short UACFNOADJ = 16;

		internal const short UACFCUS = 4096;

		internal static byte[] NO_BYTES;

		internal bool dvz;

		internal int ncs;

		internal short formOfUse;

		internal static int maxBindArrayLength;

		internal T4CMAREngine meg;

		/// <summary>
		/// Wire data type code; init and unmarshal remap some codes (11 and 104) so callers and the
		/// wire each see their own form.
		/// </summary>
		internal short oacdty;

		/// <summary>
		/// Flag bits from the UACF constants above; init uses 3 (UACFIND | UACFALN) and initIbt
		/// uses 67 (UACFARR | UACFALN | UACFIND).
		/// </summary>
		internal short oacflg;

		internal short oacpre;

		internal short oacscl;

		internal int oacmxl;

		/// <summary>
		/// Set only by unmarshal when the engine version is at least 9000; otherwise it keeps the
		/// zero from initialize_instance_fields.
		/// </summary>
		internal int oacmxlc;

		internal int oacmal;

		internal int oacfl2;

		internal byte[] oactoid;

		internal int oactoidl;

		internal int oacvsn;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:39_PST_2008";

		[MethodImpl(MethodImplOptions.NoInlining)]
		internal T4CTTIoac(T4CMAREngine engine)
		{
			initialize_instance_fields();
			this.meg = engine;
		}

		/// <summary>
		/// Field order must match what unmarshal reads. Both sides add a trailing 4-byte field when
		/// versionNumber &gt;= 9000, so the layout depends on the negotiated version.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void marshal()
		{
			this.meg.marshalUB1((int)this.oacdty);
			this.meg.marshalUB1((int)this.oacflg);
			this.meg.marshalUB1((int)this.oacpre);
			this.meg.marshalUB1((int)this.oacscl);
			this.meg.marshalUB4((long)this.oacmxl);
			this.meg.marshalSB4(this.oacmal);
			this.meg.marshalSB4(this.oacfl2);
			this.meg.marshalDALC(this.oactoid);
			this.meg.marshalUB2(this.oacvsn);
			this.meg.marshalUB2(this.ncs);
			this.meg.marshalUB1((int)this.formOfUse);
			if (this.meg.versionNumber >= 9000)
			{
				// A zero placeholder in the slot that unmarshal reads into oacmxlc.
				this.meg.marshalUB4(0L);
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void init(short dataType, int maxLength, short charSetId, short nCharSetId, short charSetForm)
		{
			int type = (int)dataType;
			int form = (int)charSetForm;
			int charSet = (int)charSetId;
			int nCharSet = (int)nCharSetId;

			// 3 = UACFIND | UACFALN.
			this.oacflg = 3;
			this.oacpre = 0;
			this.oacscl = 0;
			this.oacmal = 0;
			this.oacfl2 = 0;
			this.oacdty = (short)type;
			this.oacmxl = maxLength;

			// Codes 9 and 1 are stored as 1 while 96 is kept; all three get oacfl2 16. For
			// example, dataType 9 with maxLength 50 gives oacdty 1, oacmxl 50, oacfl2 16.
			if ((int)this.oacdty == 96 || (int)this.oacdty == 9 || (int)this.oacdty == 1)
			{
				if ((int)this.oacdty != 96)
				{
					this.oacdty = 1;
				}
				this.oacfl2 = 16;
			}
			else if ((int)this.oacdty == 104)
			{
				this.oacdty = 11;
			}
			else if ((int)this.oacdty == 102)
			{
				// Type 102 always gets a maximum length of 1, whatever the caller passed.
				this.oacmxl = 1;
			}

			this.oactoid = NO_BYTES;
			this.oactoidl = 0;
			this.oacvsn = 0;
			this.formOfUse = (short)form;
			this.ncs = charSet;

			// Runs after formOfUse is set, because isNType reads it: form 2 takes the national
			// character set id instead of charSetId.
			if (this.isNType())
			{
				this.ncs = nCharSet;
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void init(PlsqlIndexTableAccessor accessor)
		{
			this.initIbt((short)accessor.elementInternalType, accessor.maxNumberOfElements, accessor.elementMaxLen);
		}

		/// <summary>
		/// Describes an array bind: oacmal holds the element count and oacmxl the per-element
		/// length.
		/// </summary>
		internal void initIbt(short elementType, int maxNumberOfElements, int elementMaxLength)
		{
			int type = (int)elementType;

			// 67 = UACFARR | UACFALN | UACFIND, which marks the slot as an array.
			this.oacflg = 67;
			this.oacpre = 0;
			this.oacscl = 0;
			this.oacmal = maxNumberOfElements;
			this.oacfl2 = 0;
			this.oacmxl = elementMaxLength;
			this.oactoid = null;
			this.oacvsn = 0;
			this.ncs = 0;
			this.formOfUse = 0;

			switch (type)
			{
				case 9:
				case 96:
				case 1:
					if ((int)this.oacdty != 96)
					{
						this.oacdty = 1;
					}
					this.oacfl2 = 16;
					break;
				// Any element type other than 9, 96 or 1 is sent as type 2.
				default:
					this.oacdty = 2;
					break;
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void init(oracle.jdbc.oracore.OracleTypeADT typeAdt, int dataType, int maxLength)
		{
			this.oacdty = (short)dataType;
			this.oacflg = 3;
			this.oacpre = 0;
			this.oacscl = 0;
			this.oacmxl = maxLength;
			this.oacmal = 0;
			this.oacfl2 = 0;
			this.dvz = false;
			this.oactoid = typeAdt.getTOID();
			// A null TOID gives a length of 0, which is one of the conditions isOldSufficient
			// needs.
			this.oactoidl = ((this.oactoid == null) ? 0 : this.oactoid.Length);
			this.oacvsn = (int)typeAdt.getTypeVersion();
			this.ncs = 2;
			this.formOfUse = (short)typeAdt.getCharSetForm();

			if ((int)this.oacdty == 102)
			{
				this.oacmxl = 1;
			}
		}

		/// <summary>
		/// True only when neither side has a TOID and every other field matches. The one exception
		/// is oacmxl, where the other side may be larger as long as it stays under 4000. For
		/// example, this 100 and other 200 gives true; this 100 and other 4000 gives false.
		/// </summary>
		internal bool isOldSufficient(T4CTTIoac other)
		{
			var flag = false;
			if (this.oactoidl == 0 && other.oactoidl == 0 && this.dvz == other.dvz && this.ncs == other.ncs && this.formOfUse == other.formOfUse && (int)this.oacdty == (int)other.oacdty && (int)this.oacflg == (int)other.oacflg && (int)this.oacpre == (int)other.oacpre && (int)this.oacscl == (int)other.oacscl && (this.oacmxl == other.oacmxl || (other.oacmxl > this.oacmxl && other.oacmxl < 4000)) && this.oacmxlc == other.oacmxlc && this.oacmal == other.oacmal && this.oacfl2 == other.oacfl2 && this.oacvsn == other.oacvsn)
			{
				flag = true;
			}
			return flag;
		}

		/// <summary>
		/// Copies every descriptive field and shares the engine and the TOID array, but does not
		/// copy oacmxlc.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal T4CTTIoac(T4CTTIoac source)
		{
			initialize_instance_fields();
			this.meg = source.meg;
			this.dvz = source.dvz;
			this.ncs = source.ncs;
			this.formOfUse = source.formOfUse;
			this.oacdty = source.oacdty;
			this.oacflg = source.oacflg;
			this.oacpre = source.oacpre;
			this.oacscl = source.oacscl;
			this.oacmxl = source.oacmxl;
			this.oacmal = source.oacmal;
			this.oacfl2 = source.oacfl2;
			this.oactoid = source.oactoid;
			this.oactoidl = source.oactoidl;
			this.oacvsn = source.oacvsn;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void unmarshal()
		{
			this.oacdty = this.meg.unmarshalUB1();
			this.oacflg = this.meg.unmarshalUB1();
			this.oacpre = this.meg.unmarshalUB1();
			// Scale takes two bytes for types 2, 180, 181, 231 and 183 and one byte for all other
			// types.
			if ((int)this.oacdty == 2 || (int)this.oacdty == 180 || (int)this.oacdty == 181 || (int)this.oacdty == 231 || (int)this.oacdty == 183)
			{
				this.oacscl = (short)this.meg.unmarshalUB2();
			}
			else
			{
				this.oacscl = this.meg.unmarshalUB1();
			}
			this.oacmxl = this.meg.unmarshalSB4();
			this.oacmal = this.meg.unmarshalSB4();
			this.oacfl2 = this.meg.unmarshalSB4();
			// Any positive length reported for types 2, 12 and 181 is replaced by the fixed sizes
			// 22, 7 and 13. Zero or negative lengths are left unchanged.
			if (this.oacmxl > 0)
			{
				switch ((int)this.oacdty)
				{
					case 2:
						this.oacmxl = 22;
						break;
					case 12:
						this.oacmxl = 7;
						break;
					case 181:
						this.oacmxl = 13;
						break;
				}
			}
			// Reverses init's mapping of 104 to 11, so callers see 104 again.
			if ((int)this.oacdty == 11)
			{
				this.oacdty = 104;
			}
			this.oactoid = this.meg.unmarshalDALC();
			this.oactoidl = ((this.oactoid == null) ? 0 : this.oactoid.Length);
			this.oacvsn = this.meg.unmarshalUB2();
			this.ncs = this.meg.unmarshalUB2();
			this.formOfUse = (short)this.meg.unmarshalUB1();
			// Must match marshal's version check, or the fields that follow in the stream would be
			// read from the wrong offset.
			if (this.meg.versionNumber >= 9000)
			{
				this.oacmxlc = (int)this.meg.unmarshalUB4();
			}
		}

		/// <summary>
		/// Form of use 2 is treated as the national character set.
		/// </summary>
		internal bool isNType()
		{
			bool result;
			if (this.formOfUse == 2)
			{
				result = true;
			}
			else
			{
				result = false;
			}
			return result;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void init(NamedTypeAccessor accessor)
		{
			oracle.jdbc.oracore.OracleTypeADT oracleTypeADT = null;
			this.oacdty = (short)accessor.internalType;
			this.oacflg = 3;
			this.oacpre = 0;
			this.oacscl = 0;
			this.oacmxl = accessor.internalTypeMaxLength;
			this.oacmal = 0;
			this.oacfl2 = 0;
			this.dvz = accessor.isStream;
			// The cast fails at runtime if internalOtype is set but is not an OracleTypeADT.
			oracleTypeADT = (oracle.jdbc.oracore.OracleTypeADT)accessor.internalOtype;
			if (oracleTypeADT != null)
			{
				this.oactoid = oracleTypeADT.getTOID();
				this.oactoidl = ((this.oactoid == null) ? 0 : this.oactoid.Length);
				this.oacvsn = oracleTypeADT.getTypeVersion();
				this.ncs = oracleTypeADT.getCharSet();
				this.formOfUse = (short)oracleTypeADT.getCharSetForm();
			}
			else
			{
				// Without a type object the character set comes from the engine's converter,
				// chosen by formOfUse: the national set for form 2 and the server set otherwise.
				this.oactoid = NO_BYTES;
				this.oactoidl = this.oactoid.Length;
				this.oacvsn = 0;
				this.formOfUse = accessor.formOfUse;
				if (this.isNType())
				{
					this.ncs = this.meg.conv.getNCharSetId();
				}
				else
				{
					this.ncs = this.meg.conv.getServerCharSetId();
				}
			}
			if ((int)this.oacdty == 102)
			{
				this.oacmxl = 1;
			}
		}

		internal bool isStream()
		{
			return this.dvz;
		}

		internal void print(int first, int second, int third)
		{
		}

		/// <summary>
		/// A single shared empty array, so the init overloads can set an empty TOID without
		/// allocating a new one.
		/// </summary>
		static T4CTTIoac()
		{
			NO_BYTES = new byte[0];
		}

		private void initialize_instance_fields()
		{
			this.oacmxlc = 0;
		}
	}
}
