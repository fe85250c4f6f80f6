/*
 * Binds values to prepared-statement parameters, either by position or by bind name, and manages
 * JDBC-style batching. The name-based setters intern the name and scan the statement's parameter
 * list, comparing by reference. Each match calls the positional setter with the 1-based index. The
 * positional wrappers mostly forward to internal setters: REF types are cast to oracle.sql.REF,
 * and dates and times are wrapped in oracle.sql.DATE. addBatch records the JDBC batch style, hands
 * the current bind row to processCompletedBindRow, and then advances currentRank.
 */
using System.Runtime.CompilerServices;
using IKVM.Attributes;
namespace oracle.jdbc.driver;

public abstract partial class OraclePreparedStatement : OracleStatement, java.sql.Statement, java.sql.PreparedStatement, java.sql.Wrapper, java.lang.AutoCloseable, oracle.jdbc.OracleStatement, oracle.jdbc.@internal.OracleStatement, ScrollRsetStatement, oracle.jdbc.OraclePreparedStatement, oracle.jdbc.@internal.OraclePreparedStatement
{
	/// <summary>
	/// The long-length and no-length character-stream overloads are left to subclasses; the
	/// int-length overload further down forwards to setCharacterStreamInternal.
	/// </summary>
	[HideFromReflection]
	public abstract void setCharacterStream(int p0, java.io.Reader p1, long p2);

	[HideFromReflection]
	public abstract void setCharacterStream(int p0, java.io.Reader p1);

	[LineNumberTable(new byte[]
	{
		189, 246, 103, 108, 98, 147, 104, 135, 139, 226,
		59, 232, 72, 99, 139
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void setINTERVALYMAtName(string str, oracle.sql.INTERVALYM intervalym)
	{
		// Interning makes the ReferenceEquals test below valid. A name matches only if the
		// parameter list holds the same interned instance, so equal text stored as a separate
		// string object would not match.
		string text = java.lang.String.instancehelper_intern(str);
		string[] parameterList = sqlObject.getParameterList();
		int num = 0;
		// Bounding by the smaller of the declared count and the array length keeps the index
		// inside the array. It also ignores list entries past getParameterCount.
		int num2 = java.lang.Math.min(sqlObject.getParameterCount(), parameterList.Length);
		for (int i = 0; i < num2; i++)
		{
			// There is no break, so every occurrence of the name is bound. For example, a list of
			// {"A","B","A"} with name "A" binds positions 1 and 3.
			if (object.ReferenceEquals(parameterList[i], text))
			{
				// JDBC positions are 1-based, so array index i becomes position i + 1.
				setINTERVALYM(i + 1, intervalym);
				num = 1;
			}
		}
		// num stays 0 only when no entry in the scanned range matched. The name is then passed to
		// error 147 and nothing is bound.
		if (num == 0)
		{
			DatabaseError.throwSqlException(147, str);
		}
	}

	[LineNumberTable(new byte[]
	{
		190, 76, 103, 108, 98, 147, 104, 135, 139, 226,
		59, 232, 72, 99, 139
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void setINTERVALDSAtName(string str, oracle.sql.INTERVALDS intervalds)
	{
		string text = java.lang.String.instancehelper_intern(str);
		string[] parameterList = sqlObject.getParameterList();
		int num = 0;
		// Uses the same bounded reference scan as setINTERVALYMAtName. Every matching position
		// receives the INTERVALDS value, and error 147 is raised if none matches.
		int num2 = java.lang.Math.min(sqlObject.getParameterCount(), parameterList.Length);
		for (int i = 0; i < num2; i++)
		{
			if (object.ReferenceEquals(parameterList[i], text))
			{
				setINTERVALDS(i + 1, intervalds);
				num = 1;
			}
		}
		if (num == 0)
		{
			DatabaseError.throwSqlException(147, str);
		}
	}

	[LineNumberTable(new byte[]
	{
		190, 161, 103, 108, 98, 147, 104, 135, 139, 226,
		59, 232, 72, 99, 139
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void setTIMESTAMPAtName(string str, oracle.sql.TIMESTAMP timestamp)
	{
		string text = java.lang.String.instancehelper_intern(str);
		string[] parameterList = sqlObject.getParameterList();
		int num = 0;
		int num2 = java.lang.Math.min(sqlObject.getParameterCount(), parameterList.Length);
		for (int i = 0; i < num2; i++)
		{
			if (object.ReferenceEquals(parameterList[i], text))
			{
				// Each occurrence of the name receives the same TIMESTAMP object.
				setTIMESTAMP(i + 1, timestamp);
				num = 1;
			}
		}
		if (num == 0)
		{
			DatabaseError.throwSqlException(147, str);
		}
	}

	[LineNumberTable(new byte[]
	{
		190, 248, 103, 108, 98, 147, 104, 135, 139, 226,
		59, 232, 72, 99, 139
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void setTIMESTAMPTZAtName(string str, oracle.sql.TIMESTAMPTZ timestamptz)
	{
		string text = java.lang.String.instancehelper_intern(str);
		string[] parameterList = sqlObject.getParameterList();
		int num = 0;
		int num2 = java.lang.Math.min(sqlObject.getParameterCount(), parameterList.Length);
		for (int i = 0; i < num2; i++)
		{
			if (object.ReferenceEquals(parameterList[i], text))
			{
				// Each occurrence of the name receives the same TIMESTAMPTZ object.
				setTIMESTAMPTZ(i + 1, timestamptz);
				num = 1;
			}
		}
		if (num == 0)
		{
			DatabaseError.throwSqlException(147, str);
		}
	}

	[LineNumberTable(new byte[]
	{
		191, 87, 103, 108, 98, 147, 104, 135, 139, 226,
		59, 232, 72, 99, 139
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void setTIMESTAMPLTZAtName(string str, oracle.sql.TIMESTAMPLTZ timestampltz)
	{
		string text = java.lang.String.instancehelper_intern(str);
		string[] parameterList = sqlObject.getParameterList();
		int num = 0;
		int num2 = java.lang.Math.min(sqlObject.getParameterCount(), parameterList.Length);
		for (int i = 0; i < num2; i++)
		{
			if (object.ReferenceEquals(parameterList[i], text))
			{
				// Each occurrence of the name receives the same TIMESTAMPLTZ object.
				setTIMESTAMPLTZ(i + 1, timestampltz);
				num = 1;
			}
		}
		if (num == 0)
		{
			DatabaseError.throwSqlException(147, str);
		}
	}

	[LineNumberTable(new byte[]
	{
		208, 32, 25, 103, 108, 115, 130, 136, 135, 131,
		140, 196, 234, 52, 232, 81
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void setAsciiStreamAtName(string str, java.io.InputStream @is, int i)
	{
		string text = java.lang.String.instancehelper_intern(str);
		string[] parameterList = sqlObject.getParameterList();
		int num = java.lang.Math.min(sqlObject.getParameterCount(), parameterList.Length);
		// num2 is 1 until the first matching position has been bound, then it becomes 0.
		int num2 = 1;
		for (int j = 0; j < num; j++)
		{
			if (object.ReferenceEquals(parameterList[j], text))
			{
				// Only the first occurrence gets the stream. A second occurrence reaches error 135
				// after the first position is already bound. If the name is absent, this method
				// binds nothing and raises no error.
				if (num2 != 0)
				{
					// The int length is passed through unchanged to the positional setAsciiStream.
					setAsciiStream(j + 1, @is, i);
					num2 = 0;
				}
				else
				{
					DatabaseError.throwSqlException(135);
				}
			}
		}
	}

	[LineNumberTable(new byte[]
	{
		208, 32, 167, 103, 108, 115, 130, 136, 135, 131,
		140, 196, 234, 52, 232, 81
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void setBinaryStreamAtName(string str, java.io.InputStream @is, int i)
	{
		string text = java.lang.String.instancehelper_intern(str);
		string[] parameterList = sqlObject.getParameterList();
		int num = java.lang.Math.min(sqlObject.getParameterCount(), parameterList.Length);
		int num2 = 1;
		for (int j = 0; j < num; j++)
		{
			if (object.ReferenceEquals(parameterList[j], text))
			{
				if (num2 != 0)
				{
					// Same first-occurrence rule as setAsciiStreamAtName. The InputStream is
					// handed to at most one position before error 135 is raised.
					setBinaryStream(j + 1, @is, i);
					num2 = 0;
				}
				else
				{
					DatabaseError.throwSqlException(135);
				}
			}
		}
	}

	[LineNumberTable(new byte[]
	{
		208, 33, 46, 103, 108, 115, 130, 136, 135, 131,
		140, 196, 234, 52, 232, 81
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void setUnicodeStreamAtName(string str, java.io.InputStream @is, int i)
	{
		string text = java.lang.String.instancehelper_intern(str);
		string[] parameterList = sqlObject.getParameterList();
		int num = java.lang.Math.min(sqlObject.getParameterCount(), parameterList.Length);
		int num2 = 1;
		for (int j = 0; j < num; j++)
		{
			if (object.ReferenceEquals(parameterList[j], text))
			{
				if (num2 != 0)
				{
					// Same first-occurrence rule as the other stream setters. A repeated name
					// reaches error 135.
					setUnicodeStream(j + 1, @is, i);
					num2 = 0;
				}
				else
				{
					DatabaseError.throwSqlException(135);
				}
			}
		}
	}

	[LineNumberTable(new byte[]
	{
		208, 33, 87, 141, 232, 69, 115, 127, 31, 117
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	[System.Obsolete]
	public virtual void setCustomDatum(int i, oracle.sql.CustomDatum cd)
	{
		// The connection lock is taken before the statement lock. Any other path that holds both
		// must use this order, or two threads could block each other.
		lock (connection)
		{
			lock (this)
			{
				// The connection converts the CustomDatum to a Datum first, and the result is
				// bound through the generic object path.
				setObjectInternal(i, connection.toDatum(cd));
			}
		}
	}

	[LineNumberTable(new byte[]
	{
		208, 33, 130, 103, 108, 98, 147, 104, 135, 139,
		226, 59, 232, 72, 99, 139
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void setCustomDatumAtName(string str, oracle.sql.CustomDatum cd)
	{
		string text = java.lang.String.instancehelper_intern(str);
		string[] parameterList = sqlObject.getParameterList();
		int num = 0;
		int num2 = java.lang.Math.min(sqlObject.getParameterCount(), parameterList.Length);
		for (int i = 0; i < num2; i++)
		{
			if (object.ReferenceEquals(parameterList[i], text))
			{
				// Unlike setCustomDatum above, this path goes through setCustomDatumInternal and
				// takes no locks itself.
				setCustomDatumInternal(i + 1, cd);
				num = 1;
			}
		}
		if (num == 0)
		{
			DatabaseError.throwSqlException(147, str);
		}
	}

	[LineNumberTable(new byte[]
	{
		208, 33, 165, 104
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void setORAData(int i, oracle.sql.ORAData orad)
	{
		// The public entry forwards the ORAData unchanged to setORADataInternal.
		setORADataInternal(i, orad);
	}

	[LineNumberTable(new byte[]
	{
		208, 33, 198, 103, 108, 98, 147, 104, 135, 139,
		226, 59, 232, 72, 99, 139
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void setORADataAtName(string str, oracle.sql.ORAData orad)
	{
		string text = java.lang.String.instancehelper_intern(str);
		string[] parameterList = sqlObject.getParameterList();
		int num = 0;
		int num2 = java.lang.Math.min(sqlObject.getParameterCount(), parameterList.Length);
		for (int i = 0; i < num2; i++)
		{
			if (object.ReferenceEquals(parameterList[i], text))
			{
				// Every matching position receives the same ORAData object, and error 147 is
				// raised if none matched.
				setORADataInternal(i + 1, orad);
				num = 1;
			}
		}
		if (num == 0)
		{
			DatabaseError.throwSqlException(147, str);
		}
	}

	[LineNumberTable(new byte[]
	{
		208, 33, 244, 107
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void setObject(int i1, object obj, int i2, int i3)
	{
		// Matches the JDBC setObject(index, value, targetSqlType, scale) shape, with both int
		// arguments forwarded as given.
		setObjectInternal(i1, obj, i2, i3);
	}

	[LineNumberTable(new byte[]
	{
		208, 35, 242, 106
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void setObject(int i1, object obj, int i2)
	{
		// The three-argument form supplies 0 as the fourth argument, so it shares the
		// four-argument internal path.
		setObjectInternal(i1, obj, i2, 0);
	}

	[LineNumberTable(new byte[]
	{
		208, 35, 249, 106
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	internal virtual void setObjectInternal(int a, object b, int c)
	{
		setObjectInternal(a, b, c, 0);
	}

	[LineNumberTable(new byte[]
	{
		208, 36, 7, 106
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void setObjectAtName(string str, object obj, int i)
	{
		// Delegates to the four-argument named overload with 0 as the last argument, mirroring the
		// positional setObject.
		setObjectAtName(str, obj, i, 0);
	}

	[LineNumberTable(new byte[]
	{
		208, 36, 22, 104
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void setRefType(int i, oracle.sql.REF @ref)
	{
		// setRefType, setRefTypeInternal and setREF all end in setREFInternal, so they behave
		// identically.
		setREFInternal(i, @ref);
	}

	[LineNumberTable(new byte[]
	{
		208, 36, 27, 104
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	internal virtual void setRefTypeInternal(int a, oracle.sql.REF b)
	{
		setREFInternal(a, b);
	}

	[LineNumberTable(new byte[]
	{
		208, 36, 39, 104
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void setRefTypeAtName(string str, oracle.sql.REF @ref)
	{
		setREFAtName(str, @ref);
	}

	[LineNumberTable(new byte[]
	{
		208, 36, 55, 109
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void setRef(int i, java.sql.Ref r)
	{
		// A null Ref passes through the cast. A Ref whose runtime class is not oracle.sql.REF
		// fails the cast before any binding happens.
		setREFInternal(i, (oracle.sql.REF)r);
	}

	[LineNumberTable(new byte[]
	{
		208, 36, 61, 109
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	internal virtual void setRefInternal(int a, java.sql.Ref b)
	{
		setREFInternal(a, (oracle.sql.REF)b);
	}

	[LineNumberTable(new byte[]
	{
		208, 36, 74, 109
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void setRefAtName(string str, java.sql.Ref r)
	{
		// Named binding goes through setREFAtName after the same cast, so the name lookup rules
		// are whatever that method applies.
		setREFAtName(str, (oracle.sql.REF)r);
	}

	[LineNumberTable(new byte[]
	{
		208, 36, 93, 104
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void setREF(int i, oracle.sql.REF @ref)
	{
		setREFInternal(i, @ref);
	}

	[LineNumberTable(new byte[]
	{
		208, 36, 218, 104
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void setObject(int i, object obj)
	{
		// The single-value setObject passes no type or scale, leaving setObjectInternal to choose
		// from the object itself.
		setObjectInternal(i, obj);
	}

	[LineNumberTable(new byte[]
	{
		208, 37, 28, 104
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void setOracleObject(int i, oracle.sql.Datum d)
	{
		// An oracle.sql.Datum is bound through the same generic object path as any other value.
		setObjectInternal(i, d);
	}

	[LineNumberTable(new byte[]
	{
		208, 37, 34, 104
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	internal virtual void setOracleObjectInternal(int a, oracle.sql.Datum b)
	{
		setObjectInternal(a, b);
	}

	[LineNumberTable(new byte[]
	{
		208, 37, 47, 104
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void setOracleObjectAtName(string str, oracle.sql.Datum d)
	{
		// Relies on the two-argument setObjectAtName for the name lookup.
		setObjectAtName(str, d);
	}

	[LineNumberTable(new byte[]
	{
		208, 37, 74, 143
	})]
	[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void setPlsqlIndexTable(int i1, object obj, int i2, int i3, int i4, int i5)
	{
		// Synchronized on this statement. The last four ints pass through unchanged to
		// setPlsqlIndexTableInternal.
		setPlsqlIndexTableInternal(i1, obj, i2, i3, i4, i5);
	}

	[LineNumberTable(new byte[]
	{
		208, 37, 218, 103, 108, 98, 147, 104, 135, 178,
		226, 58, 232, 73, 99, 139
	})]
	[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void setPlsqlIndexTableAtName(string str, object obj, int i1, int i2, int i3, int i4)
	{
		string text = java.lang.String.instancehelper_intern(str);
		string[] parameterList = sqlObject.getParameterList();
		int num = 0;
		int num2 = java.lang.Math.min(sqlObject.getParameterCount(), parameterList.Length);
		for (int i = 0; i < num2; i++)
		{
			if (object.ReferenceEquals(parameterList[i], text))
			{
				// Every matching position gets the same array and the same four int arguments. An
				// unmatched name raises error 147.
				setPlsqlIndexTableInternal(i + 1, obj, i1, i2, i3, i4);
				num = 1;
			}
		}
		if (num == 0)
		{
			DatabaseError.throwSqlException(147, str);
		}
	}

	[LineNumberTable(new byte[]
	{
		149, 243, 131, 195, 104, 103
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	internal override void endOfResultSet(bool a)
	{
		// num is 1 for true and 0 for false. Results are prepared for reuse only when a is false.
		int num = (a ? 1 : 0);
		if (num == 0)
		{
			prepareForNewResults(false, false);
		}
		// Reset on every call, whatever the value of a.
		rowPrefetchInLastFetch = -1;
	}

	[LineNumberTable(new byte[]
	{
		208, 38, 160, 99, 226, 71, 131, 134, 132, 229,
		60, 230, 82
	})]
	internal virtual void printByteArray(byte[] a)
	{
	}

	[LineNumberTable(new byte[]
	{
		208, 38, 227, 105
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void setCharacterStream(int i1, java.io.Reader r, int i2)
	{
		setCharacterStreamInternal(i1, r, i2);
	}

	[LineNumberTable(new byte[]
	{
		208, 39, 160, 116
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void setDate(int i, java.sql.Date d, java.util.Calendar c)
	{
		// A null date is bound as a null DATE instead of being wrapped. The Calendar is handed to
		// the DATE constructor only when d is not null.
		setDATEInternal(i, (d != null) ? new oracle.sql.DATE(d, c) : null);
	}

	[LineNumberTable(new byte[]
	{
		208, 39, 166, 116
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	internal virtual void setDateInternal(int a, java.sql.Date b, java.util.Calendar c)
	{
		setDATEInternal(a, (b != null) ? new oracle.sql.DATE(b, c) : null);
	}

	[LineNumberTable(new byte[]
	{
		208, 39, 181, 116
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void setTime(int i, java.sql.Time t, java.util.Calendar c)
	{
		// Time values are stored as oracle.sql.DATE too, built with the supplied Calendar, and
		// null is bound as null.
		setDATEInternal(i, (t != null) ? new oracle.sql.DATE(t, c) : null);
	}

	[LineNumberTable(new byte[]
	{
		208, 39, 187, 116
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	internal virtual void setTimeInternal(int a, java.sql.Time b, java.util.Calendar c)
	{
		setDATEInternal(a, (b != null) ? new oracle.sql.DATE(b, c) : null);
	}

	[LineNumberTable(new byte[]
	{
		208, 39, 202, 105
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void setTimestamp(int i, java.sql.Timestamp t, java.util.Calendar c)
	{
		// Timestamps do not become DATE here; the value and the Calendar go to
		// setTimestampInternal.
		setTimestampInternal(i, t, c);
	}

	public virtual void setCheckBindTypes(bool b)
	{
		int num = (b ? 1 : 0);
		// The round trip through num only stores b; checkBindTypes ends up equal to b.
		checkBindTypes = num != 0;
	}

	internal override bool isOracleBatchStyle()
	{
		// Only m_batchStyle value 1 counts as Oracle batch style; any other value returns false.
		return m_batchStyle == 1;
	}

	[LineNumberTable(new byte[]
	{
		208, 40, 128, 136, 172
	})]
	[MethodImpl(MethodImplOptions.NoInlining)]

	[Throws(new string[] { "java.sql.SQLException" })]
	internal sealed override void checkIfJdbcBatchExists()
	{
		// A pending JDBC batch causes error 81 with the message shown, so callers must execute or
		// clear the batch before whatever follows this check.
		if (doesJdbcBatchExist())
		{
			DatabaseError.throwSqlException(81, "batch must be either executed or cleared");
		}
	}

	[LineNumberTable(new byte[]
	{
		208, 40, 183, 230, 74, 255, 16, 69, 110
	})]
	[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public virtual void addBatch()
	{
		// The batch style is recorded before the row is processed, so processCompletedBindRow runs
		// with JDBC style already set.
		setJdbcBatchStyle();
		// The first argument is currentRank + 2, and the flag is true only after at least one
		// earlier row when sqlKind is 1 or 4. For example, the first call passes (2, false); the
		// second passes 3 and true when sqlKind is 1 or 4.
		processCompletedBindRow(currentRank + 2, currentRank > 0 && ((sbyte)sqlKind == 1 || (sbyte)sqlKind == 4));
		// currentRank counts the rows added so far, so each call moves the next row's rank up by
		// one.
		currentRank++;
	}

	[LineNumberTable(new byte[]
	{
		208, 40, 206, 103
	})]
	[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]

	[Throws(new string[] { "java.sql.SQLException" })]
	public override void addBatch(string str)
	{
		// Adding raw SQL text to a prepared statement's batch is not supported here; every call
		// goes straight to error 23.
		DatabaseError.throwSqlException(23);
	}
}
