/*
 * Represents a transaction savepoint that is either unnamed, with a numeric id from a counter
 * shared by all instances, or named, with a validated name and no usable id. The type field set by
 * each constructor decides which getter throws: asking an unnamed savepoint for its name or a
 * named one for its id raises an SQL error.
 */
namespace oracle.jdbc.driver
{
	using IKVM.Attributes;
	using System;
	using System.Runtime.CompilerServices;

	[Implements(new string[] {"oracle.jdbc.OracleSavepoint"})]
	public class OracleSavepoint : global::java.lang.Object, global::java.sql.Savepoint, global::oracle.jdbc.OracleSavepoint
	{
		[LineNumberTable(new byte[] {159, 187, 232, 53, 103, 103, 231, 74, 103, 108, 103})]
		internal OracleSavepoint()
		{
			m_id = -1;
			m_name = null;
			m_type = 0;
			// Unnamed savepoints take the next shared counter value as their id and keep a null
			// name.
			m_type = 1;
			m_id = getNextId();
			m_name = null;
		}

		[LineNumberTable(new byte[] {32, 105, 135})]
		[Throws(new string[] {"java.sql.SQLException"})]
		public virtual int getSavepointId()
		{
			// Named savepoints keep id -1, so reading the id of one raises error 118 instead of
			// returning it.
			if (!(System.Convert.ToBoolean(m_type != 2)))
			{
				DatabaseError.throwSqlException(118);
			}
			return m_id;
		}

		[LineNumberTable(new byte[] {9, 232, 39, 103, 103, 231, 88, 179, 135, 103, 103, 103})]
		[Throws(new string[] {"java.sql.SQLException"})]
		internal OracleSavepoint(string name)
		{
			m_id = -1;
			m_name = null;
			m_type = 0;
			// A null or empty name skips validation and is still stored as a named savepoint.
			if (name != null && name.Length != 0 && !OracleSql.isValidObjectName(name))
			{
				DatabaseError.throwSqlException(68);
			}
			m_type = 2;
			m_name = name;
			m_id = -1;
		}

		[LineNumberTable(new byte[] {50, 105, 135})]
		[Throws(new string[] {"java.sql.SQLException"})]
		public virtual string getSavepointName()
		{
			// Unnamed savepoints have no name, so error 118's counterpart 119 is raised.
			if (m_type == 1)
			{
				DatabaseError.throwSqlException(119);
			}
			return m_name;
		}

		[LineNumberTable(new byte[] {67, 155})]
		[MethodImpl(MethodImplOptions.Synchronized)]
		private int getNextId()
		{
			// The counter wraps with modulo 65535, so ids run from 1 up to 65534 and then back to
			// 0; for example a seed of 65534 gives 65535 % 65535 = 0.
			int next = s_seedId + 1;
			int limit = MAX_ID_VALUE;
			s_seedId = ((MAX_ID_VALUE != -1) ? next % limit : 0);
			return s_seedId;
		}

		internal virtual int getType()
		{
			return m_type;
		}

		private int m_id;

		private string m_name;

		private int m_type;

		// Static, so every savepoint created in the process draws from the same sequence.
		private static int s_seedId = 0;

		private const int MAX_ID_VALUE = 65535;

		private const int INVALID_ID_VALUE = -1;

		internal const int NAMED_SAVEPOINT_TYPE = 2;

		internal const int UNNAMED_SAVEPOINT_TYPE = 1;

		internal const int UNKNOWN_SAVEPOINT_TYPE = 0;

		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:37_PST_2008";

		public const bool PRIVATE_TRACE = false;

		public const bool TRACE = false;
	}
}
