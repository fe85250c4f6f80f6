/*
 * Gives column-name access to a cached row set by turning each name into a column index with
 * getColumnIndex and handing the call to the matching index-based overload, so the name-based
 * getters and updaters add no reading or writing logic of their own. The rest of the file holds
 * row set settings and helpers. They cover key columns checked against the metadata's column
 * count, a page size bounded by maxRows, and a sync provider that also supplies the reader and
 * writer. They also cover copies that drop listeners and match columns or drop the rows, and
 * commit and rollback, which go through the connection returned by getConnectionInternal.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using java.io;
using java.lang;
using java.math;
using java.sql;
using java.util;
using javax.sql.rowset;
using javax.sql.rowset.spi;
using Array = java.sql.Array;
using Date = java.sql.Date;

namespace oracle.jdbc.rowset;

public partial class OracleCachedRowSet : OracleRowSet, ResultSet, CachedRowSet, Serializable.__Interface, Cloneable.__Interface
{
    /// <summary>
    /// Of the name-based overloads here, this getObject is one of two methods marked Synchronized,
    /// so it holds the instance lock while it resolves the name and reads the value.
    /// </summary>
    [LineNumberTable(5343)]
    [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual object getObject(string str)
    {
        // The name lookup runs before the read, so any exception from getColumnIndex propagates
        // and the index-based getObject is never reached.
        return getObject(getColumnIndex(str));
    }

    [LineNumberTable(5363)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual bool getBoolean(string str)
    {
        return getBoolean(getColumnIndex(str));
    }

    [LineNumberTable(5383)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual byte getByte(string str)
    {
        return getByte(getColumnIndex(str));
    }

    [LineNumberTable(5403)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual short getShort(string str)
    {
        return getShort(getColumnIndex(str));
    }

    [LineNumberTable(5423)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual int getInt(string str)
    {
        return getInt(getColumnIndex(str));
    }

    [LineNumberTable(5443)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual long getLong(string str)
    {
        return getLong(getColumnIndex(str));
    }

    [LineNumberTable(5463)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual float getFloat(string str)
    {
        return getFloat(getColumnIndex(str));
    }

    [LineNumberTable(5483)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual double getDouble(string str)
    {
        return getDouble(getColumnIndex(str));
    }

    /// <summary>
    /// The int is passed unchanged as the second argument of the index-based getBigDecimal; in the
    /// JDBC ResultSet contract it is the scale for this older overload.
    /// </summary>
    [LineNumberTable(5504)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual BigDecimal getBigDecimal(string str, int i)
    {
        return getBigDecimal(getColumnIndex(str), i);
    }

    [LineNumberTable(5524)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual byte[] getBytes(string str)
    {
        return getBytes(getColumnIndex(str));
    }

    [LineNumberTable(5544)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual Date getDate(string str)
    {
        return getDate(getColumnIndex(str));
    }

    [LineNumberTable(5564)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual Time getTime(string str)
    {
        return getTime(getColumnIndex(str));
    }

    [LineNumberTable(5584)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual Timestamp getTimestamp(string str)
    {
        return getTimestamp(getColumnIndex(str));
    }

    /// <summary>
    /// The Calendar is forwarded as is, so any time zone handling happens in the index-based
    /// getTime.
    /// </summary>
    [LineNumberTable(5611)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual Time getTime(string str, Calendar c)
    {
        return getTime(getColumnIndex(str), c);
    }

    /// <summary>
    /// The Calendar is forwarded untouched; this overload does nothing beyond the name lookup.
    /// </summary>
    [LineNumberTable(5639)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual Date getDate(string str, Calendar c)
    {
        return getDate(getColumnIndex(str), c);
    }

    [LineNumberTable(5659)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual InputStream getAsciiStream(string str)
    {
        return getAsciiStream(getColumnIndex(str));
    }

    [LineNumberTable(5679)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual InputStream getUnicodeStream(string str)
    {
        return getUnicodeStream(getColumnIndex(str));
    }

    [LineNumberTable(5699)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual string getString(string str)
    {
        return getString(getColumnIndex(str));
    }

    [LineNumberTable(5719)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual InputStream getBinaryStream(string str)
    {
        return getBinaryStream(getColumnIndex(str));
    }

    [LineNumberTable(5739)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual Reader getCharacterStream(string str)
    {
        return getCharacterStream(getColumnIndex(str));
    }

    [LineNumberTable(5759)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual BigDecimal getBigDecimal(string str)
    {
        return getBigDecimal(getColumnIndex(str));
    }

    [LineNumberTable(5786)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual Timestamp getTimestamp(string str, Calendar c)
    {
        return getTimestamp(getColumnIndex(str), c);
    }

    /// <summary>
    /// The Map is forwarded untouched; in JDBC it is the type map used to build custom objects from
    /// SQL types.
    /// </summary>
    [LineNumberTable(5813)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual object getObject(string str, Map m)
    {
        return getObject(getColumnIndex(str), m);
    }

    [LineNumberTable(5833)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual Ref getRef(string str)
    {
        return getRef(getColumnIndex(str));
    }

    [LineNumberTable(5853)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual Blob getBlob(string str)
    {
        return getBlob(getColumnIndex(str));
    }

    [LineNumberTable(5873)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual Clob getClob(string str)
    {
        return getClob(getColumnIndex(str));
    }

    [LineNumberTable(5893)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual Array getArray(string str)
    {
        return getArray(getColumnIndex(str));
    }

    /// <summary>
    /// The Reader and the length are handed on unchanged; this method does not check either one.
    /// </summary>
    [LineNumberTable(new byte[] { 183, 63, 111 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void updateCharacterStream(string str, Reader r, int i)
    {
        updateCharacterStream(getColumnIndex(str), r, i);
    }

    [LineNumberTable(new byte[] { 183, 90, 110 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void updateTimestamp(string str, Timestamp t)
    {
        updateTimestamp(getColumnIndex(str), t);
    }

    /// <summary>
    /// The stream and its length go on unchanged to the index-based updateBinaryStream.
    /// </summary>
    [LineNumberTable(new byte[] { 183, 117, 111 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void updateBinaryStream(string str, InputStream @is, int i)
    {
        updateBinaryStream(getColumnIndex(str), @is, i);
    }

    /// <summary>
    /// The column is resolved by name first, so an unknown name fails before the index-based
    /// updateNull is called.
    /// </summary>
    [LineNumberTable(new byte[] { 185, 73, 109 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void updateNull(string str)
    {
        updateNull(getColumnIndex(str));
    }

    [LineNumberTable(new byte[] { 185, 100, 111 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void updateAsciiStream(string str, InputStream @is, int i)
    {
        updateAsciiStream(getColumnIndex(str), @is, i);
    }

    [LineNumberTable(new byte[] { 153, 20, 163, 110 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void updateBoolean(string str, bool b)
    {
        // The bool is turned into 0 or 1 and back again, so the value passed on is always the same
        // as the input: true becomes 1, and 1 != 0 gives true.
        int j = (b ? 1 : 0);
        updateBoolean(getColumnIndex(str), j != 0);
    }

    [LineNumberTable(new byte[] { 153, 14, 68, 110 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void updateByte(string str, byte b)
    {
        // The byte is widened to int and narrowed back, so the value is unchanged; for example,
        // 200 becomes 200 as an int and 200 again as a byte.
        int i = b;
        updateByte(getColumnIndex(str), (byte)i);
    }

    [LineNumberTable(new byte[] { 153, 9, 99, 110 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void updateShort(string str, short s)
    {
        // The short is widened to int and cast back, which leaves it as it was; for example, -5
        // stays -5 through both steps.
        int i = s;
        updateShort(getColumnIndex(str), (short)i);
    }

    [LineNumberTable(new byte[] { 185, 184, 110 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void updateInt(string str, int i)
    {
        updateInt(getColumnIndex(str), i);
    }

    [LineNumberTable(new byte[] { 185, 205, 110 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void updateLong(string str, long l)
    {
        updateLong(getColumnIndex(str), l);
    }

    [LineNumberTable(new byte[] { 185, 226, 111 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void updateFloat(string str, float f)
    {
        updateFloat(getColumnIndex(str), f);
    }

    [LineNumberTable(new byte[] { 185, 247, 111 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void updateDouble(string str, double d)
    {
        updateDouble(getColumnIndex(str), d);
    }

    [LineNumberTable(new byte[] { 186, 12, 110 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void updateBigDecimal(string str, BigDecimal bd)
    {
        updateBigDecimal(getColumnIndex(str), bd);
    }

    /// <summary>
    /// str1 is the column name that gets resolved, and str2 is the new value passed to the
    /// index-based updateString.
    /// </summary>
    [LineNumberTable(new byte[] { 186, 33, 110 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void updateString(string str1, string str2)
    {
        updateString(getColumnIndex(str1), str2);
    }

    [LineNumberTable(new byte[] { 186, 54, 110 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void updateBytes(string str, byte[] barr)
    {
        updateBytes(getColumnIndex(str), barr);
    }

    [LineNumberTable(new byte[] { 186, 81, 110 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void updateDate(string str, Date d)
    {
        updateDate(getColumnIndex(str), d);
    }

    [LineNumberTable(new byte[] { 186, 108, 110 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void updateTime(string str, Time t)
    {
        updateTime(getColumnIndex(str), t);
    }

    [LineNumberTable(new byte[] { 186, 136, 110 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void updateObject(string str, object obj)
    {
        updateObject(getColumnIndex(str), obj);
    }

    /// <summary>
    /// The extra int is forwarded as is; in the JDBC updateObject contract it is the scale or
    /// length.
    /// </summary>
    [LineNumberTable(new byte[] { 186, 163, 111 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void updateObject(string str, object obj, int i)
    {
        updateObject(getColumnIndex(str), obj, i);
    }

    [LineNumberTable(6986)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual java.net.URL getURL(string str)
    {
        return getURL(getColumnIndex(str));
    }

    [LineNumberTable(new byte[] { 187, 0, 110 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void updateRef(string str, Ref r)
    {
        updateRef(getColumnIndex(str), r);
    }

    [LineNumberTable(new byte[] { 187, 40, 110 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void updateBlob(string str, Blob b)
    {
        updateBlob(getColumnIndex(str), b);
    }

    [LineNumberTable(new byte[] { 187, 80, 110 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void updateClob(string str, Clob c)
    {
        updateClob(getColumnIndex(str), c);
    }

    [LineNumberTable(new byte[] { 187, 120, 110 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void updateArray(string str, Array a)
    {
        updateArray(getColumnIndex(str), a);
    }

    /// <summary>
    /// The method returns the keyColumns array itself rather than a copy, so a caller that changes
    /// its elements changes the row set's key columns.
    /// </summary>
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual int[] getKeyColumns()
    {
        return keyColumns;
    }

    [LineNumberTable(new byte[]
    {
        187, 164, 130, 136, 108, 136, 208, 99, 140, 134,
        140, 191, 13, 235, 57, 230, 73
    })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void setKeyColumns(int[] iarr)
    {
        // num holds the column count and is the upper bound for every key index. It stays 0 when
        // there is no metadata, so then only an empty array gets through the loop below.
        int num = 0;
        if (rowsetMetaData != null)
        {
            num = rowsetMetaData.getColumnCount();
            // With metadata present, a null array or more keys than columns is rejected. For
            // example, with 3 columns, {1, 2, 3, 1} fails here because its length of 4 is greater
            // than 3.
            if (iarr == null || iarr.Length > num)
            {
                var message = "Invalid number of key columns";
                throw new SQLException(message);
            }
        }

        int num2 = iarr.Length;
        // The values go into a new array, so later changes to the caller's array do not reach
        // keyColumns.
        keyColumns = new int[num2];
        for (int i = 0; i < num2; i++)
        {
            // Indexes are 1-based and must fall in 1..num. With 3 columns, {1, 3} is accepted,
            // while {0} or {4} throws. Repeated indexes such as {2, 2} are not checked and are
            // accepted.
            if (iarr[i] <= 0 || iarr[i] > num)
            {
                string message2 = new StringBuffer().append("Invalid column index: ").append(iarr[i]).toString();
                throw new SQLException(message2);
            }

            keyColumns[i] = iarr[i];
        }
    }

    /// <summary>
    /// Returns the value last stored by setPageSize.
    /// </summary>
    public virtual int getPageSize()
    {
        return pageSize;
    }

    [LineNumberTable(new byte[] { 187, 213, 182, 176, 103 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void setPageSize(int i)
    {
        // Zero is a valid page size. The upper bound applies only when maxRows is positive. With
        // maxRows 100, a size of 150 is rejected and 100 is accepted. With maxRows 0, any
        // non-negative size is accepted.
        if (i < 0 || (maxRows > 0 && i > maxRows))
        {
            var message = "Invalid page size specified";
            throw new SQLException(message);
        }

        pageSize = i;
    }

    [Throws(new[] { "java.sql.SQLException" })]
    public virtual SyncProvider getSyncProvider()
    {
        return syncProvider;
    }

    [LineNumberTable(new byte[] { 187, 252, 108, 113, 113 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void setSyncProvider(string str)
    {
        // The provider is looked up by name through SyncFactory. If that lookup throws, the
        // assignment does not happen and syncProvider, reader and writer keep their old values.
        syncProvider = SyncFactory.getInstance(str);
        // reader and writer are taken from the new provider right away, so all three fields refer
        // to the same provider once the method returns.
        reader = syncProvider.getRowSetReader();
        writer = syncProvider.getRowSetWriter();
    }

    [Throws(new[] { "java.sql.SQLException" })]
    public override string getTableName()
    {
        // Returns the name last given to setTableName, or whatever tableName held before that.
        return tableName;
    }

    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void setTableName(string str)
    {
        tableName = str;
    }

    [LineNumberTable(new byte[]
    {
        188, 61, 204, 166, 203, 108, 215, 2, 193
    })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual CachedRowSet createCopyNoConstraints()
    {
        // The copy is made by createCopy and then reset with initializeProperties. Its listener
        // list is replaced with an empty Vector, so the copy notifies none of the listeners
        // registered on this row set.
        OracleCachedRowSet oracleCachedRowSet = (OracleCachedRowSet)createCopy();
        oracleCachedRowSet.initializeProperties();
        oracleCachedRowSet.listener = new Vector();
        try
        {
            // Both the index-based and the name-based match columns are cleared on the copy, using
            // the copy's own getters, so this row set is left untouched.
            oracleCachedRowSet.unsetMatchColumn(oracleCachedRowSet.getMatchColumnIndexes());
            oracleCachedRowSet.unsetMatchColumn(oracleCachedRowSet.getMatchColumnNames());
        }
        catch (SQLException)
        {
        }

        // Any SQLException from clearing the match columns is ignored, so the copy is returned
        // even if the match columns could not be unset.
        return oracleCachedRowSet;
    }

    [LineNumberTable(new byte[] { 188, 104, 172, 103, 103, 135 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual CachedRowSet createCopySchema()
    {
        // The copy keeps what createCopy carried over except the data. rows becomes null, rowCount
        // becomes 0 and currentPage becomes 0, which leaves only the schema.
        OracleCachedRowSet oracleCachedRowSet = (OracleCachedRowSet)createCopy();
        oracleCachedRowSet.rows = null;
        oracleCachedRowSet.rowCount = 0;
        oracleCachedRowSet.currentPage = 0;
        return oracleCachedRowSet;
    }

    [LineNumberTable(7430)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual bool columnUpdated(string str)
    {
        // The name is resolved first, and the index-based columnUpdated gives the answer.
        return columnUpdated(getColumnIndex(str));
    }

    [LineNumberTable(new byte[] { 188, 177, 103, 102 })]
    [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void execute(Connection c)
    {
        // The connection is stored in the connection field before execute() runs, and it stays
        // there afterwards. Because the method is Synchronized, the store and the execution both
        // happen under the instance lock.
        connection = c;
        execute();
    }

    [LineNumberTable(new byte[] { 188, 202, 107 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void commit()
    {
        // The commit goes to whatever connection getConnectionInternal returns; this method keeps
        // no transaction state of its own.
        getConnectionInternal().commit();
    }

    [LineNumberTable(new byte[] { 188, 219, 107 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void rollback()
    {
        // Rolls back the current transaction on the connection from getConnectionInternal, with no
        // change to the auto-commit setting.
        getConnectionInternal().rollback();
    }

    [LineNumberTable(new byte[]
    {
        188, 242, 103, 167, 103, 171, 74, 98, 98
    })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void rollback(Savepoint s)
    {
        // The connection is fetched once and kept in a local, so the setting, the rollback and the
        // restore below all work on the same connection.
        Connection connectionInternal = getConnectionInternal();
        // The current auto-commit mode is saved first so that the finally block can put it back.
        bool autoCommit = connectionInternal.getAutoCommit();
        try
        {
            // Auto-commit is switched off before rolling back to the savepoint.
            connectionInternal.setAutoCommit(false);
            connectionInternal.rollback(s);
        }
        finally
        {
            // The finally block restores the saved mode even when the rollback throws. For
            // example, a connection that started with auto-commit true is false during the
            // rollback and true again afterwards.
            connectionInternal.setAutoCommit(autoCommit);
        }
    }

    /// <summary>
    /// The connection is cast to OracleConnection, so the call fails if getConnectionInternal
    /// returns any other kind of connection. Unlike rollback(Savepoint), it does not touch the
    /// auto-commit setting.
    /// </summary>
    [LineNumberTable(new byte[] { 189, 18, 113 })]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new[] { "java.sql.SQLException" })]
    public virtual void oracleRollback(OracleSavepoint os)
    {
        ((OracleConnection)getConnectionInternal()).oracleRollback(os);
    }
}
