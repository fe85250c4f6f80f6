/*
 * Records a pending link from a parsed type to a type that is resolved later, and applies it once
 * that type is known. Each patch holds its kind, the owner type, a position and a UPT code. apply
 * with kind 0 treats the owner as an OracleTypeUPT and sets its realType. Kind 1 treats the owner
 * as a collection and sets its element type and opcode. Any other kind raises SQL error 1.
 */
using System;

namespace oracle.jdbc.oracore
{
	public class TDSPatch : global::java.lang.Object
	{
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal virtual int getType()
		{
			return this.typeId;
		}

		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal virtual byte getUptTypeCode()
		{
			// Keeps only the low 8 bits of the stored int. For example, 251 stays 251 as a byte,
			// which an sbyte cast would then read as -5.
			return (byte)this.uptCode;
		}

		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[global::IKVM.Attributes.LineNumberTable(49)]
		internal virtual global::oracle.jdbc.oracore.OracleNamedType getOwner()
		{
			return (global::oracle.jdbc.oracore.OracleNamedType)this.owner;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			14,
			104
		})]
		internal virtual void apply(global::oracle.jdbc.oracore.OracleType ot)
		{
			// Passes opcode -1 on. The opcode is stored only by collection patches.
			this.apply(ot, -1);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			22,
			200,
			140,
			172,
			139,
			135,
			108,
			174,
			201,
			140,
			103,
			167,
			136,
			135,
			103,
			201,
			102
		})]
		internal virtual void apply(global::oracle.jdbc.oracore.OracleType ot, int opcode)
		{
			if (this.typeId == 0)
			{
				global::oracle.jdbc.oracore.OracleTypeUPT oracleTypeUPT = (global::oracle.jdbc.oracore.OracleTypeUPT)this.owner;
				// The cast to OracleTypeADT means a kind 0 patch only accepts object types. The
				// resolved type then takes the wrapper's parent and order, so it sits where the
				// wrapper sat.
				oracleTypeUPT.realType = (global::oracle.jdbc.oracore.OracleTypeADT)ot;
				if (!(ot is global::oracle.jdbc.oracore.OracleNamedType))
				{
					return;
				}
				global::oracle.jdbc.oracore.OracleNamedType oracleNamedType = (global::oracle.jdbc.oracore.OracleNamedType)ot;
				oracleNamedType.setParent(oracleTypeUPT.getParent());
				oracleNamedType.setOrder(oracleTypeUPT.getOrder());
				return;
			}
			else
			{
				if (this.typeId != 1)
				{
					global::oracle.jdbc.driver.DatabaseError.throwSqlException(1);
					return;
				}
				global::oracle.jdbc.oracore.OracleTypeCOLLECTION oracleTypeCOLLECTION = (global::oracle.jdbc.oracore.OracleTypeCOLLECTION)this.owner;
				// The collection records the opcode and element type, and a named element becomes
				// child 1 of the collection.
				oracleTypeCOLLECTION.opcode = opcode;
				oracleTypeCOLLECTION.elementType = ot;
				if (!(ot is global::oracle.jdbc.oracore.OracleNamedType))
				{
					return;
				}
				global::oracle.jdbc.oracore.OracleNamedType oracleNamedType2 = (global::oracle.jdbc.oracore.OracleNamedType)ot;
				oracleNamedType2.setParent(oracleTypeCOLLECTION);
				oracleNamedType2.setOrder(1);
				return;
			}
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			159,
			174,
			200,
			103,
			103,
			103,
			104
		})]
		public TDSPatch(int typeid, global::oracle.jdbc.oracore.OracleType ot, long position, int uptCode)
		{
			// Nothing is checked here. A wrong owner class only shows up when apply casts it.
			this.typeId = typeid;
			this.owner = ot;
			this.position = position;
			this.uptCode = uptCode;
		}

		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal virtual long getPosition()
		{
			return this.position;
		}

		internal const int S_NORMAL_PATCH = 0;

		internal const int S_SIMPLE_PATCH = 1;

		internal int typeId;

		internal global::oracle.jdbc.oracore.OracleType owner;

		/// <summary>
		/// Returned unchanged by getPosition; apply itself doesn't read it.
		/// </summary>
		internal long position;

		internal int uptCode;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Private | global::IKVM.Attributes.Modifiers.Static | global::IKVM.Attributes.Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:34_PST_2008";
	}
}
