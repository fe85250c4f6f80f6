/*
 * Wraps another named database type, kept in realType, and passes most work on to it. While a type
 * descriptor is parsed, parseTDSrec claims this type's null and length slots and registers a patch
 * with the reader. realType stays null until something sets it, such as TDSPatch.apply or
 * readObject. The uptCode byte read from the descriptor then decides how values are unpickled,
 * pickled and reported: as an object (-6), a collection (-5) or an opaque value (58). Any other
 * code raises an SQL error in the switches. The writeObject/readObject pair stores only uptCode
 * followed by realType.
 */
using System;

namespace oracle.jdbc.oracore
{
	/// <summary>
	/// Most members use realType without a null check, through a direct call or a cast. Only
	/// initChildNamesRecursively, initMetadataRecursively and printXML test it first, so realType
	/// has to be set before anything else is called.
	/// </summary>
	[global::IKVM.Attributes.Implements(new string[]
	{
		"java.io.Serializable"
	})]
	[global::System.Serializable]
	public class OracleTypeUPT : global::oracle.jdbc.oracore.OracleTypeADT, global::java.io.Serializable.__Interface
	{
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::System.Runtime.CompilerServices.SpecialName]
		public static void edv()
		{
		}

		// Builds the wrapper through the base constructor. uptCode starts at 0, which the switches
		// in unpickle81UPT, getTypeCode and unpickle80rec all reject, so a real code must be set
		// by parseTDSrec or readObject before use.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			26,
			235,
			40,
			103,
			231,
			91
		})]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public OracleTypeUPT(global::oracle.jdbc.oracore.OracleTypeADT otadt, int i, global::oracle.jdbc.@internal.OracleConnection oc) : base(otadt, i, (global::java.sql.Connection)oc)
		{
			this.uptCode = 0;
			this.realType = null;
		}

		// Reads this type's entry from the descriptor reader. The order of the reads matters:
		// first the long, then the code byte.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			160,
			67,
			108,
			110,
			108,
			174,
			135,
			141,
			207
		})]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override void parseTDSrec(global::oracle.jdbc.oracore.TDSReader tdsr)
		{
			// Takes the reader's current null and length slot counters and advances each by one,
			// so the next type parsed from the same reader gets the following slots.
			this.nullOffset = tdsr.nullOffset;
			tdsr.nullOffset++;
			this.ldsOffset = tdsr.ldsOffset;
			tdsr.ldsOffset++;
			// The long comes first and the UPT code byte second. Both are handed to the reader
			// with this wrapper as owner; when TDSPatch.apply runs with kind 0 for such an owner,
			// it is what fills realType.
			long num = tdsr.readLong();
			this.uptCode = (byte)tdsr.readByte();
			tdsr.addNormalPatch(num, this.uptCode, this);
		}

		// Decodes a value body by uptCode, choosing the mode argument for the real type's
		// unpickle81 from typedesc. It expects the length field to be consumed already, as both
		// unpickle81rec overloads do before calling it.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			161,
			116,
			255,
			12,
			69,
			218,
			221,
			187,
			176,
			254,
			71,
			230,
			71,
			197,
			255,
			6,
			70,
			250,
			69,
			220,
			186,
			240,
			71,
			230,
			76,
			235,
			71
		})]
		private object unpickle81UPT(global::oracle.jdbc.oracore.PickleContext @param, int typedesc, global::java.util.Map opd)
		{
			// Casting to sbyte maps 250 to -6 and 251 to -5, so these cases line up with
			// KOPU_UPT_ADT and KOPU_UPT_COLL, while 58 matches KOTTCOPQ.
			switch ((sbyte)this.uptCode)
			{
			case -6:
				switch (typedesc)
				{
				case 1:
					// typedesc 1 reads the object with mode 3.
					return ((global::oracle.jdbc.oracore.OracleTypeADT)this.realType).unpickle81(@param, null, 3, typedesc, opd);
				case 2:
				{
					// typedesc 2 reads with mode 1 and then converts the STRUCT with toJdbc using
					// the opd map. A null STRUCT is returned unchanged.
					global::oracle.sql.STRUCT struct2 = ((global::oracle.jdbc.oracore.OracleTypeADT)this.realType).unpickle81(@param, null, 1, typedesc, opd);
					return ((struct2 != null) ? struct2.toJdbc(opd) : struct2);
				}
				case 9:
					// For typedesc 9 the real type receives mode 9 and typedesc 1, not 9.
					return ((global::oracle.jdbc.oracore.OracleTypeADT)this.realType).unpickle81(@param, null, 9, 1, opd);
				default:
					// The return after this line runs only if throwSqlException returns.
					global::oracle.jdbc.driver.DatabaseError.throwSqlException(1);
					return null;
				}
			case -5:
				// Collections use mode 9 only when typedesc is 9 and mode 3 otherwise. For
				// example, typedesc 2 becomes unpickle81(param, null, 3, 2, opd).
				return ((global::oracle.jdbc.oracore.OracleTypeCOLLECTION)this.realType).unpickle81(@param, null, (typedesc == 9) ? typedesc : 3, typedesc, opd);
			case 58:
				switch (typedesc)
				{
				case 1:
				case 9:
					// Opaque values pass typedesc straight through as the single mode argument.
					return ((global::oracle.jdbc.oracore.OracleTypeOPAQUE)this.realType).unpickle81(@param, null, typedesc, opd);
				case 2:
				{
					global::oracle.sql.OPAQUE opaque = ((global::oracle.jdbc.oracore.OracleTypeOPAQUE)this.realType).unpickle81(@param, null, typedesc, opd);
					return ((opaque != null) ? opaque.toJdbc(opd) : opaque);
				}
				default:
					global::oracle.jdbc.driver.DatabaseError.throwSqlException(1);
					// Breaking out of the opaque case leads on to the general error below.
					break;
				}
				break;
			}
			// Reached for any uptCode other than -6, -5 or 58, and after the opaque default if its
			// error call returns.
			global::oracle.jdbc.driver.DatabaseError.throwSqlException(1, "Unrecognized UPT code");
			return null;
		}

		// Creates an unset wrapper with uptCode 0 and realType null; no name or connection is
		// given.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			11,
			232,
			55,
			103,
			231,
			73
		})]
		protected internal OracleTypeUPT()
		{
			this.uptCode = 0;
			this.realType = null;
		}

		// Builds the wrapper from a type name and connection. realType is resolved later, as with
		// the other constructors.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			17,
			234,
			49,
			103,
			231,
			82
		})]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public OracleTypeUPT(string str, global::oracle.jdbc.@internal.OracleConnection oc) : base(str, (global::java.sql.Connection)oc)
		{
			this.uptCode = 0;
			this.realType = null;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			45,
			99,
			144
		})]
		public override global::oracle.sql.Datum toDatum(object obj, global::oracle.jdbc.@internal.OracleConnection oc)
		{
			// A null object maps to null without touching realType. Any other object is converted
			// entirely by the real type.
			if (obj != null)
			{
				return this.realType.toDatum(obj, oc);
			}
			return null;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			64,
			99,
			147
		})]
		public override global::oracle.sql.Datum[] toDatumArray(object obj, global::oracle.jdbc.@internal.OracleConnection oc, long l, int i)
		{
			// Same null rule as toDatum. l and i are forwarded unchanged.
			if (obj != null)
			{
				return this.realType.toDatumArray(obj, oc, l, i);
			}
			return null;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			75,
			223,
			3,
			174,
			166,
			230,
			70,
			235,
			70
		})]
		public override int getTypeCode()
		{
			// Only object wrappers (-6) ask the real type for its code. Collections and opaque
			// values return the fixed codes 2003 and 2007, and any other code, including the
			// initial 0, raises error 1.
			switch ((sbyte)this.uptCode)
			{
			case -6:
				return this.realType.getTypeCode();
			case -5:
				return 2003;
			case 58:
				return 2007;
			default:
				global::oracle.jdbc.driver.DatabaseError.throwSqlException(1, "Invalid type code");
				return 0;
			}
		}

		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override bool isInHierarchyOf(global::oracle.jdbc.oracore.OracleType ot)
		{
			// Both overloads return false for every argument, so the wrapper itself never reports
			// a hierarchy match.
			return false;
		}

		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override bool isInHierarchyOf(global::oracle.sql.StructDescriptor sd)
		{
			return false;
		}

		public override bool isObjectType()
		{
			// Returns false even when uptCode is -6 and the real type is an object type.
			return false;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			160,
			94,
			249,
			69,
			253,
			69,
			140,
			135,
			162,
			255,
			7,
			71,
			140,
			135,
			162,
			218,
			222,
			188,
			177,
			223,
			0,
			198,
			165,
			236,
			69,
			197,
			253,
			69,
			255,
			7,
			71,
			218,
			222,
			188,
			177,
			223,
			0,
			198,
			165,
			236,
			69,
			197,
			242,
			69,
			142,
			135,
			162,
			147,
			133,
			135,
			162,
			134,
			188,
			134,
			194,
			203,
			162,
			171
		})]
		protected internal override object unpickle80rec(global::oracle.jdbc.oracore.UnpickleContext uc, int typedesc, int save_typedesc, global::java.util.Map opd)
		{
			// The outer switch on typedesc decides how nullness is detected. save_typedesc picks
			// the result form asked of the real type, using the same mode choices as
			// unpickle81UPT.
			switch (typedesc)
			{
			case 1:
				// typedesc 1 handles collections only. Nullness comes from the null slot that
				// parseTDSrec recorded, and the data sits at the offset stored for this type's
				// length slot.
				if ((sbyte)this.uptCode == -5)
				{
					if (uc.isNull(this.nullOffset))
					{
						// A null collection still advances the context by 4 bytes before
						// returning.
						uc.skipBytes(4);
						return null;
					}
					uc.skipTo(uc.ldsOffsets[this.ldsOffset]);
					// save_typedesc 9 skips 4 bytes at the stored offset and returns null without
					// reading the collection.
					if (save_typedesc == 9)
					{
						uc.skipBytes(4);
						return null;
					}
					// markAndSkip and reset surround the collection read as a pair, and the
					// collection is read with mode 3; keep the two calls together.
					uc.markAndSkip();
					global::oracle.sql.ARRAY array = ((global::oracle.jdbc.oracore.OracleTypeCOLLECTION)this.realType).unpickle80(uc, null, 3, save_typedesc, opd);
					uc.reset();
					return array;
				}
				global::oracle.jdbc.driver.DatabaseError.throwSqlException(1, "upt_type");
				break;
			case 2:
			{
				// In typedesc 2 each value starts with a flag byte whose bit 0 marks null. For
				// example, a flag of 3 gives 3 & 1 = 1, so the value is null. Objects then skip 4
				// more bytes and collections 2.
				sbyte b = (sbyte)this.uptCode;
				if (b == -6)
				{
					if (((sbyte)uc.readByte() & 1) == 1)
					{
						uc.skipBytes(4);
						return null;
					}
					switch (save_typedesc)
					{
					case 1:
						// save_typedesc 1 uses mode 3, 2 uses mode 1 plus toJdbc, and 9 uses mode
						// 9 with typedesc 1.
						return ((global::oracle.jdbc.oracore.OracleTypeADT)this.realType).unpickle80(uc, null, 3, save_typedesc, opd);
					case 2:
					{
						global::oracle.sql.STRUCT struct2 = ((global::oracle.jdbc.oracore.OracleTypeADT)this.realType).unpickle80(uc, null, 1, save_typedesc, opd);
						return ((struct2 != null) ? struct2.toJdbc(opd) : struct2);
					}
					case 9:
						return ((global::oracle.jdbc.oracore.OracleTypeADT)this.realType).unpickle80(uc, null, 9, 1, opd);
					default:
						global::oracle.jdbc.driver.DatabaseError.throwSqlException(1);
						break;
					}
				}
				else if (b == -5)
				{
					if (((sbyte)uc.readByte() & 1) == 1)
					{
						uc.skipBytes(2);
						return null;
					}
					return ((global::oracle.jdbc.oracore.OracleTypeCOLLECTION)this.realType).unpickle80(uc, null, (save_typedesc == 9) ? save_typedesc : 3, save_typedesc, opd);
				}
				else
				{
					// The opaque code 58 is not handled in this method and raises error 48 here.
					global::oracle.jdbc.driver.DatabaseError.throwSqlException(48, "upt_type");
				}
				break;
			}
			case 3:
			{
				// typedesc 3 reads no null flag; the real type is called directly.
				sbyte b2 = (sbyte)this.uptCode;
				if (b2 == -6)
				{
					switch (save_typedesc)
					{
					case 1:
						return ((global::oracle.jdbc.oracore.OracleTypeADT)this.realType).unpickle80(uc, null, 3, save_typedesc, opd);
					case 2:
					{
						global::oracle.sql.STRUCT struct3 = ((global::oracle.jdbc.oracore.OracleTypeADT)this.realType).unpickle80(uc, null, 1, save_typedesc, opd);
						return ((struct3 != null) ? struct3.toJdbc(opd) : struct3);
					}
					case 9:
						return ((global::oracle.jdbc.oracore.OracleTypeADT)this.realType).unpickle80(uc, null, 9, 1, opd);
					default:
						global::oracle.jdbc.driver.DatabaseError.throwSqlException(1);
						break;
					}
				}
				else if (b2 == -5)
				{
					return ((global::oracle.jdbc.oracore.OracleTypeCOLLECTION)this.realType).unpickle80(uc, null, (save_typedesc == 9) ? save_typedesc : 3, save_typedesc, opd);
				}
				else
				{
					global::oracle.jdbc.driver.DatabaseError.throwSqlException(48, "upt_type");
				}
				break;
			}
			default:
				global::oracle.jdbc.driver.DatabaseError.throwSqlException(1, "upt_type");
				break;
			}
			// Reached only when one of the error calls above returns.
			return null;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			161,
			6,
			130,
			131,
			206,
			135,
			144,
			162,
			157,
			136,
			250,
			69,
			205,
			142,
			132,
			168
		})]
		protected internal override int pickle81(global::oracle.jdbc.oracore.PickleContext pc, global::oracle.sql.Datum d)
		{
			// The return value is the total number of bytes written: length field plus body, or
			// only the null marker.
			int num = 0;
			if (d == null)
			{
				// A null datum writes just the element-null marker.
				num += pc.writeElementNull();
			}
			else
			{
				// The length is first written as KOPI20_LN_MAXV + 1 because the body size isn't
				// known yet. patchImageLen later writes num3 at offset num2.
				int num2 = pc.offset();
				num += pc.writeLength(global::oracle.jdbc.oracore.PickleContext.KOPI20_LN_MAXV + 1);
				int num3 = 0;
				// An object wrapper whose ADT is not final is pickled by the ADT taken from the
				// STRUCT's own descriptor rather than by realType. A datum that is not a STRUCT
				// raises "invalid upt state".
				if ((sbyte)this.uptCode == -6 && !((global::oracle.jdbc.oracore.OracleTypeADT)this.realType).isFinalType())
				{
					if (d is global::oracle.sql.STRUCT)
					{
						num3 = ((global::oracle.sql.STRUCT)d).getDescriptor().getOracleTypeADT().pickle81(pc, d);
					}
					else
					{
						global::oracle.jdbc.driver.DatabaseError.throwSqlException(1, "invalid upt state");
					}
				}
				else
				{
					// Final object types and every other uptCode are pickled by realType itself.
					num3 = this.realType.pickle81(pc, d);
				}
				// For example, if writeLength returned 5 and the body took 20 bytes, the method
				// returns 25 and the patched length is 20.
				num += num3;
				pc.patchImageLen(num2, num3);
			}
			return num;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			161,
			56,
			255,
			27,
			78,
			136,
			138,
			130,
			133,
			141,
			194,
			135
		})]
		protected internal override object unpickle81rec(global::oracle.jdbc.oracore.PickleContext pc, int typedesc, global::java.util.Map opd)
		{
			// The trace string is built on every call, before the null check.
			global::oracle.jdbc.driver.OracleLog.print(this, 16, 8, 32, new global::java.lang.StringBuffer().append("OracleTypeUPT.unpickle81rec(").append(pc).append(") ").append(this.sqlName).toString());
			// This overload reads the first length/null byte itself.
			int num = pc.readByte();
			if (global::oracle.jdbc.oracore.PickleContext.isElementNull((byte)num))
			{
				return null;
			}
			if (typedesc == 9)
			{
				// typedesc 9 discards the value: it reads the rest of the length and skips that
				// many bytes, then returns null.
				pc.skipBytes((int)pc.readRestOfLength((byte)num));
				return null;
			}
			// Only the rest of the length field is consumed, leaving the context at the start of
			// the body for unpickle81UPT.
			pc.skipRestOfLength((byte)num);
			return this.unpickle81UPT(pc, typedesc, opd);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			159,
			25,
			164,
			137,
			133,
			136,
			162
		})]
		protected internal override object unpickle81rec(global::oracle.jdbc.oracore.PickleContext pc, byte nullByte, int typedesc, global::java.util.Map opd)
		{
			// Here the caller has already read the first byte. nullByte is used only to read the
			// rest of the length and is not tested for the null marker.
			long num = pc.readRestOfLength(nullByte);
			if (typedesc == 9)
			{
				pc.skipBytes((int)num);
				return null;
			}
			return this.unpickle81UPT(pc, typedesc, opd);
		}

		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		protected internal override global::oracle.sql.Datum unpickle81datumAsNull(global::oracle.jdbc.oracore.PickleContext pc, byte nullByte, byte flagByte)
		{
			// Returns null whatever the null and flag bytes hold.
			return null;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			161,
			213,
			130,
			104,
			153,
			146
		})]
		internal override global::oracle.sql.StructDescriptor createStructDescriptor()
		{
			global::oracle.sql.StructDescriptor result;
			// Without an SQL name, the descriptor is built directly from realType cast to an ADT;
			// with a name, it is created by name on this wrapper's connection.
			if (this.sqlName == null)
			{
				result = new global::oracle.sql.StructDescriptor((global::oracle.jdbc.oracore.OracleTypeADT)this.realType, (global::java.sql.Connection)this.connection);
			}
			else
			{
				result = global::oracle.sql.StructDescriptor.createDescriptor(this.sqlName, (global::java.sql.Connection)this.connection);
			}
			return result;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			161,
			225,
			130,
			104,
			153,
			146
		})]
		internal virtual global::oracle.sql.ArrayDescriptor createArrayDescriptor()
		{
			global::oracle.sql.ArrayDescriptor result;
			// Same choice as createStructDescriptor, but realType is cast to a collection type.
			if (this.sqlName == null)
			{
				result = new global::oracle.sql.ArrayDescriptor((global::oracle.jdbc.oracore.OracleTypeCOLLECTION)this.realType, (global::java.sql.Connection)this.connection);
			}
			else
			{
				result = global::oracle.sql.ArrayDescriptor.createDescriptor(this.sqlName, (global::java.sql.Connection)this.connection);
			}
			return result;
		}

		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual global::oracle.jdbc.oracore.OracleType getRealType()
		{
			// Null until realType is set by TDSPatch.apply or readObject.
			return this.realType;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[global::IKVM.Attributes.LineNumberTable(612)]
		public override int getNumAttrs()
		{
			// Both attribute methods cast realType to an ADT, so they only work when the real type
			// is an object type.
			return ((global::oracle.jdbc.oracore.OracleTypeADT)this.realType).getNumAttrs();
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[global::IKVM.Attributes.LineNumberTable(617)]
		public override global::oracle.jdbc.oracore.OracleType getAttrTypeAt(int i)
		{
			return ((global::oracle.jdbc.oracore.OracleTypeADT)this.realType).getAttrTypeAt(i);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			162,
			4,
			109,
			108
		})]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.io.IOException"
		})]
		private void writeObject(global::java.io.ObjectOutputStream oos)
		{
			// Writes uptCode and then realType. readObject must read them back in this same order.
			oos.writeByte((int)this.uptCode);
			oos.writeObject(this.realType);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			162,
			15,
			109,
			113
		})]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.io.IOException",
			"java.lang.ClassNotFoundException"
		})]
		private void readObject(global::java.io.ObjectInputStream ois)
		{
			// Restores the two fields in the order writeObject wrote them. The connection isn't in
			// the stream, and setConnection passes one down to realType.
			this.uptCode = (byte)ois.readByte();
			this.realType = (global::oracle.jdbc.oracore.OracleNamedType)ois.readObject();
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			162,
			21,
			135,
			108
		})]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override void setConnection(global::oracle.jdbc.@internal.OracleConnection oc)
		{
			// Keeps the wrapper and its real type on the same connection. It dereferences
			// realType, so that field must already be set.
			this.connection = oc;
			this.realType.setConnection(oc);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			162,
			28,
			136,
			113,
			140
		})]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override void initChildNamesRecursively(global::java.util.Map opd)
		{
			if (this.realType != null)
			{
				// Copies the wrapper's SQL name onto the real type before the real type
				// initializes its children, so the resolved type carries the wrapper's name.
				this.realType.setSqlName(this.sqlName);
				this.realType.initChildNamesRecursively(opd);
			}
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			162,
			37,
			109,
			115
		})]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override void initMetadataRecursively()
		{
			// Initializes this wrapper's metadata first, then the real type's, if one is set.
			this.initMetadata(this.connection);
			if (this.realType != null)
			{
				this.realType.initMetadataRecursively();
			}
		}

		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override void cacheDescriptor()
		{
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			162,
			48,
			119,
			223,
			57,
			104,
			111,
			119,
			107
		})]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override void printXML(global::java.io.PrintWriter pw, int indent)
		{
			// The opening tag shows sqlName and toid, the real type is printed one level deeper,
			// and the closing tag goes back to the original indent. For example, indent 2 puts
			// four spaces before each tag.
			for (int i = 0; i < indent; i++)
			{
				pw.print("  ");
			}
			pw.println(new global::java.lang.StringBuffer().append("<OracleTypeUPT> sqlName=\"").append(this.sqlName).append("\" ").append(" toid=\"").append(this.toid).append("\" ").append(">").toString());
			if (this.realType != null)
			{
				this.realType.printXML(pw, indent + 1);
			}
			for (int j = 0; j < indent; j++)
			{
				pw.print("  ");
			}
			pw.println("</OracleTypeUPT>");
		}

		static OracleTypeUPT()
		{
			global::oracle.jdbc.oracore.OracleTypeADT.dwg();
			global::oracle.jdbc.oracore.OracleTypeUPT._Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		}

		[global::IKVM.Attributes.HideFromJava]
		protected OracleTypeUPT(global::System.Runtime.Serialization.SerializationInfo A_0, global::System.Runtime.Serialization.StreamingContext A_1) : base(A_0, A_1)
		{
		}

		internal const long serialVersionUID = -1994358478872378695L;

		// As an sbyte, 250 is -6, the object case in the uptCode switches.
		internal const byte KOPU_UPT_ADT = 250;

		// As an sbyte, 251 is -5, the collection case.
		internal const byte KOPU_UPT_COLL = 251;

		internal const byte KOPU_UPT_REFCUR = 102;

		// Matched directly as the opaque case in unpickle81UPT and getTypeCode.
		internal const byte KOTTCOPQ = 58;

		// Raw code read by parseTDSrec or readObject. The switches cast it to sbyte, so values
		// above 127 appear negative.
		internal byte uptCode;

		// The resolved type the wrapper forwards to. It is set by TDSPatch.apply for patches of
		// kind 0, or by readObject.
		internal global::oracle.jdbc.oracore.OracleNamedType realType;

		[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Private | global::IKVM.Attributes.Modifiers.Static | global::IKVM.Attributes.Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_;

		public new const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public new const string BUILD_DATE = "Sat_Feb__2_11:39:34_PST_2008";
	}
}
