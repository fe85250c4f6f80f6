/*
 * Binds BLOB, date, time, timestamp, interval and ASCII-stream parameters of a prepared statement
 * into per-row, per-position storage. Each setter converts the 1-based parameter index to a
 * 0-based slot, records a binder in currentRowBinders, stores the value in the row currentRank of
 * a lazily allocated two-dimensional table and resets currentRowCharLens for that slot. The tables
 * parameterDatum, parameterStream, parameterDate, parameterTime and parameterTimestamp are sized
 * numberOfBindRowsAllocated by numberOfBindPositions the first time any setter needs them.
 * parameterDatum holds byte forms for raw bytes, intervals and the Oracle timestamp types, so
 * those setters share one table. Oversized BLOB and ASCII values are turned into temporary CLOBs
 * or stream binds instead of inline values.
 */
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;
using oracle.sql;
using java.io;
using java.sql;

namespace oracle.jdbc.driver
{
  public abstract partial class OraclePreparedStatement : OracleStatement
  {
    [Throws(new string[] {
        "java.sql.SQLException"})]
    internal virtual void basicBindBytes(int a, byte[] b)
    {
      // No range check is made here, so callers must pass a valid 1-based index; a = 1 writes slot
      // 0.
      var num = a - 1;
      // sqlKind 1 or 4 selects the PL/SQL raw binder; every other kind uses the plain raw binder.
      var binder = sqlKind != 1 && sqlKind != 4 ? theRawBinder : thePlsqlRawBinder;
      currentRowBinders[num] = binder;
      // The byte table is allocated once and shared with the interval and TIMESTAMP setters, so
      // whichever setter runs first creates it for all of them.
      if (parameterDatum == null)
      {
        var individualDimensionSizes = new int[2];
        var num2 = numberOfBindRowsAllocated;
        individualDimensionSizes[0] = num2;
        num2 = numberOfBindPositions;
        individualDimensionSizes[1] = num2;
        parameterDatum = (byte[][][])ByteCodeHelper.multianewarray(typeof(byte[][][]).TypeHandle, individualDimensionSizes);
      }
      // The caller's array is stored as given, not copied, so changing it before execution changes
      // the bound value.
      parameterDatum[currentRank][num] = b;
      currentRowCharLens[num] = 0;
    }

    [Throws(new string[] {
        "java.sql.SQLException"})]
    internal virtual void bindBytesAsStream(int a, byte[] b)
    {
      // The copy keeps later edits to the caller's array from reaching the stream that is bound.
      var length = b.Length;
      var array = new byte[length];
      java.lang.System.arraycopy(b, 0, array, 0, length);
      basicBindBinaryStream(a, (InputStream)new ByteArrayInputStream(array), length);
    }

    [Throws(new string[] { "java.sql.SQLException" })]
    internal virtual void basicBindBinaryStream(int a, InputStream b, int c)
    {
      // Like basicBindBytes, this does no range check on the index.
      var num = a - 1;
      currentRowBinders[num] = theLongRawStreamBinder;
      if (parameterStream == null)
      {
        var individualDimensionSizes = new int[2];
        var num2 = numberOfBindRowsAllocated;
        individualDimensionSizes[0] = num2;
        num2 = numberOfBindPositions;
        individualDimensionSizes[1] = num2;
        // parameterStream is shared with basicBindAsciiStream; both fill the same table, each with
        // a different conversion code.
        parameterStream = (InputStream[][])ByteCodeHelper.multianewarray(typeof(InputStream[][]).TypeHandle, individualDimensionSizes);
      }
      var array = parameterStream[currentRank];
      var num3 = num;
      var conversion = connection.conversion;
      var inStream = b;
      // The raw stream is wrapped by the connection's conversion with code 6 and the declared
      // length c, and the wrapped stream is what gets stored.
      array[num3] = conversion.ConvertStream(inStream, 6, c);
      currentRowCharLens[num] = 0;
    }

    [Throws(new string[] { "java.sql.SQLException" })]
    [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
    public virtual void setBytes(int i, byte[] barr)
    {
      // Synchronized on the instance, so concurrent setters on the same statement run one at a
      // time.
      setBytesInternal(i, barr);
    }

    [Throws(new string[] { "java.sql.SQLException" })]
    public virtual void setBytesForBlob(int i, byte[] barr)
    {
      // A null array and an empty array both bind SQL NULL with type 2004, the JDBC BLOB type
      // code.
      if (barr == null)
      {
        setNull(i, 2004);
      }
      else
      {
        var num = barr.Length;
        if (num == 0)
          setNull(i, 2004);
        else if (sqlKind == 1 || sqlKind == 4)
        {
          // The size limit depends on statement kind: sqlKind 1 or 4 compares against
          // maxRawBytesPlsql, others against maxRawBytesSql. For example, if maxRawBytesSql were
          // 2000, a 3000-byte array in a plain SQL statement would take the
          // setBytesForBlobCritical path.
          if (num <= maxRawBytesPlsql)
            setBytes(i, barr);
          else
            setBytesForBlobCritical(i, barr);
        }
        else if (num <= maxRawBytesSql)
          setBytes(i, barr);
        else
          setBytesForBlobCritical(i, barr);
      }
    }

    [Throws(new string[] { "java.sql.SQLException" })]
    internal virtual void setInternalBytesInternal(int a, byte[] b, int c)
    {
      // Every call raises error 23; nothing is bound.
      DatabaseError.throwSqlException(23);
    }

    [Throws(new string[] { "java.sql.SQLException" })]
    internal virtual void setDateInternal(int a, Date b)
    {
      var index = a - 1;
      // Valid indexes run from 1 to numberOfBindPositions; with 3 positions, a = 0 gives index -1
      // and a = 4 exceeds the count, and both raise error 3.
      if (index < 0 || a > numberOfBindPositions)
        DatabaseError.throwSqlException(3);
      // A null date only switches the binder; no table is allocated and the earlier value in the
      // slot is left in place.
      if (b == null)
        currentRowBinders[index] = theDateNullBinder;
      else
      {
        currentRowBinders[index] = theDateBinder;
        if (parameterDate == null)
        {
          var individualDimensionSizes = new int[2];
          var num = numberOfBindRowsAllocated;
          individualDimensionSizes[0] = num;
          num = numberOfBindPositions;
          individualDimensionSizes[1] = num;
          parameterDate = (Date[][])ByteCodeHelper.multianewarray(typeof(Date[][]).TypeHandle, individualDimensionSizes);
        }
        parameterDate[currentRank][index] = b;
      }
      // The char length is reset for both the null and non-null cases.
      currentRowCharLens[index] = 0;
    }

    [Throws(new string[] { "java.sql.SQLException" })]
    [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
    public virtual void setDate(int i, Date d)
    {
      setDateInternal(i, d);
    }

    [Throws(new string[] { "java.sql.SQLException" })]
    internal virtual void setTimeInternal(int a, Time b)
    {
      var index = a - 1;
      if (index < 0 || a > numberOfBindPositions)
        DatabaseError.throwSqlException(3);
      // A null Time uses theDateNullBinder, the same null binder as setDateInternal.
      if (b == null)
        currentRowBinders[index] = theDateNullBinder;
      else
      {
        currentRowBinders[index] = theTimeBinder;
        if (parameterTime == null)
        {
          var individualDimensionSizes = new int[2];
          var num = numberOfBindRowsAllocated;
          individualDimensionSizes[0] = num;
          num = numberOfBindPositions;
          individualDimensionSizes[1] = num;
          parameterTime = (Time[][])ByteCodeHelper.multianewarray(typeof(Time[][]).TypeHandle, individualDimensionSizes);
        }
        parameterTime[currentRank][index] = b;
      }
      currentRowCharLens[index] = 0;
    }

    [Throws(new string[] { "java.sql.SQLException" })]
    [MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
    public virtual void setTime(int i, Time t)
    {
      setTimeInternal(i, t);
    }

    [Throws(new string[] { "java.sql.SQLException" })]
    internal virtual void setTimestampInternal(int a, Timestamp b)
    {
      // With v8Compatible set, the timestamp is converted to a DATE and bound through
      // setDATEInternal, so parameterTimestamp is never touched and this method does no range
      // check of its own.
      if (connection.v8Compatible)
      {
        if (b == null)
        {
          setDATEInternal(a, null);
        }
        else
        {
          var date = new DATE(b);
          setDATEInternal(a, date);
        }
      }
      else
      {
        var index = a - 1;
        if (index < 0 || a > numberOfBindPositions)
          DatabaseError.throwSqlException(3);
        // The null binder here is the same one setTIMESTAMPInternal uses for a null TIMESTAMP.
        if (b == null)
          currentRowBinders[index] = theTimestampNullBinder;
        else
        {
          currentRowBinders[index] = theTimestampBinder;
          if (parameterTimestamp == null)
          {
            var individualDimensionSizes = new int[2];
            var num = numberOfBindRowsAllocated;
            individualDimensionSizes[0] = num;
            num = numberOfBindPositions;
            individualDimensionSizes[1] = num;
            parameterTimestamp = (Timestamp[][])ByteCodeHelper.multianewarray(typeof(Timestamp[][]).TypeHandle, individualDimensionSizes);
          }
          parameterTimestamp[currentRank][index] = b;
        }
        currentRowCharLens[index] = 0;
      }
    }

    [Throws(new string[] { "java.sql.SQLException" })]
    [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
    public virtual void setTimestamp(int i, Timestamp t)
    {
      setTimestampInternal(i, t);
    }

    [Throws(new string[] { "java.sql.SQLException" })]
    internal virtual void setINTERVALYMInternal(int a, INTERVALYM b)
    {
      var index = a - 1;
      if (index < 0 || a > numberOfBindPositions)
        DatabaseError.throwSqlException(3);
      if (b == null)
        currentRowBinders[index] = theIntervalYMNullBinder;
      else
      {
        currentRowBinders[index] = theIntervalYMBinder;
        if (parameterDatum == null)
        {
          var individualDimensionSizes = new int[2];
          var num = numberOfBindRowsAllocated;
          individualDimensionSizes[0] = num;
          num = numberOfBindPositions;
          individualDimensionSizes[1] = num;
          parameterDatum = (byte[][][])ByteCodeHelper.multianewarray(typeof(byte[][][]).TypeHandle, individualDimensionSizes);
        }
        // The interval is stored as its byte form from getBytes, taken at bind time.
        parameterDatum[currentRank][index] = b.getBytes();
      }
      currentRowCharLens[index] = 0;
    }

    [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
    [Throws(new string[] { "java.sql.SQLException" })]
    public virtual void setINTERVALYM(int i, INTERVALYM intervalym)
    {
      setINTERVALYMInternal(i, intervalym);
    }

    [Throws(new string[] { "java.sql.SQLException" })]
    internal virtual void setINTERVALDSInternal(int a, INTERVALDS b)
    {
      var index = a - 1;
      if (index < 0 || a > numberOfBindPositions)
        DatabaseError.throwSqlException(3);
      if (b == null)
        currentRowBinders[index] = theIntervalDSNullBinder;
      else
      {
        currentRowBinders[index] = theIntervalDSBinder;
        if (parameterDatum == null)
        {
          var individualDimensionSizes = new int[2];
          var num = numberOfBindRowsAllocated;
          individualDimensionSizes[0] = num;
          num = numberOfBindPositions;
          individualDimensionSizes[1] = num;
          parameterDatum = (byte[][][])ByteCodeHelper.multianewarray(typeof(byte[][][]).TypeHandle, individualDimensionSizes);
        }
        parameterDatum[currentRank][index] = b.getBytes();
      }
      currentRowCharLens[index] = 0;
    }

    [Throws(new string[] { "java.sql.SQLException" })]
    [MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
    public virtual void setINTERVALDS(int i, INTERVALDS intervalds)
    {
      setINTERVALDSInternal(i, intervalds);
    }

    [Throws(new string[] { "java.sql.SQLException" })]
    internal virtual void setTIMESTAMPInternal(int a, TIMESTAMP b)
    {
      var index = a - 1;
      if (index < 0 || a > numberOfBindPositions)
        DatabaseError.throwSqlException(3);
      if (b == null)
        currentRowBinders[index] = theTimestampNullBinder;
      else
      {
        // A non-null TIMESTAMP gets theOracleTimestampBinder, unlike setTimestampInternal, which
        // uses theTimestampBinder for a java.sql.Timestamp.
        currentRowBinders[index] = theOracleTimestampBinder;
        if (parameterDatum == null)
        {
          var individualDimensionSizes = new int[2];
          var num = numberOfBindRowsAllocated;
          individualDimensionSizes[0] = num;
          num = numberOfBindPositions;
          individualDimensionSizes[1] = num;
          parameterDatum = (byte[][][])ByteCodeHelper.multianewarray(typeof(byte[][][]).TypeHandle, individualDimensionSizes);
        }
        parameterDatum[currentRank][index] = b.getBytes();
      }
      currentRowCharLens[index] = 0;
    }

    [Throws(new string[] { "java.sql.SQLException" })]
    [MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
    public virtual void setTIMESTAMP(int i, TIMESTAMP timestamp)
    {
      setTIMESTAMPInternal(i, timestamp);
    }

    [Throws(new string[] { "java.sql.SQLException" })]
    internal virtual void setTIMESTAMPTZInternal(int a, TIMESTAMPTZ b)
    {
      var index = a - 1;
      if (index < 0 || a > numberOfBindPositions)
        DatabaseError.throwSqlException(3);
      if (b == null)
        currentRowBinders[index] = theTSTZNullBinder;
      else
      {
        currentRowBinders[index] = theTSTZBinder;
        if (parameterDatum == null)
        {
          var individualDimensionSizes = new int[2];
          var num = numberOfBindRowsAllocated;
          individualDimensionSizes[0] = num;
          num = numberOfBindPositions;
          individualDimensionSizes[1] = num;
          parameterDatum = (byte[][][])ByteCodeHelper.multianewarray(typeof(byte[][][]).TypeHandle, individualDimensionSizes);
        }
        parameterDatum[currentRank][index] = b.getBytes();
      }
      currentRowCharLens[index] = 0;
    }

    [Throws(new string[] { "java.sql.SQLException" })]
    [MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
    public virtual void setTIMESTAMPTZ(int i, TIMESTAMPTZ timestamptz)
    {
      setTIMESTAMPTZInternal(i, timestamptz);
    }

    [Throws(new string[] { "java.sql.SQLException" })]
    internal virtual void setTIMESTAMPLTZInternal(int a, TIMESTAMPLTZ b)
    {
      // The session time zone is checked before the index and before the null test, so error 105
      // is raised even when binding a null value.
      if (connection.getSessionTimeZone() == null)
        DatabaseError.throwSqlException(105);
      var index = a - 1;
      if (index < 0 || a > numberOfBindPositions)
        DatabaseError.throwSqlException(3);
      if (b == null)
        currentRowBinders[index] = theTSLTZNullBinder;
      else
      {
        currentRowBinders[index] = theTSLTZBinder;
        if (parameterDatum == null)
        {
          var individualDimensionSizes = new int[2];
          var num = numberOfBindRowsAllocated;
          individualDimensionSizes[0] = num;
          num = numberOfBindPositions;
          individualDimensionSizes[1] = num;
          parameterDatum = (byte[][][])ByteCodeHelper.multianewarray(typeof(byte[][][]).TypeHandle, individualDimensionSizes);
        }
        // As with the other Oracle types, the stored value is the byte form from getBytes.
        parameterDatum[currentRank][index] = b.getBytes();
      }
      currentRowCharLens[index] = 0;
    }

    [Throws(new string[] { "java.sql.SQLException" })]
    [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
    public virtual void setTIMESTAMPLTZ(int i, TIMESTAMPLTZ timestampltz)
    {
      setTIMESTAMPLTZInternal(i, timestampltz);
    }

    [Throws(new string[] { "java.sql.SQLException" })]
    internal virtual void setAsciiStreamInternal(int a, InputStream b, int c)
    {
      var index = a - 1;
      if (index < 0 || a > numberOfBindPositions)
        DatabaseError.throwSqlException(3);
      // set_execute_batch(1) runs before the null test, so it takes effect even when a null stream
      // is bound.
      set_execute_batch(1);
      if (b == null)
        basicBindNullString(a);
      else if (userRsetType != 1 && c > maxVcsCharsSql)
        DatabaseError.throwSqlException(169);
      else if (currentRowFormOfUse[index] == 1)
      {
        // Form of use 1 uses the maxVcsChars limits and the other form uses the maxVcsNChars
        // limits, each split again by sqlKind 1 or 4 versus other kinds.
        if (sqlKind == 1 || sqlKind == 4)
        {
          if (c <= maxVcsCharsPlsql)
            setAsciiStreamContentsForStringInternal(a, b, c);
          else
            setAsciiStreamContentsForClobCritical(a, b, c);
        }
        else if (c <= maxVcsCharsSql)
          setAsciiStreamContentsForStringInternal(a, b, c);
        else
          basicBindAsciiStream(a, b, c);
      }
      else if (sqlKind == 1 || sqlKind == 4)
      {
        if (c <= maxVcsNCharsPlsql)
          setAsciiStreamContentsForStringInternal(a, b, c);
        else
          setAsciiStreamContentsForClobCritical(a, b, c);
      }
      else if (c <= maxVcsNCharsSql)
        setAsciiStreamContentsForStringInternal(a, b, c);
      else
        setAsciiStreamContentsForClobCritical(a, b, c);
    }

    [Throws(new string[] { "java.sql.SQLException" })]
    internal virtual void setAsciiStreamContentsForStringInternal(
      int a,
      InputStream b,
      int c)
    {
      // The buffer is sized to the declared length c, so c must not be negative.
      var numArray = new byte[c];
      var length = 0;
      try
      {
        // Only one read call is made, and whatever count it returns is used; with c = 10 and a
        // read that returns 4, four characters are bound.
        length = b.read(numArray, 0, c);
        // End of stream counts as zero bytes read, which binds SQL NULL below.
        if (length == -1)
          length = 0;
      }
      catch (IOException ex)
      {
        DatabaseError.throwSqlException(ex);
      }
      if (length == 0)
        basicBindNullString(a);
      else
      {
        // The char buffer has the length actually read, and the string is built from the whole buffer.
        var chArray = new char[length];
        DBConversion.asciiBytesToJavaChars(numArray, length, chArray);
        basicBindString(a, java.lang.String.newhelper(chArray));
      }
    }

    [Throws(new string[] { "java.sql.SQLException" })]
    internal virtual void setAsciiStreamContentsForClobCritical(int a, InputStream b, int c)
    {
      // The connection is locked before the statement, so the temporary CLOB is created and bound
      // without other threads using either object in between.
      lock (connection)
      {
        lock (this)
        {
          // The temporary CLOB takes the form of use of the target slot, so the CLOB matches the
          // parameter's character form.
          CLOB fromDatabase = CLOB.createTemporary(connection, true, 12, currentRowFormOfUse[a - 1]);
          OracleClobWriter oracleClobWriter = (OracleClobWriter)fromDatabase.setCharacterStream(1L);
          // Reads and writes move at most one LOB buffer at a time; both arrays are sized to it so
          // a full chunk converts in one call.
          int num1 = fromDatabase.getBufferSize();
          byte[] buf = new byte[num1];
          char[] buf1 = new char[num1];
          var num2 = c;
          try
          {
            // The first loop reads full chunks while at least a buffer's worth remains. With c =
            // 2500 and a 1024 buffer, two reads of 1024 leave 452 for the second loop.
            while (num2 >= num1)
            {
              var num3 = b.read(buf, 0, num1);
              // A -1 from read ends copying early, so a stream shorter than c yields a shorter
              // CLOB without error.
              if (num3 == -1)
                break;
              DBConversion.asciiBytesToJavaChars(buf, num3, buf1);
              oracleClobWriter.write(buf1, 0, num3);
              // The remainder drops by what was actually read, so a short read just means more
              // passes; once the remainder falls below the buffer size the second loop takes over.
              num2 -= num3;
            }
            // The second loop asks only for the remaining bytes, so no more than c bytes are ever
            // read.
            while (num2 > 0 && num2 < num1)
            {
              var num3 = b.read(buf, 0, num2);
              if (num3 == -1)
                break;
              DBConversion.asciiBytesToJavaChars(buf, num3, buf1);
              oracleClobWriter.write(buf1, 0, num3);
              num2 -= num3;
            }
            // Flushing pushes any buffered characters into the CLOB before it is bound.
            oracleClobWriter.flush();
          }
          catch (IOException ex)
          {
            DatabaseError.throwSqlException(ex);
          }
          // The CLOB is registered with addToTempLobsToFree before being bound as the parameter
          // through setCLOBInternal.
          addToTempLobsToFree(fromDatabase);
          setCLOBInternal(a, fromDatabase);
        }
      }
    }

    [Throws(new string[] { "java.sql.SQLException" })]
    internal virtual void basicBindAsciiStream(int a, InputStream b, int c)
    {
      // Long ASCII stream binds are allowed only when userRsetType is 1; any other value raises
      // error 169.
      if (userRsetType != 1)
        DatabaseError.throwSqlException(169);
      var num = a - 1;
      currentRowBinders[num] = theLongStreamBinder;
      if (parameterStream == null)
      {
        var individualDimensionSizes = new int[2];
        var num2 = numberOfBindRowsAllocated;
        individualDimensionSizes[0] = num2;
        num2 = numberOfBindPositions;
        individualDimensionSizes[1] = num2;
        parameterStream = (InputStream[][])ByteCodeHelper.multianewarray(typeof(InputStream[][]).TypeHandle, individualDimensionSizes);
      }
      var array = parameterStream[currentRank];
      var num3 = num;
      var conversion = connection.conversion;
      var inStream = b;
      // The stream is wrapped with conversion code 5 and length c, compared with code 6 in
      // basicBindBinaryStream, and stored in the shared stream table.
      array[num3] = conversion.ConvertStream(inStream, 5, c);
      currentRowCharLens[num] = 0;
    }
  }
}
