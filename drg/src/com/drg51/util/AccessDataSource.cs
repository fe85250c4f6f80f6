/*
 * Supplies JDBC connections to one database file reached through an ODBC driver, through the
 * javax.sql.DataSource interface. getConnection loads the driver class by name. It then builds a
 * connection URL and credentials from constants in com.drg51.constant.Constant. The two-argument
 * overload ignores its arguments and delegates to it. The other DataSource members return fixed
 * defaults or do nothing, and getParentLogger throws.
 */
using System;

using System.Runtime.CompilerServices;

using com.drg51.constant;

using ikvm.@internal;

using IKVM.Attributes;

using IKVM.Runtime;

namespace com.drg51.util
{
	[Implements(new string[] {
		"javax.sql.DataSource"})]
	public class AccessDataSource : global::java.lang.Object, global::javax.sql.DataSource, global::javax.sql.CommonDataSource, global::java.sql.Wrapper
	{
		[SpecialName]
		private static global::ikvm.@internal.CallerID callerID;

		// Returns null, after printing a stack trace, when the driver class cannot be found,
		// instantiated or accessed. An SQLException from DriverManager is not caught and reaches
		// the caller.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] {
			159, 159, 130, 122, 106, 42, 133, 10, 191, 24, 
			130, 105, 130, 105, 130, 167})]
		public virtual global::java.sql.Connection getConnection()
		{
			global::java.sql.Connection connection = null;
			try
			{
				try
				{
					// Loading the driver class by name runs its static initialization, which is
					// how JDBC drivers register with DriverManager so the jdbc:odbc URL below can
					// be resolved; the new instance itself is discarded.
					global::java.lang.@Class.forName("sun.jdbc.odbc.JdbcOdbcDriver", GetCallerID()).newInstance(GetCallerID());
					// The database file name, user name and password all come from Constant; the
					// file is passed to the driver as DBQ.
					connection = global::java.sql.DriverManager.getConnection("jdbc:odbc:;DRIVER=Microsoft Access Driver (*.mdb);DBQ=" + global::com.drg51.constant.Constant.MS_ACCESS_DB_FILE_NAME, global::com.drg51.constant.Constant.MS_ACCESS_USER_NAME, global::com.drg51.constant.Constant.MS_ACCESS_PASSWORD, GetCallerID());
				}
				catch (global::java.lang.InstantiationException ex)
				{
					// Each catch maps the caught exception to its Java type and only prints its
					// trace, so connection stays null and null is returned.
					global::java.lang.InstantiationException ex2 = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.lang.InstantiationException>(ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
					ex2.printStackTrace();
				}
			}
			catch (global::java.lang.IllegalAccessException ex4)
			{
				global::java.lang.IllegalAccessException ex5 = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.lang.IllegalAccessException>(ex4, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				ex5.printStackTrace();
			}
			catch (global::java.lang.ClassNotFoundException ex7)
			{
				global::java.lang.ClassNotFoundException ex8 = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.lang.ClassNotFoundException>(ex7, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				ex8.printStackTrace();
			}
			return connection;
		}

		[LineNumberTable(12)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public AccessDataSource()
		{
		}

		// Both arguments are ignored, so the credentials in Constant are always used.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(41)]
		[ThrowsAttribute(new string[] {
			"java.sql.SQLException"})]
		public virtual global::java.sql.Connection getConnection(string arg0, string arg1)
		{
			return getConnection();
		}

		[ThrowsAttribute(new string[] {
			"java.sql.SQLException"})]
		public virtual global::java.io.PrintWriter getLogWriter()
		{
			// No log writer is kept; setLogWriter discards its argument, so this always returns
			// null.
			return null;
		}

		[ThrowsAttribute(new string[] {
			"java.sql.SQLException"})]
		public virtual int getLoginTimeout()
		{
			// setLoginTimeout stores nothing, so this value never changes.
			return 0;
		}

		[ThrowsAttribute(new string[] {
			"java.sql.SQLException"})]
		public virtual void setLogWriter(global::java.io.PrintWriter arg0)
		{
		}

		[ThrowsAttribute(new string[] {
			"java.sql.SQLException"})]
		public virtual void setLoginTimeout(int arg0)
		{
		}

		[ThrowsAttribute(new string[] {
			"java.sql.SQLException"})]
		[Signature("(Ljava/lang/Class<*>;)Z")]
		public virtual bool isWrapperFor(global::java.lang.Class arg0)
		{
			// Reports no wrapped types, which matches unwrap returning null for any class.
			return false;
		}

		[Signature("<T:Ljava/lang/Object;>(Ljava/lang/Class<TT;>;)TT;")]
		[ThrowsAttribute(new string[] {
			"java.sql.SQLException"})]
		public virtual object unwrap(global::java.lang.Class arg0)
		{
			return null;
		}

		[SpecialName]
		private static global::ikvm.@internal.CallerID GetCallerID()
		{
			// The first call creates the instance and stores it in the static field; later calls
			// return that same instance.
			if (object.ReferenceEquals(callerID, null))
			{
				callerID = new AccessDataSource.CallerIDImpl();
			}
			return callerID;
		}

		// This explicit interface member is hidden from Java callers, and calling it through
		// CommonDataSource throws AbstractMethodError instead of returning a logger.
		[HideFromJava]
		global::java.util.logging.Logger global::javax.sql.CommonDataSource.getParentLogger()
		{
			throw new global::java.lang.AbstractMethodError("com.drg51.util.AccessDataSource.getParentLogger()Ljava.util.logging.Logger;"
				);
		}

		// An empty subclass whose only role is to be the CallerID instance for this class.
		private sealed class CallerIDImpl : global::ikvm.@internal.CallerID
		{
			internal CallerIDImpl()
			{}
		}
	}
}
