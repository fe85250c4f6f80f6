/*
 * Adds XML import and export to the Oracle cached row set: readXml and writeXml pass this row set
 * and a character stream to a reader or writer object that only the public constructor creates.
 * The byte-stream overloads wrap their stream in a character reader or writer and forward to the
 * character versions, and the ResultSet overloads call populate before writing. Both helper
 * objects are NonSerialized and are assigned nowhere else in the class, so an instance built by
 * the serialization constructor reaches the SQLException branches instead. The rest of the class
 * is explicit JDBC interface members that each throw AbstractMethodError, plus a Dispose that
 * forwards to close.
 */
namespace oracle.jdbc.rowset
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.Serialization;
    using System.Security.Permissions;
    
    /// <summary>
    /// Serializable opts the type into runtime serialization, and the two NonSerialized fields
    /// below are left out of it. The protected (SerializationInfo, StreamingContext) constructor at
    /// the end chains to the base constructor of the same shape and sets neither field.
    /// </summary>
    [Serializable]
    public class OracleWebRowSet : oracle.jdbc.rowset.OracleCachedRowSet, 
        java.sql.ResultSet, java.sql.Wrapper, java.lang.AutoCloseable, 
        javax.sql.RowSet, javax.sql.rowset.Joinable, javax.sql.rowset.CachedRowSet, 
        javax.sql.rowset.WebRowSet
    {
        
        /// <summary>
        /// Receives readXml calls. It is private and assigned only in the public constructor.
        /// Because it is NonSerialized and the serialization constructor leaves it alone, it is
        /// null on a deserialized instance.
        /// </summary>
        [NonSerialized()]
        private oracle.jdbc.rowset.OracleWebRowSetXmlReader xmlReader;
        
        /// <summary>
        /// Receives writeXml calls, with the same lifetime rule as xmlReader: set once by the
        /// public constructor and null after deserialization.
        /// </summary>
        [NonSerialized()]
        private oracle.jdbc.rowset.OracleWebRowSetXmlWriter xmlWriter;

        /// <summary>
        /// Character-stream export that every other writeXml overload ends in. It passes this
        /// instance and w to the writer object, which decides the XML layout. This method neither
        /// flushes nor closes w, so the caller keeps ownership of it.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public virtual void writeXml(java.io.Writer w)
        {
            // The field is null only when the public constructor did not run, as on a deserialized
            // instance. Checking it first turns that case into a SQLException with a message
            // instead of a NullReferenceException from the call.
            if ((xmlWriter != null))
            {
                xmlWriter.writeXML(this, w);
            }
            else
            {
                System.String S_0 = "Invalid writer";
                // Built from the message string alone, so no SQL state, error code or cause is
                // attached for the caller to inspect.
                throw new java.sql.SQLException(S_0);
            }
        }

        /// <summary>
        /// Character-stream import that the InputStream overload also ends in. It passes this
        /// instance and r to the reader object and, like writeXml, adds no close of r, so the
        /// caller still owns the reader.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public virtual void readXml(java.io.Reader r)
        {
            // Same null rule as the writer: only a row set that went through the public
            // constructor has a reader. Otherwise the call fails with SQLException before r is
            // touched.
            if ((xmlReader != null))
            {
                xmlReader.readXML(this, r);
            }
            else
            {
                System.String S_0 = "Invalid reader";
                throw new java.sql.SQLException(S_0);
            }
        }

        /// <summary>
        /// Two-step export: populate(rs) runs first, then the character writeXml, so the output
        /// describes this row set after rs was handed to populate. If populate throws, nothing is
        /// written. If the writer field is null, populate has already run before the SQLException
        /// is thrown.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public virtual void writeXml(java.sql.ResultSet rs, java.io.Writer w)
        {
            populate(rs);
            writeXml(w);
        }

        /// <summary>
        /// Public constructor and the only place the XML helpers are created. Both Impl objects are
        /// built after base() returns, so the base constructor never sees them set. Each instance
        /// gets its own reader and writer, not shared ones.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public OracleWebRowSet()
            : 
                base()
        {
            xmlReader = new oracle.jdbc.rowset.OracleWebRowSetXmlReaderImpl();
            xmlWriter = new oracle.jdbc.rowset.OracleWebRowSetXmlWriterImpl();
            // Called last, after base() has finished. Whatever read-only setting the base
            // constructor left is replaced by this call before the instance is handed out.
            setReadOnly(false);
        }

        /// <summary>
        /// Byte-stream import: is_Renamed is wrapped in an InputStreamReader created without a
        /// charset, so bytes are decoded with the platform default charset. To control the
        /// encoding, pass a Reader to the other overload. The wrapper is not closed here.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public virtual void readXml(java.io.InputStream is_Renamed)
        {
            readXml(new java.io.InputStreamReader(is_Renamed));
        }

        /// <summary>
        /// Byte-stream export: os is wrapped in an OutputStreamWriter created without a charset, so
        /// characters are encoded with the platform default charset. This method neither flushes
        /// nor closes that wrapper, so what reaches os depends on what the writer object does with
        /// it.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public virtual void writeXml(java.io.OutputStream os)
        {
            writeXml(new java.io.OutputStreamWriter(os));
        }

        /// <summary>
        /// Combines the two paths above. os gets a default-charset OutputStreamWriter, and the
        /// ResultSet overload then populates from rs before writing into that wrapper.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public virtual void writeXml(java.sql.ResultSet rs, 
            java.io.OutputStream os)
        {
            writeXml(rs, new java.io.OutputStreamWriter(os));
        }

        /// <summary>
        /// First of the explicit javax.sql.RowSet members. Being explicit, each is callable only
        /// through a reference typed as that interface, not through an OracleWebRowSet variable.
        /// Each throws AbstractMethodError whose message names this class and the member, and none
        /// reads its arguments.
        /// </summary>
        void javax.sql.RowSet.setNull(string parameterName, int sqlType)
        {
            // Both setNull forms fail the same way whatever sqlType is passed. The three-argument
            // form below also never reads typeName.
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setNull(Ljava.lang.String;I)V");
        }

        void javax.sql.RowSet.setNull(string parameterName, 
            int sqlType, string typeName)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setNull(Ljava.lang.String;ILjava.lang.String;)V");
        }

        /// <summary>
        /// The name-based primitive setters from setBoolean through setDouble follow one rule: the
        /// value is discarded and the call throws, so a named parameter can never be bound through
        /// them.
        /// </summary>
        void javax.sql.RowSet.setBoolean(string parameterName, bool value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setBoolean(Ljava.lang.String;Z)V");
        }

        void javax.sql.RowSet.setByte(string parameterName, byte value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setByte(Ljava.lang.String;B)V");
        }

        void javax.sql.RowSet.setShort(string parameterName, short value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setShort(Ljava.lang.String;S)V");
        }

        void javax.sql.RowSet.setInt(string parameterName, int value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setInt(Ljava.lang.String;I)V");
        }

        void javax.sql.RowSet.setLong(string parameterName, long value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setLong(Ljava.lang.String;J)V");
        }

        void javax.sql.RowSet.setFloat(string parameterName, float value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setFloat(Ljava.lang.String;F)V");
        }

        void javax.sql.RowSet.setDouble(string parameterName, double value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setDouble(Ljava.lang.String;D)V");
        }

        /// <summary>
        /// setBigDecimal and setString throw for every input, including a null value, because the
        /// body runs no check before the throw.
        /// </summary>
        void javax.sql.RowSet.setBigDecimal(string parameterName, 
            java.math.BigDecimal value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setBigDecimal(Ljava.lang.String;Ljava.math.BigDecimal;)V");
        }

        void javax.sql.RowSet.setString(string parameterName, string value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setString(Ljava.lang.String;Ljava.lang.String;)V");
        }

        void javax.sql.RowSet.setBytes(string parameterName, byte[] value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setBytes(Ljava.lang.String;[B)V");
        }

        /// <summary>
        /// The name-based setTimestamp without a calendar throws like the primitive setters. The
        /// calendar form further down does too.
        /// </summary>
        void javax.sql.RowSet.setTimestamp(string parameterName, 
            java.sql.Timestamp value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setTimestamp(Ljava.lang.String;Ljava.sql.Timestamp;)V");
        }

        /// <summary>
        /// The three name-based stream setters that take an int length throw before the stream is
        /// read. The stream is neither consumed nor closed, and length is not range-checked.
        /// </summary>
        void javax.sql.RowSet.setAsciiStream(string parameterName, 
            java.io.InputStream stream, int length)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setAsciiStream(Ljava.lang.String;Ljava.io.InputStream;I)V");
        }

        void javax.sql.RowSet.setBinaryStream(string parameterName, 
            java.io.InputStream stream, int length)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setBinaryStream(Ljava.lang.String;Ljava.io.InputStream;I)V");
        }

        void javax.sql.RowSet.setCharacterStream(string parameterName, 
            java.io.Reader reader, int length)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setCharacterStream(Ljava.lang.String;Ljava.io.Reader;I)V");
        }

        /// <summary>
        /// Stream setters without a length come in both index-based and name-based forms here. The
        /// parameterIndex forms throw just like the name-based ones, so a position-bound stream is
        /// not accepted through these members either.
        /// </summary>
        void javax.sql.RowSet.setAsciiStream(int parameterIndex, java.io.InputStream stream)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setAsciiStream(ILjava.io.InputStream;)V");
        }

        void javax.sql.RowSet.setAsciiStream(string parameterName, 
            java.io.InputStream stream)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setAsciiStream(Ljava.lang.String;Ljava.io.InputStream;)V");
        }

        void javax.sql.RowSet.setBinaryStream(int parameterIndex, 
            java.io.InputStream stream)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setBinaryStream(ILjava.io.InputStream;)V");
        }

        void javax.sql.RowSet.setBinaryStream(string parameterName, 
            java.io.InputStream stream)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setBinaryStream(Ljava.lang.String;Ljava.io.InputStream;)V");
        }

        void javax.sql.RowSet.setCharacterStream(int parameterIndex, java.io.Reader reader)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setCharacterStream(ILjava.io.Reader;)V");
        }

        void javax.sql.RowSet.setCharacterStream(string parameterName, 
            java.io.Reader reader)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setCharacterStream(Ljava.lang.String;Ljava.io.Reader;)V");
        }

        /// <summary>
        /// setNCharacterStream by index without a length throws. Its long-length forms and
        /// name-based forms appear further down and behave the same.
        /// </summary>
        void javax.sql.RowSet.setNCharacterStream(int parameterIndex, 
            java.io.Reader reader)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setNCharacterStream(ILjava.io.Reader;)V");
        }

        /// <summary>
        /// All three name-based setObject forms throw whatever value, targetSqlType and scale are
        /// passed, so no conversion to the target SQL type is attempted.
        /// </summary>
        void javax.sql.RowSet.setObject(string parameterName, 
            object value, int targetSqlType, int scale)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setObject(Ljava.lang.String;Ljava.lang.Object;II)V");
        }

        void javax.sql.RowSet.setObject(string parameterName, 
            object value, int targetSqlType)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setObject(Ljava.lang.String;Ljava.lang.Object;I)V");
        }

        void javax.sql.RowSet.setObject(string parameterName, object value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setObject(Ljava.lang.String;Ljava.lang.Object;)V");
        }

        /// <summary>
        /// Every setBlob form here throws, whether it takes an index or a name, a stream with or
        /// without a long length, or a java.sql.Blob. The stream argument is left unread.
        /// </summary>
        void javax.sql.RowSet.setBlob(int parameterIndex, java.io.InputStream stream, 
            long length)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setBlob(ILjava.io.InputStream;J)V");
        }

        void javax.sql.RowSet.setBlob(int parameterIndex, java.io.InputStream stream)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setBlob(ILjava.io.InputStream;)V");
        }

        void javax.sql.RowSet.setBlob(string parameterName, java.io.InputStream stream, 
            long length)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setBlob(Ljava.lang.String;Ljava.io.InputStream;J)V");
        }

        void javax.sql.RowSet.setBlob(string parameterName, java.sql.Blob value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setBlob(Ljava.lang.String;Ljava.sql.Blob;)V");
        }

        void javax.sql.RowSet.setBlob(string parameterName, java.io.InputStream stream)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setBlob(Ljava.lang.String;Ljava.io.InputStream;)V");
        }

        /// <summary>
        /// The setClob forms mirror setBlob: index or name, Reader with or without length, or a
        /// java.sql.Clob, all ending in AbstractMethodError without reading the reader.
        /// </summary>
        void javax.sql.RowSet.setClob(int parameterIndex, java.io.Reader reader, long length)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setClob(ILjava.io.Reader;J)V");
        }

        void javax.sql.RowSet.setClob(int parameterIndex, java.io.Reader reader)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setClob(ILjava.io.Reader;)V");
        }

        void javax.sql.RowSet.setClob(string parameterName, 
            java.io.Reader reader, long length)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setClob(Ljava.lang.String;Ljava.io.Reader;J)V");
        }

        void javax.sql.RowSet.setClob(string parameterName, java.sql.Clob value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setClob(Ljava.lang.String;Ljava.sql.Clob;)V");
        }

        void javax.sql.RowSet.setClob(string parameterName, java.io.Reader reader)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setClob(Ljava.lang.String;Ljava.io.Reader;)V");
        }

        /// <summary>
        /// Name-based date and time setters throw. The calendar overloads never consult the
        /// calendar, so no time-zone adjustment takes place.
        /// </summary>
        void javax.sql.RowSet.setDate(string parameterName, java.sql.Date value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setDate(Ljava.lang.String;Ljava.sql.Date;)V");
        }

        void javax.sql.RowSet.setDate(string parameterName, 
            java.sql.Date value, java.util.Calendar calendar)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setDate(Ljava.lang.String;Ljava.sql.Date;Ljava.util.Calendar;)V");
        }

        void javax.sql.RowSet.setTime(string parameterName, java.sql.Time value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setTime(Ljava.lang.String;Ljava.sql.Time;)V");
        }

        void javax.sql.RowSet.setTime(string parameterName,
             java.sql.Time value, java.util.Calendar calendar)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setTime(Ljava.lang.String;Ljava.sql.Time;Ljava.util.Calendar;)V");
        }

        void javax.sql.RowSet.setTimestamp(string parameterName, 
            java.sql.Timestamp value, java.util.Calendar calendar)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setTimestamp(Ljava.lang.String;Ljava.sql.Timestamp;Ljava.util.Calendar;)V");
        }

        /// <summary>
        /// SQLXML, RowId and NString setters exist in both index and name forms, and all of them
        /// throw before inspecting the value.
        /// </summary>
        void javax.sql.RowSet.setSQLXML(int parameterIndex, java.sql.SQLXML value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setSQLXML(ILjava.sql.SQLXML;)V");
        }

        void javax.sql.RowSet.setSQLXML(string parameterName, java.sql.SQLXML value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setSQLXML(Ljava.lang.String;Ljava.sql.SQLXML;)V");
        }

        void javax.sql.RowSet.setRowId(int parameterIndex, java.sql.RowId value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setRowId(ILjava.sql.RowId;)V");
        }

        void javax.sql.RowSet.setRowId(string parameterName, java.sql.RowId value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setRowId(Ljava.lang.String;Ljava.sql.RowId;)V");
        }

        void javax.sql.RowSet.setNString(int parameterIndex, string value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setNString(ILjava.lang.String;)V");
        }

        void javax.sql.RowSet.setNString(string parameterName, 
            string value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setNString(Ljava.lang.String;Ljava.lang.String;)V");
        }

        /// <summary>
        /// The long-length setNCharacterStream forms throw as well. A negative or oversized length
        /// is never examined because nothing runs before the throw.
        /// </summary>
        void javax.sql.RowSet.setNCharacterStream(int parameterIndex, 
            java.io.Reader reader, long length)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setNCharacterStream(ILjava.io.Reader;J)V");
        }

        void javax.sql.RowSet.setNCharacterStream(string parameterName, 
            java.io.Reader reader, long length)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setNCharacterStream(Ljava.lang.String;Ljava.io.Reader;J)V");
        }

        void javax.sql.RowSet.setNCharacterStream(string parameterName, 
            java.io.Reader reader)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setNCharacterStream(Ljava.lang.String;Ljava.io.Reader;)V");
        }

        /// <summary>
        /// All six setNClob forms throw: by name or by index, with an NClob, or with a Reader with
        /// or without a long length.
        /// </summary>
        void javax.sql.RowSet.setNClob(string parameterName, java.sql.NClob value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setNClob(Ljava.lang.String;Ljava.sql.NClob;)V");
        }

        void javax.sql.RowSet.setNClob(string parameterName, java.io.Reader reader, long length)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setNClob(Ljava.lang.String;Ljava.io.Reader;J)V");
        }

        void javax.sql.RowSet.setNClob(string parameterName, java.io.Reader reader)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setNClob(Ljava.lang.String;Ljava.io.Reader;)V");
        }

        void javax.sql.RowSet.setNClob(int parameterIndex, java.io.Reader reader, long length)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setNClob(ILjava.io.Reader;J)V");
        }

        void javax.sql.RowSet.setNClob(int parameterIndex, java.sql.NClob value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setNClob(ILjava.sql.NClob;)V");
        }

        void javax.sql.RowSet.setNClob(int parameterIndex, java.io.Reader reader)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setNClob(ILjava.io.Reader;)V");
        }

        /// <summary>
        /// Last RowSet member. Only the index-based setURL is declared here, and it throws for any
        /// URL, including null.
        /// </summary>
        void javax.sql.RowSet.setURL(int parameterIndex, java.net.URL value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.setURL(ILjava.net.URL;)V");
        }

        /// <summary>
        /// Start of the explicit java.sql.ResultSet members. They are reachable only through a
        /// ResultSet-typed reference and each throws AbstractMethodError. Reading a row id by index
        /// or by label fails instead of returning null.
        /// </summary>
        java.sql.RowId java.sql.ResultSet.getRowId(int columnIndex)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.getRowId(I)Ljava.sql.RowId;");
        }

        java.sql.RowId java.sql.ResultSet.getRowId(string columnLabel)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.getRowId(Ljava.lang.String;)Ljava.sql.RowId;");
        }

        /// <summary>
        /// Updating a row id by index or label throws, so rows cannot be changed through a RowId
        /// value on this interface.
        /// </summary>
        void java.sql.ResultSet.updateRowId(int columnIndex, java.sql.RowId value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateRowId(ILjava.sql.RowId;)V");
        }

        void java.sql.ResultSet.updateRowId(string columnLabel, java.sql.RowId value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateRowId(Ljava.lang.String;Ljava.sql.RowId;)V");
        }

        /// <summary>
        /// Throws rather than returning a holdability constant, so code that asks for holdability
        /// through ResultSet gets an error, not an int.
        /// </summary>
        int java.sql.ResultSet.getHoldability()
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.getHoldability()I");
        }

        /// <summary>
        /// Even this state query throws. A caller holding only a ResultSet reference cannot use it
        /// to learn whether the row set is closed, and must catch the error rather than branch on a
        /// bool.
        /// </summary>
        bool java.sql.ResultSet.isClosed()
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.isClosed()Z");
        }

        /// <summary>
        /// Both updateNString forms throw, so national-character string updates are rejected
        /// whatever the column or value.
        /// </summary>
        void java.sql.ResultSet.updateNString(int columnIndex, string value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateNString(ILjava.lang.String;)V");
        }

        void java.sql.ResultSet.updateNString(string columnLabel, string value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateNString(Ljava.lang.String;Ljava.lang.String;)V");
        }

        /// <summary>
        /// updateNClob with an NClob throws for index and label alike. The Reader-based forms
        /// further down do the same.
        /// </summary>
        void java.sql.ResultSet.updateNClob(int columnIndex, java.sql.NClob value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateNClob(ILjava.sql.NClob;)V");
        }

        void java.sql.ResultSet.updateNClob(string columnLabel, java.sql.NClob value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateNClob(Ljava.lang.String;Ljava.sql.NClob;)V");
        }

        /// <summary>
        /// getNClob, getSQLXML, getNString and getNCharacterStream throw for every column, by index
        /// or label, instead of returning a value or null.
        /// </summary>
        java.sql.NClob java.sql.ResultSet.getNClob(int columnIndex)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.getNClob(I)Ljava.sql.NClob;");
        }

        java.sql.NClob java.sql.ResultSet.getNClob(string columnLabel)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.getNClob(Ljava.lang.String;)Ljava.sql.NClob;");
        }

        java.sql.SQLXML java.sql.ResultSet.getSQLXML(int columnIndex)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.getSQLXML(I)Ljava.sql.SQLXML;");
        }

        java.sql.SQLXML java.sql.ResultSet.getSQLXML(string columnLabel)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.getSQLXML(Ljava.lang.String;)Ljava.sql.SQLXML;");
        }

        /// <summary>
        /// updateSQLXML throws for both index and label, so an SQLXML value never reaches the row
        /// data through these members.
        /// </summary>
        void java.sql.ResultSet.updateSQLXML(int columnIndex, java.sql.SQLXML value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateSQLXML(ILjava.sql.SQLXML;)V");
        }

        void java.sql.ResultSet.updateSQLXML(string columnLabel, java.sql.SQLXML value)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateSQLXML(Ljava.lang.String;Ljava.sql.SQLXML;)V");
        }

        string java.sql.ResultSet.getNString(int columnIndex)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.getNString(I)Ljava.lang.String;");
        }

        string java.sql.ResultSet.getNString(string columnLabel)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.getNString(Ljava.lang.String;)Ljava.lang.String;");
        }

        java.io.Reader java.sql.ResultSet.getNCharacterStream(int columnIndex)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.getNCharacterStream(I)Ljava.io.Reader;");
        }

        java.io.Reader java.sql.ResultSet.getNCharacterStream(string columnLabel)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.getNCharacterStream(Ljava.lang.String;)Ljava.io.Reader;");
        }

        /// <summary>
        /// The long-length update overloads from here on throw before reading the Reader or
        /// InputStream. The source is left unconsumed and the length is never validated.
        /// </summary>
        void java.sql.ResultSet.updateNCharacterStream(int columnIndex, 
            java.io.Reader reader, long length)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateNCharacterStream(ILjava.io.Reader;J)V");
        }

        void java.sql.ResultSet.updateNCharacterStream(string columnLabel, 
            java.io.Reader reader, long length)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateNCharacterStream(Ljava.lang.String;Ljava.io.Reader;J)V");
        }

        void java.sql.ResultSet.updateAsciiStream(int columnIndex, 
            java.io.InputStream stream, long length)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateAsciiStream(ILjava.io.InputStream;J)V");
        }

        void java.sql.ResultSet.updateBinaryStream(int columnIndex, 
            java.io.InputStream stream, long length)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateBinaryStream(ILjava.io.InputStream;J)V");
        }

        void java.sql.ResultSet.updateCharacterStream(int columnIndex, 
            java.io.Reader reader, long length)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateCharacterStream(ILjava.io.Reader;J)V");
        }

        void java.sql.ResultSet.updateAsciiStream(string columnLabel, 
            java.io.InputStream stream, long length)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateAsciiStream(Ljava.lang.String;Ljava.io.InputStream;J)V");
        }

        void java.sql.ResultSet.updateBinaryStream(string columnLabel, 
            java.io.InputStream stream, long length)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateBinaryStream(Ljava.lang.String;Ljava.io.InputStream;J)V");
        }

        void java.sql.ResultSet.updateCharacterStream(string columnLabel, 
            java.io.Reader reader, long length)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateCharacterStream(Ljava.lang.String;Ljava.io.Reader;J)V");
        }

        /// <summary>
        /// updateBlob and updateClob with a long length throw for both index and label, as do the
        /// long-length updateNClob forms after them.
        /// </summary>
        void java.sql.ResultSet.updateBlob(int columnIndex, java.io.InputStream stream, 
            long length)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateBlob(ILjava.io.InputStream;J)V");
        }

        void java.sql.ResultSet.updateBlob(string columnLabel, 
            java.io.InputStream stream, long length)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateBlob(Ljava.lang.String;Ljava.io.InputStream;J)V");
        }

        void java.sql.ResultSet.updateClob(int columnIndex, java.io.Reader reader, long length)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateClob(ILjava.io.Reader;J)V");
        }

        void java.sql.ResultSet.updateClob(string columnLabel, java.io.Reader reader, long length)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateClob(Ljava.lang.String;Ljava.io.Reader;J)V");
        }

        void java.sql.ResultSet.updateNClob(int columnIndex, java.io.Reader reader, long length)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateNClob(ILjava.io.Reader;J)V");
        }

        void java.sql.ResultSet.updateNClob(string columnLabel, 
            java.io.Reader reader, long length)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateNClob(Ljava.lang.String;Ljava.io.Reader;J)V");
        }

        /// <summary>
        /// The update overloads without a length, for N-character, ASCII, binary and character
        /// streams and for Blob, Clob and NClob sources, all throw without reading the source.
        /// </summary>
        void java.sql.ResultSet.updateNCharacterStream(int columnIndex, 
            java.io.Reader reader)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateNCharacterStream(ILjava.io.Reader;)V");
        }

        void java.sql.ResultSet.updateNCharacterStream(string columnLabel, 
            java.io.Reader reader)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateNCharacterStream(Ljava.lang.String;Ljava.io.Reader;)V");
        }

        void java.sql.ResultSet.updateAsciiStream(int columnIndex, java.io.InputStream stream)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateAsciiStream(ILjava.io.InputStream;)V");
        }

        void java.sql.ResultSet.updateBinaryStream(int columnIndex, 
            java.io.InputStream stream)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateBinaryStream(ILjava.io.InputStream;)V");
        }

        void java.sql.ResultSet.updateCharacterStream(int columnIndex, 
            java.io.Reader reader)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateCharacterStream(ILjava.io.Reader;)V");
        }

        void java.sql.ResultSet.updateAsciiStream(string columnLabel, 
            java.io.InputStream stream)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateAsciiStream(Ljava.lang.String;Ljava.io.InputStream;)V");
        }

        void java.sql.ResultSet.updateBinaryStream(string columnLabel, 
            java.io.InputStream stream)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateBinaryStream(Ljava.lang.String;Ljava.io.InputStream;)V");
        }

        void java.sql.ResultSet.updateCharacterStream(string columnLabel, 
            java.io.Reader reader)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateCharacterStream(Ljava.lang.String;Ljava.io.Reader;)V");
        }

        void java.sql.ResultSet.updateBlob(int columnIndex, java.io.InputStream stream)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateBlob(ILjava.io.InputStream;)V");
        }

        void java.sql.ResultSet.updateBlob(string columnLabel, java.io.InputStream stream)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateBlob(Ljava.lang.String;Ljava.io.InputStream;)V");
        }

        void java.sql.ResultSet.updateClob(int columnIndex, java.io.Reader reader)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateClob(ILjava.io.Reader;)V");
        }

        void java.sql.ResultSet.updateClob(string columnLabel, java.io.Reader reader)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateClob(Ljava.lang.String;Ljava.io.Reader;)V");
        }

        void java.sql.ResultSet.updateNClob(int columnIndex, java.io.Reader reader)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateNClob(ILjava.io.Reader;)V");
        }

        void java.sql.ResultSet.updateNClob(string columnLabel, java.io.Reader reader)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.updateNClob(Ljava.lang.String;Ljava.io.Reader;)V");
        }

        /// <summary>
        /// Typed getObject by index or label throws for every requested class, so no conversion to
        /// that type is attempted.
        /// </summary>
        object java.sql.ResultSet.getObject(int columnIndex, java.lang.Class type)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.getObject(ILjava.lang.Class;)Ljava.lang.Object;");
        }

        object java.sql.ResultSet.getObject(string columnLabel, java.lang.Class type)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.getObject(Ljava.lang.String;Ljava.lang.Class;)Ljava.lang.Object;");
        }

        /// <summary>
        /// The java.sql.Wrapper members throw too. unwrap never returns this or a delegate.
        /// </summary>
        object java.sql.Wrapper.unwrap(java.lang.Class iface)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.unwrap(Ljava.lang.Class;)Ljava.lang.Object;");
        }

        /// <summary>
        /// isWrapperFor throws instead of answering true or false, so a caller cannot use it as a
        /// type probe before calling unwrap.
        /// </summary>
        bool java.sql.Wrapper.isWrapperFor(java.lang.Class iface)
        {
            throw new java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleWebRowSet.isWrapperFor(Ljava.lang.Class;)Z");
        }
        
        /// <summary>
        /// Explicit IDisposable member, so a C# using block or a Dispose call through an
        /// IDisposable reference ends the row set by calling close.
        /// </summary>
        void System.IDisposable.Dispose()
        {
            // Any exception from close propagates out of Dispose unchanged, because nothing here
            // catches it.
            close();
        }

        /// <summary>
        /// Serialization constructor: it restores state through the base constructor of the same
        /// shape and leaves xmlReader and xmlWriter null. On the rebuilt instance, readXml and
        /// writeXml throw SQLException until a new object is made with the public constructor.
        /// </summary>
        protected OracleWebRowSet(SerializationInfo info, StreamingContext context)
            : base(info, context)
        {
        }
    }
}
