/*
 * Abstract base for XA data sources that adds a pair of native XA flags to the pooled data source
 * and leaves the three getXAConnection overloads to subclasses. A new instance has useNativeXA
 * false and thinUseNativeXA true. setNativeXA sets both flags to the same value, while getNativeXA
 * reports only useNativeXA; both hold the instance lock.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization;
using java.sql;
using java.util;
using java.util.logging;
using javax.sql;
using oracle.jdbc.pool;
using IKVM.Attributes;
using IKVM.Runtime;

namespace oracle.jdbc.xa
{
	[Serializable]
	[Implements(new string[]
	{
		"javax.sql.XADataSource"
	})]
	public abstract class OracleXADataSource : OracleConnectionPoolDataSource, XADataSource, CommonDataSource
	{
		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_;

		protected internal bool useNativeXA;

		protected internal bool thinUseNativeXA;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:41_PST_2008";

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public abstract XAConnection getXAConnection();

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public abstract XAConnection getXAConnection(Properties p);

		public static void edk()
		{
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual void setNativeXA(bool nativeXA)
		{
			// Going through a byte and back is the same as assigning nativeXA to both flags.
			byte b = (byte)(nativeXA ? 1 : 0);
			this.useNativeXA = (b != 0);
			this.thinUseNativeXA = (b != 0);
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			159, 187, 232, 54, 103, 231, 78, 107
		})]
		public OracleXADataSource()
		{
			this.useNativeXA = false;
			this.thinUseNativeXA = true;
			this.dataSourceName = "OracleXADataSource";
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public abstract XAConnection getXAConnection(string user, string password);

		// getParentLogger is left abstract here, so concrete subclasses must supply it.
		[HideFromReflection]
		public abstract Logger getParentLogger();

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual bool getNativeXA()
		{
			return this.useNativeXA;
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			68, 135, 113, 113
		})]
		protected internal override void copy(OracleDataSource original)
		{
			// After the base copy, the flags are written from this instance into the argument, so
			// the parameter named original is the destination.
			base.copy(original);
			((OracleXADataSource)original).useNativeXA = this.useNativeXA;
			((OracleXADataSource)original).thinUseNativeXA = this.thinUseNativeXA;
		}

		static OracleXADataSource()
		{
			OracleConnectionPoolDataSource.edj();
			OracleXADataSource._Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		}

		[HideFromJava]
		protected OracleXADataSource(SerializationInfo A_0, StreamingContext A_1) : base(A_0, A_1)
		{
		}
	}
}
