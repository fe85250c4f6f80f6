/*
 * Opens JDBC connections for database types chosen by an integer code. It also keeps one lazily
 * built instance and one lazily built data source. Each connection comes from DriverManager after
 * the driver class is loaded by name, with settings read from Constant. getInstance and
 * getDataSource each create their object on the first call and return the same object afterward.
 */
using System.Runtime.CompilerServices;

using com.drg51.constant;
using ikvm.@internal;
using java.lang;
using java.sql;
using IKVM.Attributes;

namespace com.drg51.util
{
	public class DbManager : Object
	{
		private static CallerID callerId;

		/// <summary>
		/// The single instance, created by the first getInstance call.
		/// </summary>
		private static DbManager dbman = null;

		private static javax.sql.DataSource ds = null;

		/// <summary>
		/// Private, so instances come only from getInstance.
		/// </summary>
		[LineNumberTable(new byte[] { 159, 158, 134 }), MethodImpl(MethodImplOptions.NoInlining)]
		private DbManager()
		{
		}

		[LineNumberTable(new byte[] { 159, 163, 103, 170 }), MethodImpl(MethodImplOptions.NoInlining)]
		public static DbManager getInstance()
		{
			if (dbman == null)
			{
				dbman = new DbManager();
			}
			return dbman;
		}

		[LineNumberTable(new byte[] { 11, 103, 146, 134, 107, 107, 107, 107, 102, 130, 102, 198 }), Throws(new string[]
			{
				"java.lang.Exception"
			}), MethodImpl(MethodImplOptions.NoInlining)]
		public static javax.sql.DataSource getDataSource(int dbType)
		{
			// The first call fixes the data source. Later calls return it whatever dbType they
			// pass. Type 1, 3 or an unknown type leaves it null.
			if (ds == null)
			{
				int dbType2 = dbType;
				switch (dbType2)
				{
					case 2:
					{
						AccessDataSource adb = new AccessDataSource();
						ds = adb;
						break;
					}
				}
			}
			return ds;
		}

		/// <summary>
		/// Opens a new connection on every call: 1 uses the MySQL settings, 2 opens an Access file
		/// through the JDBC-ODBC bridge, and 3 uses the Oracle class and settings. Any other type
		/// returns null. The connection is not kept here, so the caller must close it.
		/// </summary>
		[LineNumberTable(new byte[]
			{
				159, 171, 98, 153, 112, 101, 42, 139, 165, 122, 106, 42,
				133, 10, 171, 165, 112, 101, 42, 139, 102, 103, 107,
				107, 107, 107, 167
			}), Throws(new string[] { "java.lang.Exception" }), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual Connection getConnection(int dbType)
		{
			Connection result = null;
			int dbType2 = dbType;
			switch (dbType2)
			{
				case 1:
				{
					Class.forName("com.mysql.jdbc.Driver", getCallerId());
					result = DriverManager
						.getConnection(Constant.MYSQL_URL,
						Constant.MYSQL_USER_NAME, Constant.MYSQL_PASSWORD, getCallerId());
					break;
				}
				case 2:
				{
					Class.forName("sun.jdbc.odbc.JdbcOdbcDriver", getCallerId()).newInstance(getCallerId());
					result = DriverManager.getConnection(
						"jdbc:odbc:;DRIVER=Microsoft Access Driver (*.mdb);DBQ=" +
						Constant.MS_ACCESS_DB_FILE_NAME, Constant.MS_ACCESS_USER_NAME,
						Constant.MS_ACCESS_PASSWORD, getCallerId());
					break;
				}
				case 3:
				{
					// The connection comes through DriverManager, as for the other types.
					Class.forName(Constant.ORACLE_CLASS, getCallerId());
					result = DriverManager.getConnection(Constant.ORACLE_URL,
						Constant.ORACLE_USER_NAME, Constant.ORACLE_PASSWORD, getCallerId());
					break;
				}
			}
			return result;
		}

		/// <summary>
		/// Creates one CallerID on first use and shares it across every Class.forName and
		/// DriverManager call in this class.
		/// </summary>
		private static CallerID getCallerId()
		{
			if (callerId == null)
			{
				callerId = new CallerIdImpl();
			}
			return callerId;
		}

		private sealed class CallerIdImpl : CallerID
		{
			internal CallerIdImpl()
			{
			}
		}
	}
}
