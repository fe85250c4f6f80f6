/*
 * Describes the CLOB type for conversions between Java objects and Oracle data. toDatum accepts
 * only CLOB values, and toObject builds CLOBs from raw locator bytes through the held connection.
 * Unpickling delegates to the LOB routine shared with OracleTypeBLOB. The connection is not
 * serialized, so after deserialization setConnection must be called before toObject can create
 * CLOBs. The form field decides isNCHAR.
 */
using System;
using System.Runtime.CompilerServices;
using ikvm.@internal;
using IKVM.Attributes;
using IKVM.Runtime;
using oracle.jdbc;
using oracle.jdbc.driver;
using oracle.jdbc.@internal;
using oracle.sql;
using global::java.io;
using global::java.lang;
using global::java.sql;
using global::java.util;

namespace oracle.jdbc.oracore
{
	[Implements(new string[]
	{
		"java.io.Serializable"
	})]
	[System.Serializable]
	public class OracleTypeCLOB : OracleType, global::java.io.Serializable.__Interface
	{
		public virtual void setForm(int i)
		{
			form = i;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			159, 186, 200, 103
		})]
		public OracleTypeCLOB(oracle.jdbc.@internal.OracleConnection oc)
		{
			connection = oc;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			159, 181, 102
		})]
		protected internal OracleTypeCLOB()
		{
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			10, 130, 131, 104, 137, 200
		})]
		public override Datum toDatum(object obj, oracle.jdbc.@internal.OracleConnection oc)
		{
			CLOB clob = null;
			if (obj != null)
			{
				if (obj is CLOB)
				{
					clob = (CLOB)obj;
				}
				else
				{
					// Any non-null value other than a CLOB raises error 59.
					DatabaseError.throwSqlException(59, obj);
				}
			}
			return clob;
		}

		public override int getTypeCode()
		{
			// Equal to java.sql.Types.CLOB.
			return 2005;
		}

		[LineNumberTable((ushort)101)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		protected internal override object unpickle80rec(UnpickleContext uc, int i1, int i2, global::java.util.Map m)
		{
			// Uses the LOB routine shared with OracleTypeBLOB, passing 86 as the fixed data size.
			return OracleTypeBLOB.lobUnpickle80rec(this, nullOffset, ldsOffset, uc, i1, i2, fixedDataSize);
		}

		[LineNumberTable(new byte[]
		{
			72, 103, 130, 104, 175, 100, 130, 168
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		protected internal override object toObject(byte[] barr, int it, global::java.util.Map map)
		{
			// Null or empty bytes yield null before the mode is checked.
			if (barr == null || barr.Length == 0)
			{
				return null;
			}
			// Modes 1 and 2 build a CLOB from the locator bytes, and mode 3 returns the bytes as
			// they are. Any other mode raises error 59.
			if (it == 1 || it == 2)
			{
				return connection.createClob(barr);
			}
			if (it == 3)
			{
				return barr;
			}
			DatabaseError.throwSqlException(59, barr);
			return null;
		}

		[Throws(new string[]
		{
			"java.io.IOException"
		})]
		private void writeObject(ObjectOutputStream s)
		{
		}

		[Throws(new string[]
		{
			"java.io.IOException",
			"java.lang.ClassNotFoundException"
		})]
		private void readObject(ObjectInputStream s)
		{
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override void setConnection(oracle.jdbc.@internal.OracleConnection oc)
		{
			connection = oc;
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override bool isNCHAR()
		{
			// Only form 2 counts as NCHAR.
			return form == 2;
		}

		internal const long serialVersionUID = 1122821330765834411L;

		[NonSerialized]
		internal oracle.jdbc.@internal.OracleConnection connection;

		internal int form;

		// Passed as the fixed data size when unpickling.
		internal static int fixedDataSize = 86;

		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:34_PST_2008";
	}
}
