using com.drg51.util;

namespace com.drg51.dao
{
	/// <summary>
	/// Hands out database connections. With a data source given to getInstance it takes its
	/// connections from there; otherwise it opens them by database type, as DbManager does.
	/// </summary>
	public class ServiceLocator : java.lang.Object
	{
		private static ServiceLocator serviceLocator = null;

		private javax.sql.DataSource dataSource;

		private ServiceLocator()
		{
		}

		public static ServiceLocator getInstance()
		{
			if (serviceLocator == null)
			{
				serviceLocator = new ServiceLocator();
			}
			return serviceLocator;
		}

		public static ServiceLocator getInstance(javax.sql.DataSource ds)
		{
			ServiceLocator instance = getInstance();
			instance.dataSource = ds;
			return instance;
		}

		public virtual java.sql.Connection getConnection(int dbType)
		{
			if (dataSource != null)
			{
				return dataSource.getConnection();
			}
			return DbManager.getInstance().getConnection(dbType);
		}
	}
}
