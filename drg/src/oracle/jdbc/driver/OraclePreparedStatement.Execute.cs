/*
 * Covers part of the prepared statement's work: mapping type codes for DML returning, pushing
 * form-of-use changes into bind accessors, running the statement, batch and define settings, and
 * binding parameters by name. executeUpdate, execute and closeWithKey lock the connection first
 * and then the statement. The two execute methods set executionType before handing off to
 * executeInternal. The by-name setters look up every 1-based position whose name in the parsed
 * SQL's parameter list equals the given name, then call the matching positional setter. If no
 * position matches, they raise error 147.
 */
using IKVM.Attributes;
using java.lang;
using java.math;
using java.sql;
using oracle.sql;
using System.Runtime.CompilerServices;


namespace oracle.jdbc.driver
{
  public abstract partial class OraclePreparedStatement : OracleStatement, PreparedStatement, Statement, Wrapper, AutoCloseable, oracle.jdbc.OracleStatement, oracle.jdbc.@internal.OracleStatement, ScrollRsetStatement, oracle.jdbc.OraclePreparedStatement, oracle.jdbc.@internal.OraclePreparedStatement
  {
    /// <summary>
    /// Maps an external type code to the internal code used for a DML returning parameter. Several
    /// inputs share one output: for example 4, -5 and 8 all give 6, and -3 and -2 give 23. 2004
    /// gives 113. 12 and 70 both give 1. A code not listed goes to the default branch, which calls
    /// DatabaseError.throwSqlException(4); on that path num is never assigned and stays 0.
    /// </summary>
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new string[] {
      "java.sql.SQLException"})]
    internal virtual int getInternalTypeForDmlReturning(int paramInt1)
    {
      int num = 0;
      switch (paramInt1)
      {
        case -104:
          num = 183;
          break;
        case -103:
          num = 182;
          break;
        case -102:
          num = 231;
          break;
        case -101:
          num = 181;
          break;
        case -13:
          num = 114;
          break;
        case -8:
          num = 104;
          break;
        case -7:
        case -6:
        case -5:
        case 2:
        case 3:
        case 4:
        case 5:
        case 6:
        case 7:
        case 8:
          num = 6;
          break;
        case -4:
          // This case takes its value from the TypeBinder_BYTELEN field rather than a literal, so
          // its result follows that field.
          num = TypeBinder_BYTELEN;
          break;
        case -3:
        case -2:
          num = 23;
          break;
        case -1:
          num = 8;
          break;
        case 1:
          num = 96;
          break;
        case 12:
          num = 1;
          break;
        case 70:
          num = 1;
          break;
        case 91:
        case 92:
          num = 12;
          break;
        case 93:
          num = 180;
          break;
        case 100:
          num = 100;
          break;
        case 101:
          num = 101;
          break;
        case 2002:
        case 2003:
        case 2007:
        case 2008:
          num = 109;
          break;
        case 2004:
          num = 113;
          break;
        case 2005:
          num = 112;
          break;
        case 2006:
          num = 111;
          break;
        default:
          DatabaseError.throwSqlException(4);
          break;
      }

      return num;
    }

    /// <summary>
    /// Records a form of use for a 1-based parameter index and copies it into any accessor already
    /// made for that position. Index 3 touches slot 2 of currentRowFormOfUse,
    /// currentRowBindAccessors and returnParamAccessors.
    /// </summary>
    [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
    public virtual void setFormOfUse(int paramInt, short paramShort)
    {
      int num = paramInt - 1;
      // Nothing happens when the value is unchanged, so repeated calls with the same value leave
      // the accessors alone.
      if (currentRowFormOfUse[num] != paramShort)
      {
        currentRowFormOfUse[num] = paramShort;
        Accessor accessor;
        // Either accessor array may be null, and so may any single slot in it. Only the accessors
        // that exist are updated; the stored form of use still changes either way.
        if (currentRowBindAccessors != null)
        {
          accessor = currentRowBindAccessors[num];
          if (accessor != null)
          {
            accessor.setFormOfUse(paramShort);
          }
        }

        // Return-parameter accessors are indexed by the same position as the ordinary bind
        // accessors, so both are kept in step with currentRowFormOfUse.
        if (returnParamAccessors != null)
        {
          accessor = returnParamAccessors[num];
          if (accessor != null)
          {
            accessor.setFormOfUse(paramShort);
          }
        }
      }
    }

    /// <summary>
    /// Forwards to the six-argument constructor with the fixed values 1003 and 1007 as its last two
    /// arguments.
    /// </summary>
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new string[] {
      "java.sql.SQLException"})]
    internal OraclePreparedStatement(PhysicalConnection paramOracleConnection, string paramString, int paramInt1, int paramInt2)
      : this(paramOracleConnection, paramString, paramInt1, paramInt2, 1003, 1007)
    {
    }

    /// <summary>
    /// *** Statement enhanced cache interfaces
    /// 
    /// </summary>
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new string[] {
      "java.sql.SQLException"})]
    public override void closeWithKey(string paramString)
    {
      // Locks the connection before the statement, in the same order as executeUpdate and execute.
      // If one path took the locks in the opposite order, two threads could deadlock.
      lock (connection)
      {
        lock (this)
        {
          closeOrCache(paramString);
        }
      }
    }

    /// <summary>
    ///*******************************************************************
    /// The following methods are differen versions of execute() methods
    /// for executing Updates.
    /// In execueInternal, there is an implicit check that unsupported
    /// operation is handled correctly.
    /// *******************************************************************
    /// </summary>
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new string[] {
      "java.sql.SQLException"})]
    public virtual int executeUpdate()
    {
      lock (connection)
      {
        lock (this)
        {
          // executionType is set before executeInternal runs, so that call sees which entry point
          // started it. The returned int is passed back unchanged.
          executionType = 2;
          return executeInternal();
        }
      }
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new string[] {
      "java.sql.SQLException"})]
    public virtual bool execute()
    {
      lock (connection)
      {
        lock (this)
        {
          // The count from executeInternal is discarded. The result is true only when sqlKind is 0
          // after execution.
          executionType = 3;
          executeInternal();
          return sqlKind == 0;
        }
      }
    }

    [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
    [Throws(new string[] {
      "java.sql.SQLException"})]
    public virtual void setExecuteBatch(int paramInt)
    {
      // Switches the statement to this batching style first, then stores the size through
      // set_execute_batch.
      setOracleBatchStyle();
      set_execute_batch(paramInt);
    }

    public int getExecuteBatch()
    {
      // Reads the batch field without taking the statement lock, unlike setExecuteBatch.
      return batch;
    }

    [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
    [Throws(new string[] {
      "java.sql.SQLException"})]
    public virtual void defineParameterTypeChars(int paramInt1, int paramInt2, int paramInt3)
    {
      // For types 1 and 12 the length is given in characters and is multiplied by the connection's
      // NLS ratio to get bytes. For example, 10 characters with a ratio of 3 gives 30. For every
      // other type the length goes through unchanged.
      int num = connection.getNlsRatio();
      if ((paramInt2 == 1) || (paramInt2 == 12))
      {
        defineParameterTypeBytes(paramInt1, paramInt2, paramInt3 * num);
      }
      else
      {
        defineParameterTypeBytes(paramInt1, paramInt2, paramInt3);
      }
    }

    [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
    [Throws(new string[] {
      "java.sql.SQLException"})]
    public virtual void defineParameterType(int paramInt1, int paramInt2, int paramInt3)
    {
      // Same as defineParameterTypeBytes: the length is taken as a byte count, with no NLS
      // scaling.
      defineParameterTypeBytes(paramInt1, paramInt2, paramInt3);
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new string[] {
      "java.sql.SQLException"})]
    public virtual ResultSetMetaData getMetaData()
    {
      // Metadata comes from the current result set. If there is none, the result is null.
      java.sql.ResultSet resultSet = getResultSet();
      return (resultSet != null) ? resultSet.getMetaData() : null;
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new string[] {
      "java.sql.SQLException"})]
    public virtual void setNull(int paramInt1, int paramInt2, string paramString)
    {
      // Passes the type name through to setNullInternal, which the by-name variant below also
      // uses.
      setNullInternal(paramInt1, paramInt2, paramString);
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new string[] {
      "java.sql.SQLException"})]
    public virtual void setNullAtName(string str1, int paramInt, string str2)
    {
      // The name is interned and then compared by value with each entry. The scan stops at the
      // smaller of the declared parameter count and the list length, so extra entries in the list
      // are never bound.
      string text = String.instancehelper_intern(str1);
      string[] parameterList = sqlObject.getParameterList();
      int num = 0;
      int num2 = Math.min(sqlObject.getParameterCount(), parameterList.Length);
      for (int i = 0; i < num2; i++)
      {
        // A name can appear more than once. Every match is bound, not just the first: for the list
        // A, B, A and the name A, positions 1 and 3 are both set.
        if (parameterList[i] == text)
        {
          setNullInternal(i + 1, paramInt, str2);
          num = 1;
        }
      }

      // The error reports the name exactly as the caller gave it.
      if (num == 0)
      {
        DatabaseError.throwSqlException(147, str1);
      }
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new string[] {
      "java.sql.SQLException"})]
    public virtual void setNullAtName(string str, int paramInt)
    {
      string text = String.instancehelper_intern(str);
      string[] parameterList = sqlObject.getParameterList();
      int num = 0;
      int num2 = Math.min(sqlObject.getParameterCount(), parameterList.Length);
      for (int i = 0; i < num2; i++)
      {
        if (parameterList[i] == text)
        {
          // Unlike the overload above, this one goes through the public setNull rather than
          // setNullInternal.
          setNull(i + 1, paramInt);
          num = 1;
        }
      }

      if (num == 0)
      {
        DatabaseError.throwSqlException(147, str);
      }
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new string[] {
      "java.sql.SQLException"})]
    public virtual void setBooleanAtName(string str, bool paramBoolean)
    {
      // The bool is turned into 0 or 1 and back again before binding, so the value passed to
      // setBoolean equals the argument.
      int paramInt = paramBoolean ? 1 : 0;
      string string2 = String.instancehelper_intern(str);
      string[] parameterList = sqlObject.getParameterList();
      int num = 0;
      int num2 = Math.min(sqlObject.getParameterCount(), parameterList.Length);
      for (int i = 0; i < num2; i++)
      {
        if (parameterList[i] == string2)
        {
          setBoolean(i + 1, paramInt != 0);
          num = 1;
        }
      }

      if (num == 0)
      {
        DatabaseError.throwSqlException(147, str);
      }
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new string[] {
      "java.sql.SQLException"})]
    public virtual void setByteAtName(string str, byte paramByte)
    {
      // The byte is reinterpreted as signed and then cast back to byte, so setByte gets the same
      // bit pattern the caller passed.
      int num = (sbyte)paramByte;
      string text = String.instancehelper_intern(str);
      string[] parameterList = sqlObject.getParameterList();
      int num2 = 0;
      int num3 = Math.min(sqlObject.getParameterCount(), parameterList.Length);
      for (int i = 0; i < num3; i++)
      {
        if (parameterList[i] == text)
        {
          setByte(i + 1, (byte)num);
          num2 = 1;
        }
      }

      if (num2 == 0)
      {
        DatabaseError.throwSqlException(147, str);
      }
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new string[] {
      "java.sql.SQLException"})]
    public virtual void setShortAtName(string str, short paramShort)
    {
      // The short is widened to int and narrowed back, so its value does not change before
      // setShort.
      int num = (int)paramShort;
      string text = String.instancehelper_intern(str);
      string[] parameterList = sqlObject.getParameterList();
      int num2 = 0;
      int num3 = Math.min(sqlObject.getParameterCount(), parameterList.Length);
      for (int i = 0; i < num3; i++)
      {
        if (parameterList[i] == text)
        {
          setShort(i + 1, (short)num);
          num2 = 1;
        }
      }

      if (num2 == 0)
      {
        DatabaseError.throwSqlException(147, str);
      }
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new string[] {
      "java.sql.SQLException"})]
    public virtual void setIntAtName(string str, int paramInt)
    {
      string text = String.instancehelper_intern(str);
      string[] parameterList = sqlObject.getParameterList();
      int num = 0;
      int num2 = Math.min(sqlObject.getParameterCount(), parameterList.Length);
      for (int i = 0; i < num2; i++)
      {
        if (parameterList[i] == text)
        {
          // Each match binds the same int, through setInt at that 1-based position.
          setInt(i + 1, paramInt);
          num = 1;
        }
      }

      if (num == 0)
      {
        DatabaseError.throwSqlException(147, str);
      }
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new string[] {
      "java.sql.SQLException"})]
    public virtual void setLongAtName(string str, long paramLong)
    {
      string text = String.instancehelper_intern(str);
      string[] parameterList = sqlObject.getParameterList();
      int num = 0;
      int num2 = Math.min(sqlObject.getParameterCount(), parameterList.Length);
      for (int i = 0; i < num2; i++)
      {
        if (parameterList[i] == text)
        {
          // Each matching position goes through setLong, with the same lookup and error rules as
          // the other by-name setters.
          setLong(i + 1, paramLong);
          num = 1;
        }
      }

      if (num == 0)
      {
        DatabaseError.throwSqlException(147, str);
      }
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new string[] {
      "java.sql.SQLException"})]
    public virtual void setBinaryFloatAtName(string str, float paramFloat)
    {
      string text = String.instancehelper_intern(str);
      string[] parameterList = sqlObject.getParameterList();
      int num = 0;
      int num2 = Math.min(sqlObject.getParameterCount(), parameterList.Length);
      for (int i = 0; i < num2; i++)
      {
        if (parameterList[i] == text)
        {
          // This overload takes a plain float and binds it through setBinaryFloat, not setFloat.
          setBinaryFloat(i + 1, paramFloat);
          num = 1;
        }
      }

      if (num == 0)
      {
        DatabaseError.throwSqlException(147, str);
      }
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new string[] {
      "java.sql.SQLException"})]
    public virtual void setBinaryFloatAtName(string str, BINARY_FLOAT paramBINARY_FLOAT)
    {
      string text = String.instancehelper_intern(str);
      string[] parameterList = sqlObject.getParameterList();
      int num = 0;
      int num2 = Math.min(sqlObject.getParameterCount(), parameterList.Length);
      for (int i = 0; i < num2; i++)
      {
        if (parameterList[i] == text)
        {
          // This overload passes the BINARY_FLOAT object straight to the positional setBinaryFloat
          // overload.
          setBinaryFloat(i + 1, paramBINARY_FLOAT);
          num = 1;
        }
      }

      if (num == 0)
      {
        DatabaseError.throwSqlException(147, str);
      }
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new string[] {
      "java.sql.SQLException"})]
    public virtual void setBinaryDoubleAtName(string str, double paramDouble)
    {
      string text = String.instancehelper_intern(str);
      string[] parameterList = sqlObject.getParameterList();
      int num = 0;
      int num2 = Math.min(sqlObject.getParameterCount(), parameterList.Length);
      for (int i = 0; i < num2; i++)
      {
        if (parameterList[i] == text)
        {
          // A plain double is bound through setBinaryDouble here, whereas setDoubleAtName uses
          // setDouble.
          setBinaryDouble(i + 1, paramDouble);
          num = 1;
        }
      }

      if (num == 0)
      {
        DatabaseError.throwSqlException(147, str);
      }
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new string[] {
      "java.sql.SQLException"})]
    public virtual void setFloatAtName(string str, float paramFloat)
    {
      string text = String.instancehelper_intern(str);
      string[] parameterList = sqlObject.getParameterList();
      int num = 0;
      int num2 = Math.min(sqlObject.getParameterCount(), parameterList.Length);
      for (int i = 0; i < num2; i++)
      {
        if (parameterList[i] == text)
        {
          // Goes through setFloat, not setBinaryFloat, so it takes the same path as a positional
          // setFloat call.
          setFloat(i + 1, paramFloat);
          num = 1;
        }
      }

      if (num == 0)
      {
        DatabaseError.throwSqlException(147, str);
      }
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new string[] {
      "java.sql.SQLException"})]
    public virtual void setBinaryDoubleAtName(string str, BINARY_DOUBLE paramBINARY_DOUBLE)
    {
      string text = String.instancehelper_intern(str);
      string[] parameterList = sqlObject.getParameterList();
      int num = 0;
      int num2 = Math.min(sqlObject.getParameterCount(), parameterList.Length);
      for (int i = 0; i < num2; i++)
      {
        if (parameterList[i] == text)
        {
          // The BINARY_DOUBLE object is passed unchanged to the positional overload for each
          // match.
          setBinaryDouble(i + 1, paramBINARY_DOUBLE);
          num = 1;
        }
      }

      if (num == 0)
      {
        DatabaseError.throwSqlException(147, str);
      }
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new string[] {
      "java.sql.SQLException"})]
    public virtual void setDoubleAtName(string str, double paramDouble)
    {
      string text = String.instancehelper_intern(str);
      string[] parameterList = sqlObject.getParameterList();
      int num = 0;
      int num2 = Math.min(sqlObject.getParameterCount(), parameterList.Length);
      for (int i = 0; i < num2; i++)
      {
        if (parameterList[i] == text)
        {
          // Each matching position goes through setDouble.
          setDouble(i + 1, paramDouble);
          num = 1;
        }
      }

      if (num == 0)
      {
        DatabaseError.throwSqlException(147, str);
      }
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new string[] {
      "java.sql.SQLException"})]
    public virtual void setBigDecimalAtName(string str, BigDecimal paramBigDecimal)
    {
      string text = String.instancehelper_intern(str);
      string[] parameterList = sqlObject.getParameterList();
      int num = 0;
      int num2 = Math.min(sqlObject.getParameterCount(), parameterList.Length);
      for (int i = 0; i < num2; i++)
      {
        if (parameterList[i] == text)
        {
          // The same BigDecimal reference is passed to setBigDecimal for every matching position.
          // A null argument is passed on to setBigDecimal as is.
          setBigDecimal(i + 1, paramBigDecimal);
          num = 1;
        }
      }

      if (num == 0)
      {
        // Like the other by-name setters, this one raises error 147 only after the whole scan
        // finds no match.
        DatabaseError.throwSqlException(147, str);
      }
    }
  }
}
