/*
 * Wraps a native connection that can belong to a connection pool and report its own closing to
 * that pool. The pool is attached with setConnectionPool, and close hands the connection back to
 * it through connectionClosed. Once getConnectionId has been called, the aliasing flag makes every
 * later close, including the one from Dispose, do nothing. Most public methods lock on the
 * instance, so these calls never overlap on one object.
 */
using System;

namespace oracle.jdbc.driver
{
	public abstract class OracleOCIConnection : T2CConnection, IDisposable
	{
		public static void ear()
		{
		}

		internal OracleOCIConnection(string realstr1, string str2, string str3, string str4, global::java.util.Properties p, oracle.jdbc.driver.OracleDriverExtension obj)
			: base(realstr1, str2, str3, str4, p, obj)
		{
			// Every new instance starts with no pool and with aliasing off, so close stays active
			// until getConnectionId is called.
			ociConnectionPool = null;
			isPool = false;
			aliasing = false;
		}

		public OracleOCIConnection(string str1, string str2, string str3, string str4, global::java.util.Properties p, object obj)
			: this(str1, str2, str3, str4, p, (oracle.jdbc.driver.OracleDriverExtension)obj)
		{
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining
			| global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public virtual byte[] getConnectionId()
		{
			// The id is read from the native state, and the flag is set only after that read
			// returns.
			byte[] a = t2cGetConnectionId(m_nativeState);
			aliasing = true;
			return a;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining
			| global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public virtual void passwordChange(string str1, string str2, string str3)
		{
			ociPasswordChange(str1, str2, str3);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining
			| global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public override void close()
		{
			// Close is skipped when lifecycle is 2 or 4 or aliasing is set, so a repeated call
			// never reaches the pool twice.
			if (lifecycle != 2 && lifecycle != 4 && !aliasing)
			{
				base.close();
				// The pool is told only after the base close has finished.
				ociConnectionPool.connectionClosed((oracle.jdbc.oci.OracleOCIConnection)(object)this);
			}
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public virtual void setConnectionPool(global::oracle.jdbc.pool.OracleOCIConnectionPool oocicp)
		{
			ociConnectionPool = oocicp;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining
			| global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public override void setStmtCacheSize(int i, bool b)
		{
			// The flag goes through an int and back, so the base receives the same value it was
			// given.
			int num = (b ? 1 : 0);
			base.setStmtCacheSize(i, num != 0);
		}

		[global::IKVM.Attributes.HideFromJava]
		void global::System.IDisposable.Dispose()
		{
			// A using block follows the same skip rules as an explicit close.
			close();
		}

		static OracleOCIConnection()
		{
			T2CConnection.eao();
			_Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		}
	}
}
