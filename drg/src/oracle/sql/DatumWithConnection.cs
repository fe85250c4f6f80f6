/*
 * Adds to a byte-backed datum a link to the database connection it belongs to.
 * setPhysicalConnectionOf sets the link from a caller's connection. Otherwise
 * getPhysicalConnection fills it lazily from the driver's default connection. The public getters
 * return that physical connection's wrapper in the type each caller asks for. The static asserts
 * turn a missing connection or type descriptor into a SQLException.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization;
using IKVM.Attributes;
using IKVM.Runtime;
using java.lang;
using java.sql;
using oracle.jdbc;
using oracle.jdbc.driver;
using oracle.jdbc.@internal;

namespace oracle.sql
{
	[Serializable]
	public abstract class DatumWithConnection : Datum
	{
		/// <summary>
		/// Starts null in both constructors. It stays null until setPhysicalConnectionOf runs or
		/// the lazy lookup in getPhysicalConnection succeeds.
		/// </summary>
		private oracle.jdbc.@internal.OracleConnection physicalConnection;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:32_PST_2008";

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(126), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual Connection getJavaSqlConnection()
		{
			return this.getPhysicalConnection().getWrapper();
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(167), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual oracle.jdbc.@internal.OracleConnection getInternalConnection()
		{
			return this.getPhysicalConnection();
		}

		[LineNumberTable(new byte[]
		{
			159,
			181,
			232,
			79,
			255,
			1,
			74,
			226,
			57,
			225,
			74
		}), MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual oracle.jdbc.@internal.OracleConnection getPhysicalConnection()
		{
			// Only when no connection is set does this ask a new driver for its default
			// connection. A SQLException from that call is swallowed, which leaves the field null:
			// the next call tries again, and callers can get null back.
			if (this.physicalConnection == null)
			{
				try
				{
					this.physicalConnection = (oracle.jdbc.@internal.OracleConnection)new oracle.jdbc.driver.OracleDriver().defaultConnection();
				}
				catch (SQLException)
				{
				}
			}
			return this.physicalConnection;
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			22,
			233,
			21,
			231,
			108
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public DatumWithConnection(byte[] barr) : base(barr)
		{
			this.physicalConnection = null;
		}

		[LineNumberTable(new byte[]
		{
			27,
			232,
			16,
			231,
			113
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public DatumWithConnection()
		{
			this.physicalConnection = null;
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			32,
			99,
			140
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public static void assertNotNull(Connection c)
		{
			if (c == null)
			{
				// Raises driver error 68 with this message. A non-null connection passes with no
				// effect.
				oracle.jdbc.driver.DatabaseError.throwSqlException(68, "Connection is null");
			}
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			39,
			99,
			103
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public static void assertNotNull(TypeDescriptor td)
		{
			if (td == null)
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(61);
			}
		}

		[LineNumberTable(new byte[]
		{
			55,
			145
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setPhysicalConnectionOf(Connection c)
		{
			// Stores the physical connection inside c rather than c itself, so the getters later
			// return that connection's wrapper. The cast throws unless c is an
			// oracle.jdbc.OracleConnection.
			this.physicalConnection = ((oracle.jdbc.OracleConnection)c).physicalConnectionWithin();
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(145), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual oracle.jdbc.OracleConnection getOracleConnection()
		{
			return this.getPhysicalConnection().getWrapper();
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			160,
			77,
			194,
			255,
			12,
			72,
			226,
			58,
			225,
			69,
			231,
			69
		}), MethodImpl(MethodImplOptions.NoInlining), Obsolete]
		public virtual oracle.jdbc.driver.OracleConnection getConnection()
		{
			// Reads the field directly, skipping the lazy lookup. A failed cast to the driver
			// connection type becomes null, and null is then reported as driver error 103.
			oracle.jdbc.driver.OracleConnection oracleConnection = null;
			try
			{
				oracleConnection = (oracle.jdbc.driver.OracleConnection)((oracle.jdbc.driver.OracleConnection)this.physicalConnection).getWrapper();
			}
			catch (InvalidCastException)
			{
				oracleConnection = null;
			}
			if (oracleConnection == null)
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(103);
			}
			return oracleConnection;
		}

		[ModifiersAttribute(IKVM.Attributes.Modifiers.Private | IKVM.Attributes.Modifiers.Static | IKVM.Attributes.Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		[HideFromJava]
		protected DatumWithConnection(SerializationInfo info, StreamingContext context) : base(info, context)
		{
		}
	}
}
