// Stand-in for java.sql over ADO.NET: DriverManager hands "jdbc:mysql:" URLs to MySql.Data and
// "jdbc:odbc:" URLs to System.Data.Odbc; any other URL fails with Java's "No suitable driver"
// SQLException. Statements take JDBC '?' parameters; result sets give Java's boxed values.
using DbConnection = global::System.Data.Common.DbConnection;
using DbCommand = global::System.Data.Common.DbCommand;
using DbDataReader = global::System.Data.Common.DbDataReader;
using DbException = global::System.Data.Common.DbException;
using DateTime = global::System.DateTime;
using SysType = global::System.Type;
using SysException = global::System.Exception;
using CultureInfo = global::System.Globalization.CultureInfo;

namespace java.sql
{
	public class SQLException : java.lang.Exception
	{
		private readonly string sqlState;
		private readonly int vendorCode;

		public SQLException() { }

		public SQLException(string reason) : base(reason) { }

		public SQLException(string reason, string sqlState) : base(reason)
		{
			this.sqlState = sqlState;
		}

		public SQLException(string reason, string sqlState, int vendorCode) : base(reason)
		{
			this.sqlState = sqlState;
			this.vendorCode = vendorCode;
		}

		public SQLException(string reason, SysException cause) : base(reason, cause) { }

		internal static SQLException from(SysException e)
		{
			SQLException s = e as SQLException;
			if (s != null) return s;
			global::MySql.Data.MySqlClient.MySqlException m = e as global::MySql.Data.MySqlClient.MySqlException;
			if (m != null) return new SQLException(m.Message, m.SqlState, m.Number);
			return new SQLException(e.Message, e);
		}
	}

	public interface Wrapper
	{
		object unwrap(java.lang.Class iface);
		bool isWrapperFor(java.lang.Class iface);
	}

	public interface Connection : Wrapper
	{
		Statement createStatement();
		PreparedStatement prepareStatement(string sql);
		bool getAutoCommit();
		void close();
	}

	public interface Statement : Wrapper
	{
		ResultSet executeQuery(string sql);
		int executeUpdate(string sql);
		bool execute(string sql);
		void close();
	}

	public interface PreparedStatement : Statement
	{
		ResultSet executeQuery();
		int executeUpdate();
		bool execute();
		void setString(int parameterIndex, string x);
	}

	public interface ResultSet : Wrapper
	{
		bool next();
		void close();
		object getObject(int columnIndex);
		object getObject(string columnLabel);
		string getString(int columnIndex);
		string getString(string columnLabel);
		int getInt(int columnIndex);
		int getInt(string columnLabel);
		byte getByte(int columnIndex);
		byte getByte(string columnLabel);
		Date getDate(int columnIndex);
		Date getDate(string columnLabel);
	}

	public class Date : java.util.Date
	{
		public Date(long date) : base(date)
		{
		}

		// JDBC escape form yyyy-mm-dd.
		public override string toString()
		{
			java.util.Calendar c = java.util.Calendar.getInstance();
			c.setTimeInMillis(this.getTime());
			return c.get(java.util.Calendar.YEAR).ToString("0000") + "-" + (c.get(java.util.Calendar.MONTH) + 1).ToString("00") + "-" + c.get(java.util.Calendar.DAY_OF_MONTH).ToString("00");
		}
	}

	public class Timestamp : java.util.Date
	{
		public Timestamp(long time) : base(time)
		{
		}
	}

	public class DriverManager : java.lang.Object
	{
		// The driver classes the code loads by name before connecting; loading one only checks
		// that this stand-in can serve its URLs.
		public sealed class MySqlDriver
		{
		}

		public sealed class OdbcDriver
		{
		}

		private DriverManager()
		{
		}

		internal static SysType driverClass(string className)
		{
			switch (className)
			{
				case "com.mysql.jdbc.Driver":
				case "com.mysql.cj.jdbc.Driver":
					return typeof(MySqlDriver);
				case "sun.jdbc.odbc.JdbcOdbcDriver":
					return typeof(OdbcDriver);
				default:
					return null;
			}
		}

		public static Connection getConnection(string url, string user, string password)
		{
			if (url == null || !(url.StartsWith("jdbc:mysql:", global::System.StringComparison.Ordinal) || url.StartsWith("jdbc:odbc:", global::System.StringComparison.Ordinal)))
			{
				throw new SQLException("No suitable driver found for " + url, "08001");
			}
			DbConnection connection = null;
			try
			{
				if (url.StartsWith("jdbc:mysql:", global::System.StringComparison.Ordinal))
				{
					connection = new global::MySql.Data.MySqlClient.MySqlConnection(mySqlConnectionString(url, user, password));
				}
				else
				{
					connection = new global::System.Data.Odbc.OdbcConnection(odbcConnectionString(url, user, password));
				}
				connection.Open();
			}
			catch (SysException e)
			{
				if (connection != null) connection.Dispose();
				throw SQLException.from(e);
			}
			return new AdoConnection(connection);
		}

		public static Connection getConnection(string url, string user, string password, ikvm.@internal.CallerID callerID)
		{
			return getConnection(url, user, password);
		}

		// jdbc:mysql://host[:port]/database[?key=value&...]
		private static string mySqlConnectionString(string url, string user, string password)
		{
			string rest = url.Substring("jdbc:mysql:".Length);
			if (rest.StartsWith("//")) rest = rest.Substring(2);
			string query = "";
			int q = rest.IndexOf('?');
			if (q >= 0)
			{
				query = rest.Substring(q + 1);
				rest = rest.Substring(0, q);
			}
			string database = "";
			int slash = rest.IndexOf('/');
			if (slash >= 0)
			{
				database = rest.Substring(slash + 1);
				rest = rest.Substring(0, slash);
			}
			var b = new global::MySql.Data.MySqlClient.MySqlConnectionStringBuilder();
			int colon = rest.LastIndexOf(':');
			b.Server = colon >= 0 ? rest.Substring(0, colon) : (rest.Length == 0 ? "localhost" : rest);
			b.Port = colon >= 0 ? uint.Parse(rest.Substring(colon + 1), CultureInfo.InvariantCulture) : 3306u;
			if (database.Length > 0) b.Database = database;
			foreach (string pair in query.Split('&'))
			{
				int eq = pair.IndexOf('=');
				if (eq <= 0) continue;
				string key = pair.Substring(0, eq);
				string value = global::System.Uri.UnescapeDataString(pair.Substring(eq + 1));
				if (key == "user" && user == null) user = value;
				else if (key == "password" && password == null) password = value;
			}
			if (user != null) b.UserID = user;
			if (password != null) b.Password = password;
			b.SslMode = global::MySql.Data.MySqlClient.MySqlSslMode.None;
			b.AllowPublicKeyRetrieval = true;
			return b.ConnectionString;
		}

		// jdbc:odbc:<DSN> or jdbc:odbc:;KEY=value;... (a connection string after the prefix).
		private static string odbcConnectionString(string url, string user, string password)
		{
			string rest = url.Substring("jdbc:odbc:".Length).TrimStart(';');
			string cs = rest.IndexOf('=') >= 0 ? rest : "DSN=" + rest;
			if (!string.IsNullOrEmpty(user)) cs += ";UID=" + user;
			if (!string.IsNullOrEmpty(password)) cs += ";PWD=" + password;
			return cs;
		}
	}

	internal sealed class AdoConnection : java.lang.Object, Connection
	{
		internal readonly DbConnection connection;

		public AdoConnection(DbConnection connection)
		{
			this.connection = connection;
		}

		internal DbCommand command()
		{
			if (this.connection.State != global::System.Data.ConnectionState.Open) throw new SQLException("No operations allowed after connection closed.", "08003");
			return this.connection.CreateCommand();
		}

		public Statement createStatement()
		{
			return new AdoStatement(this, null);
		}

		public PreparedStatement prepareStatement(string sql)
		{
			return new AdoStatement(this, sql);
		}

		// Every statement commits on its own, as a new JDBC connection does.
		public bool getAutoCommit()
		{
			return true;
		}

		public void close()
		{
			this.connection.Dispose();
		}

		public object unwrap(java.lang.Class iface)
		{
			if (iface.isInstance(this)) return this;
			throw new SQLException("not a wrapper for " + iface.getName());
		}

		public bool isWrapperFor(java.lang.Class iface)
		{
			return iface.isInstance(this);
		}
	}

	internal sealed class AdoStatement : java.lang.Object, PreparedStatement
	{
		private readonly AdoConnection owner;
		private readonly string sql;
		private readonly global::System.Collections.Generic.SortedDictionary<int, object> parameters = new global::System.Collections.Generic.SortedDictionary<int, object>();
		private AdoResultSet current;

		public AdoStatement(AdoConnection owner, string sql)
		{
			this.owner = owner;
			this.sql = sql;
		}

		// MySql.Data takes named parameters, so each '?' outside quotes becomes @p1, @p2, ...;
		// ODBC takes '?' as it is.
		private DbCommand command(string text, bool bind)
		{
			DbCommand c = this.owner.command();
			bool named = c is global::MySql.Data.MySqlClient.MySqlCommand;
			global::System.Text.StringBuilder sb = new global::System.Text.StringBuilder();
			char quote = '\0';
			int n = 0;
			foreach (char ch in text)
			{
				if (quote != '\0')
				{
					if (ch == quote) quote = '\0';
					sb.Append(ch);
				}
				else if (ch == '\'' || ch == '"' || ch == '`')
				{
					quote = ch;
					sb.Append(ch);
				}
				else if (ch == '?' && bind)
				{
					n++;
					object value;
					if (!this.parameters.TryGetValue(n, out value)) throw new SQLException("No value specified for parameter " + n, "07001");
					var p = c.CreateParameter();
					p.ParameterName = named ? "@p" + n : "p" + n;
					p.Value = value ?? global::System.DBNull.Value;
					c.Parameters.Add(p);
					sb.Append(named ? "@p" + n : "?");
				}
				else
				{
					sb.Append(ch);
				}
			}
			c.CommandText = sb.ToString();
			return c;
		}

		private void closeCurrent()
		{
			if (this.current != null)
			{
				this.current.close();
				this.current = null;
			}
		}

		private ResultSet query(string text, bool bind)
		{
			this.closeCurrent();
			try
			{
				DbCommand c = this.command(text, bind);
				this.current = new AdoResultSet(c.ExecuteReader());
				return this.current;
			}
			catch (SysException e)
			{
				throw SQLException.from(e);
			}
		}

		private int update(string text, bool bind)
		{
			this.closeCurrent();
			try
			{
				using (DbCommand c = this.command(text, bind))
				{
					return c.ExecuteNonQuery();
				}
			}
			catch (SysException e)
			{
				throw SQLException.from(e);
			}
		}

		/// <summary>
		/// On a statement from prepareStatement these text forms still run the given text unbound,
		/// whereas JDBC throws SQLException when they are called on a PreparedStatement.
		/// </summary>
		public ResultSet executeQuery(string text)
		{
			return this.query(text, false);
		}

		public int executeUpdate(string text)
		{
			return this.update(text, false);
		}

		/// <summary>
		/// JDBC returns true when the first result is a result set; here only text starting with
		/// SELECT or SHOW counts, so a query opening with WITH or a parenthesis runs as an update
		/// and returns false.
		/// </summary>
		public bool execute(string text)
		{
			string head = text.TrimStart().ToUpperInvariant();
			if (head.StartsWith("SELECT") || head.StartsWith("SHOW"))
			{
				this.query(text, false);
				return true;
			}
			this.update(text, false);
			return false;
		}

		public ResultSet executeQuery()
		{
			return this.query(this.sql, true);
		}

		public int executeUpdate()
		{
			return this.update(this.sql, true);
		}

		public bool execute()
		{
			string head = this.sql.TrimStart().ToUpperInvariant();
			if (head.StartsWith("SELECT") || head.StartsWith("SHOW"))
			{
				this.query(this.sql, true);
				return true;
			}
			this.update(this.sql, true);
			return false;
		}

		/// <summary>
		/// Any index is stored, and ones with no matching '?' are ignored at binding, whereas JDBC
		/// throws SQLException for an index that matches no parameter marker.
		/// </summary>
		public void setString(int parameterIndex, string x)
		{
			this.parameters[parameterIndex] = x;
		}

		/// <summary>
		/// Only the open result set is closed; the statement stays usable, unlike JDBC, where calls
		/// on a closed statement throw SQLException.
		/// </summary>
		public void close()
		{
			this.closeCurrent();
		}

		public object unwrap(java.lang.Class iface)
		{
			if (iface.isInstance(this)) return this;
			throw new SQLException("not a wrapper for " + iface.getName());
		}

		public bool isWrapperFor(java.lang.Class iface)
		{
			return iface.isInstance(this);
		}
	}

	internal sealed class AdoResultSet : java.lang.Object, ResultSet
	{
		private readonly DbDataReader reader;
		private bool onRow;
		private bool lastWasNull;

		public AdoResultSet(DbDataReader reader)
		{
			this.reader = reader;
		}

		public bool next()
		{
			try
			{
				this.onRow = this.reader.Read();
				return this.onRow;
			}
			catch (SysException e)
			{
				throw SQLException.from(e);
			}
		}

		public void close()
		{
			this.reader.Dispose();
		}

		private int ordinal(string columnLabel)
		{
			for (int i = 0; i < this.reader.FieldCount; i++)
			{
				if (string.Equals(this.reader.GetName(i), columnLabel, global::System.StringComparison.OrdinalIgnoreCase)) return i;
			}
			throw new SQLException("Column '" + columnLabel + "' not found.", "S0022");
		}

		private object raw(int index)
		{
			if (this.reader.IsClosed) throw new SQLException("Operation not allowed after ResultSet closed", "S1000");
			// onRow is also false after next has returned false past the last row, so a read then
			// gives this before-start message, where the MySQL JDBC driver reports the position as
			// after the end.
			if (!this.onRow) throw new SQLException("Before start of result set", "S1000");
			if (index < 0 || index >= this.reader.FieldCount) throw new SQLException("Column Index out of range, " + (index + 1) + " > " + this.reader.FieldCount + ".", "S1009");
			object v = this.reader.GetValue(index);
			this.lastWasNull = v == null || v is global::System.DBNull;
			return this.lastWasNull ? null : v;
		}

		// The boxed Java type JDBC gives for the column's value.
		private object javaObject(int index)
		{
			object v = this.raw(index);
			if (v == null) return null;
			if (v is string) return v;
			if (v is int) return java.lang.Integer.valueOf((int)v);
			if (v is short || v is sbyte || v is byte || v is ushort) return java.lang.Integer.valueOf(global::System.Convert.ToInt32(v));
			if (v is long) return java.lang.Long.valueOf((long)v);
			if (v is uint) return java.lang.Long.valueOf((uint)v);
			// A ulong above long.MaxValue wraps negative here, 2^63 becoming -2^63, where the
			// MySQL JDBC driver gives a java.math.BigInteger for BIGINT UNSIGNED.
			if (v is ulong) return java.lang.Long.valueOf((long)(ulong)v);
			if (v is float) return java.lang.Float.valueOf((float)v);
			if (v is double) return java.lang.Double.valueOf((double)v);
			// java.math.BigDecimal is not part of this stand-in; a DECIMAL comes back as a Double.
			if (v is decimal) return java.lang.Double.valueOf((double)(decimal)v);
			if (v is bool) return java.lang.Boolean.valueOf((bool)v);
			if (v is DateTime)
			{
				DateTime d = (DateTime)v;
				long millis = java.util.TimeZone.getDefault().fromLocal(d);
				string type = this.reader.GetDataTypeName(index).ToUpperInvariant();
				if (type == "DATE") return new Date(millis);
				return new Timestamp(millis);
			}
			// Other .NET types come back unconverted, such as the TimeSpan MySql.Data reads for a
			// TIME column, where JDBC gives a java.sql.Time.
			return v;
		}

		public object getObject(int columnIndex)
		{
			return this.javaObject(columnIndex - 1);
		}

		public object getObject(string columnLabel)
		{
			return this.javaObject(this.ordinal(columnLabel));
		}

		private string str(int index)
		{
			object v = this.raw(index);
			if (v == null) return null;
			if (v is DateTime)
			{
				DateTime d = (DateTime)v;
				return this.reader.GetDataTypeName(index).ToUpperInvariant() == "DATE"
					? d.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
					: d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture);
			}
			if (v is string) return (string)v;
			if (v is float || v is double) return java.lang.String.valueOf(this.javaObject(index));
			return global::System.Convert.ToString(v, CultureInfo.InvariantCulture);
		}

		public string getString(int columnIndex)
		{
			return this.str(columnIndex - 1);
		}

		public string getString(string columnLabel)
		{
			return this.str(this.ordinal(columnLabel));
		}

		private double number(int index)
		{
			object v = this.raw(index);
			if (v == null) return 0;
			if (v is string)
			{
				try
				{
					return java.lang.Double.parseDouble((string)v);
				}
				catch (java.lang.NumberFormatException)
				{
					throw new SQLException("Invalid value for getNumber(): '" + v + "'", "S1009");
				}
			}
			if (v is bool) return (bool)v ? 1 : 0;
			return global::System.Convert.ToDouble(v, CultureInfo.InvariantCulture);
		}

		public int getInt(int columnIndex)
		{
			return (int)this.number(columnIndex - 1);
		}

		public int getInt(string columnLabel)
		{
			return (int)this.number(this.ordinal(columnLabel));
		}

		public byte getByte(int columnIndex)
		{
			// Java's byte is signed and this one is not, so the value passes through sbyte to keep
			// Java's bits: -1.0 becomes sbyte -1, then byte 255.
			return (byte)(sbyte)this.number(columnIndex - 1);
		}

		public byte getByte(string columnLabel)
		{
			return (byte)(sbyte)this.number(this.ordinal(columnLabel));
		}

		private Date date(int index)
		{
			object v = this.raw(index);
			if (v == null) return null;
			DateTime d;
			if (v is DateTime) d = (DateTime)v;
			else if (!DateTime.TryParse(global::System.Convert.ToString(v, CultureInfo.InvariantCulture), CultureInfo.InvariantCulture, global::System.Globalization.DateTimeStyles.None, out d))
			{
				throw new SQLException("Value '" + v + "' can not be represented as java.sql.Date", "S1009");
			}
			return new Date(java.util.TimeZone.getDefault().fromLocal(d.Date));
		}

		public Date getDate(int columnIndex)
		{
			return this.date(columnIndex - 1);
		}

		public Date getDate(string columnLabel)
		{
			return this.date(this.ordinal(columnLabel));
		}

		public object unwrap(java.lang.Class iface)
		{
			if (iface.isInstance(this)) return this;
			throw new SQLException("not a wrapper for " + iface.getName());
		}

		public bool isWrapperFor(java.lang.Class iface)
		{
			return iface.isInstance(this);
		}
	}
}

namespace javax.sql
{
	// Stand-in for javax.sql.CommonDataSource and DataSource.
	public interface CommonDataSource
	{
		java.io.PrintWriter getLogWriter();
		void setLogWriter(java.io.PrintWriter @out);
		int getLoginTimeout();
		void setLoginTimeout(int seconds);
		java.util.logging.Logger getParentLogger();
	}

	public interface DataSource : CommonDataSource, java.sql.Wrapper
	{
		java.sql.Connection getConnection();
		java.sql.Connection getConnection(string username, string password);
	}
}
