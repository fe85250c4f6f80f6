/*
 * Serves typed reads of columns in the cached current row, using 1-based column indexes, and ends
 * with the single-column write path. Every getter first fetches the raw value through getObject,
 * then converts it based on its runtime type. A null value maps to null, false or zero, and an
 * unconvertible type raises SQLException. The numeric getters share getNumber, getAsciiStream and
 * getBinaryStream share getStream, and getCharacterStream is built on getAsciiStream. The Calendar
 * and Map overloads ignore their extra argument and delegate to the plain getter. updateObject
 * first calls checkColumnIndex, then writes either to the insert row or to the row under the
 * cursor.
 */
namespace oracle.jdbc.rowset {

    #region Imports

    using System.Runtime.CompilerServices;
    using java.io;
    using java.lang;
    using java.math;
    using java.sql;

    #endregion


    #region Types

    public partial class OracleCachedRowSet
    {
        #region Methods

        /// <summary>
        /// Reports whether the given column of the current row has been changed, after checking
        /// that the index lies in 1..colCount; with colCount 5, index 0 or 6 throws.
        /// </summary>
        private bool isUpdated(int index)
        {
            if (index < 1 || index > colCount) {
                throw new SQLException(new StringBuffer().append("Invalid index : ").append(index).toString());
            }
            return getCurrentRow().isColumnChanged(index);
        }

        /// <summary>
        /// Normalizes a column value to a Number so the primitive getters can narrow it. Null
        /// passes through so callers can map it to zero, and BigDecimal and other Number values are
        /// returned unchanged. Boolean becomes Integer 1 or 0, and a string is parsed as
        /// BigDecimal, so "12.5" gives 12.5 while "abc" raises SQLException. Locked on the
        /// instance.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        private Number getNumber(int index)
        {
            object value = getObject(index);
            if (value == null || value is BigDecimal || value is Number) {
                return (Number)value;
            }
            if (value is Boolean) {
                return new Integer(!((Boolean)value).booleanValue() ? 0 : 1);
            }
            if (value is string) {
                try {
                    return new BigDecimal((string)value);
                } catch (NumberFormatException) {
                    throw new SQLException("Fail to convert to internal representation");
                }
            }
            throw new SQLException("Fail to convert to internal representation");
        }

        public virtual BigDecimal getBigDecimal(int i)
        {
            Number number = getNumber(i);
            // A non-BigDecimal Number is converted through doubleValue, so an Integer 3 becomes a
            // BigDecimal built from the double 3.0.
            if (number == null || number is BigDecimal) {
                return (BigDecimal)number;
            }
            if (number is Number) {
                return new BigDecimal(number.doubleValue());
            }
            return null;
        }

        public virtual Date getDate(int i)
        {
            object value = getObject(i);
            if (value == null) {
                return null;
            }
            // Time is tested before the general java.util.Date branch so that it keeps its full
            // millisecond value. Any other Date, including a Timestamp, is rebuilt from year,
            // month and day only, which drops the time of day.
            if (value is Time) {
                return new Date(((java.util.Date)(Time)value).getTime());
            }
            if (value is java.util.Date) {
                java.util.Date date = (java.util.Date)value;
                return new Date(date.getYear(), date.getMonth(), date.getDate());
            }
            throw new SQLException("Invalid column type");
        }

        public virtual Time getTime(int i)
        {
            object value = getObject(i);
            if (value == null) {
                return null;
            }
            // Any Date subclass is reduced to hours, minutes and seconds, so both the date part
            // and the milliseconds are dropped.
            if (value is java.util.Date) {
                java.util.Date date = (java.util.Date)value;
                return new Time(date.getHours(), date.getMinutes(), date.getSeconds());
            }
            throw new SQLException("Invalid column type");
        }

        public virtual Timestamp getTimestamp(int i)
        {
            object value = getObject(i);
            // A stored Timestamp is returned as is; any other Date is wrapped with the same
            // millisecond value from getTime.
            if (value == null || value is Timestamp) {
                return (Timestamp)value;
            }
            if (value is java.util.Date) {
                return new Timestamp(((java.util.Date)value).getTime());
            }
            throw new SQLException("Invalid column type");
        }

        /// <summary>
        /// Shared stream conversion, locked on the instance. A stored InputStream is returned
        /// directly, and strings and byte arrays are wrapped in memory. A Clob yields its ASCII
        /// stream and a Blob its binary stream.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        private InputStream getStream(int index)
        {
            object columnValue = getObject(index);
            if (columnValue == null) {
                return null;
            }
            if (columnValue is InputStream) {
                return (InputStream)columnValue;
            }
            if (columnValue is string) {
                return new ByteArrayInputStream(java.lang.String.instancehelper_getBytes((string)columnValue));
            }
            if (columnValue is byte[]) {
                return new ByteArrayInputStream((byte[])columnValue);
            }
            if (columnValue is OracleSerialClob) {
                return ((OracleSerialClob)columnValue).getAsciiStream();
            }
            if (columnValue is OracleSerialBlob) {
                return ((OracleSerialBlob)columnValue).getBinaryStream();
            }
            // A Reader is drained one char at a time into a byte buffer. Because write(int) keeps
            // only the low 8 bits, a char such as 0x41 stays 0x41 while a char above 0xFF loses
            // its high byte.
            if (columnValue is Reader) {
                try {
                    BufferedReader bufReader = new BufferedReader((Reader)columnValue);
                    ByteArrayOutputStream outs = new ByteArrayOutputStream();
                    int x;
                    while ((x = bufReader.read()) != -1) {
                        outs.write(x);
                    }
                    outs.close();
                    return new ByteArrayInputStream(outs.toByteArray());
                } catch (IOException e) {
                    throw new SQLException(new StringBuffer().append("Error during conversion: ").append(Throwable.instancehelper_getMessage(e)).toString());
                }
            }
            throw new SQLException("Could not convert the column into a stream type");
        }

        public virtual InputStream getAsciiStream(int i)
        {
            // Returns getStream's result directly, including null for a null column.
            InputStream stream = getStream(i);
            return stream != null ? stream : null;
        }

        public virtual bool getBoolean(int i)
        {
            // Null reads as false, and a Number is true whenever its double value is nonzero, so
            // 0.5 gives true and 0 gives false.
            object value = getObject(i);
            if (value == null) {
                return false;
            }
            if (value is Boolean) {
                return ((Boolean)value).booleanValue();
            }
            if (value is Number) {
                return ((Number)value).doubleValue() != 0;
            }
            throw new SQLException("Fail to convert to internal representation");
        }

        public virtual byte getByte(int i)
        {
            // A Number narrows through byteValue, so 300 becomes 44. A string yields the first
            // byte of its default-charset encoding. A Blob or Clob is read for one unit starting
            // at position 0.
            object value = getObject(i);
            if (value == null) {
                return 0;
            }
            if (value is Number) {
                return (byte)((Number)value).byteValue();
            }
            if (value is string) {
                return java.lang.String.instancehelper_getBytes((string)value)[0];
            }
            if (value is OracleSerialBlob) {
                return ((OracleSerialBlob)value).getBytes(0L, 1)[0];
            }
            if (value is OracleSerialClob) {
                return java.lang.String.instancehelper_getBytes(((OracleSerialClob)value).getSubString(0L, 1))[0];
            }
            throw new SQLException("Fail to convert to internal representation");
        }

        public virtual short getShort(int i)
        {
            // The primitive getters map null to zero and otherwise narrow through Number; a
            // BigDecimal 12.9 read through getInt truncates to 12.
            Number number = getNumber(i);
            return (number != null) ? number.shortValue() : ((short) 0);
        }

        public virtual int getInt(int i)
        {
            Number number = getNumber(i);
            return (number != null) ? number.intValue() : 0;
        }

        public virtual long getLong(int i)
        {
            Number number = getNumber(i);
            return (number != null) ? number.longValue() : ((long) 0L);
        }

        public virtual float getFloat(int i)
        {
            Number number = getNumber(i);
            return (number != null) ? number.floatValue() : 0f;
        }

        public virtual double getDouble(int i)
        {
            Number number = getNumber(i);
            return (number != null) ? number.doubleValue() : ((double) 0f);
        }

        /// <summary>
        /// The second argument is ignored, and the value is returned with whatever scale
        /// getBigDecimal(int) produces.
        /// </summary>
        public virtual BigDecimal getBigDecimal(int i1, int i2)
        {
            return getBigDecimal(i1);
        }

        public virtual byte[] getBytes(int i)
        {
            // A Number is encoded as the bytes of its text form, so Integer 42 yields the bytes of
            // "42" rather than a binary value. Blob and Clob contents are read in full from
            // position 0, with their length cast to int.
            object value = getObject(i);
            if (value == null) {
                return null;
            }
            if (value is byte[]) {
                return (byte[])value;
            }
            if (value is string) {
                return java.lang.String.instancehelper_getBytes((string)value);
            }
            if (value is Number) {
                return java.lang.String.instancehelper_getBytes(java.lang.Object.instancehelper_toString(value));
            }
            if (value is OracleSerialBlob) {
                OracleSerialBlob blob = (OracleSerialBlob)value;
                return blob.getBytes(0L, (int)blob.length());
            }
            if (value is OracleSerialClob) {
                OracleSerialClob clob = (OracleSerialClob)value;
                return java.lang.String.instancehelper_getBytes(clob.getSubString(0L, (int)clob.length()));
            }
            throw new SQLException("Fail to convert to internal representation");
        }

        /// <summary>
        /// The Calendar argument is not used; the result matches getTime(int).
        /// </summary>
        public virtual Time getTime(int i, java.util.Calendar c)
        {
            return getTime(i);
        }

        /// <summary>
        /// The Calendar argument is not used; the result matches getDate(int).
        /// </summary>
        public virtual Date getDate(int i, java.util.Calendar c)
        {
            return getDate(i);
        }

        public virtual InputStream getUnicodeStream(int i)
        {
            // Only string values are accepted; every other non-null type throws.
            object value = getObject(i);
            if (value == null) {
                return null;
            }
            if (value is string) {
                return new StringBufferInputStream((string)value);
            }
            throw new SQLException("Fail to convert to internal representation");
        }

        public virtual string getString(int i)
        {
            // Strings come back as they are, and numbers, dates and URLs use their own toString.
            // Byte arrays and Blob contents are decoded with the default charset, and Clob text is
            // read in full from position 0.
            object value = getObject(i);
            if (value == null) {
                return null;
            }
            if (value is string) {
                return (string)value;
            }
            if (value is Number || value is BigDecimal) {
                return java.lang.Object.instancehelper_toString(value);
            }
            if (value is Date) {
                return ((Date)value).toString();
            }
            if (value is Timestamp) {
                return ((Timestamp)value).toString();
            }
            if (value is byte[]) {
                return java.lang.String.newhelper((byte[])value);
            }
            if (value is OracleSerialClob) {
                OracleSerialClob clob = (OracleSerialClob)value;
                return clob.getSubString(0L, (int)clob.length());
            }
            if (value is OracleSerialBlob) {
                OracleSerialBlob blob = (OracleSerialBlob)value;
                return java.lang.String.newhelper(blob.getBytes(0L, (int)blob.length()));
            }
            if (value is java.net.URL) {
                return ((java.net.URL)value).toString();
            }
            // The Reader is read in 1024-char chunks until read returns a count of zero or less,
            // and the chunks are joined into one string.
            if (value is Reader) {
                try {
                    Reader reader = (Reader)value;
                    char[] chars = new char[1024];
                    StringBuffer buffer = new StringBuffer(1024);
                    int count;
                    while ((count = reader.read(chars)) > 0) {
                        buffer.append(chars, 0, count);
                    }
                    return buffer.substring(0, buffer.length());
                } catch (IOException e) {
                    throw new SQLException(new StringBuffer().append("Error during conversion: ").append(Throwable.instancehelper_getMessage(e)).toString());
                }
            }
            throw new SQLException("Fail to convert to internal representation");
        }

        public virtual InputStream getBinaryStream(int i)
        {
            InputStream stream = getStream(i);
            return stream != null ? stream : null;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        public virtual Reader getCharacterStream(int i)
        {
            try {
                InputStream stream = this.getAsciiStream(i);
                if (stream == null) {
                    return null;
                }
                StringBuffer buffer = new StringBuffer();
                int c;
                while ((c = stream.read()) != -1) {
                    buffer.append((char)c);
                }
                char[] chars = new char[buffer.length()];
                buffer.getChars(0, buffer.length(), chars, 0);
                return new CharArrayReader(chars);
            } catch (IOException) {
                throw new SQLException("Error: could not read from the stream");
            }
        }

        /// <summary>
        /// The Calendar argument is not used; the result matches getTimestamp(int).
        /// </summary>
        public virtual Timestamp getTimestamp(int i, java.util.Calendar c)
        {
            return getTimestamp(i);
        }

        /// <summary>
        /// The type map is not used; the raw value from getObject(int) is returned.
        /// </summary>
        public virtual object getObject(int i, java.util.Map m)
        {
            return getObject(i);
        }

        public virtual Ref getRef(int i)
        {
            // Null passes through; any non-null value must already be a Ref, or the call throws.
            object value = getObject(i);
            if (value == null || value is Ref) {
                return (Ref)value;
            }
            throw new SQLException("Invalid column type");
        }

        public virtual Blob getBlob(int i)
        {
            object value = getObject(i);
            // Only OracleSerialBlob values are accepted; any other Blob implementation throws.
            if (value == null || value is OracleSerialBlob) {
                return (Blob)value;
            }
            throw new SQLException("Invalid column type");
        }

        public virtual Clob getClob(int i)
        {
            object value = getObject(i);
            // Only OracleSerialClob values are accepted; any other Clob implementation throws.
            if (value == null || value is OracleSerialClob) {
                return (Clob)value;
            }
            throw new SQLException("Invalid column type");
        }

        public virtual java.sql.Array getArray(int i)
        {
            object value = getObject(i);
            if (value == null || value is java.sql.Array) {
                return (java.sql.Array)value;
            }
            throw new SQLException("Invalid column type");
        }

        /// <summary>
        /// Precondition for writes. The read-only flag is checked before the index, so a read-only
        /// row set rejects even a valid index such as 1.
        /// </summary>
        private void checkColumnIndex(int index)
        {
            if (base.readOnly) {
                throw new SQLException("The RowSet is not write enabled");
            }
            if (index < 1 || index > colCount) {
                throw new SQLException(new StringBuffer().append("invalid index : ").append(index).toString());
            }
        }

        /// <summary>
        /// Hook called on the insert-row path before the value is stored; it does nothing here, and
        /// overrides may check or filter the value.
        /// </summary>
        protected internal virtual void checkAndFilterObject(int i, object obj)
        {
        }

        /// <summary>
        /// True only when the row set holds rows and presentRow is 0; an empty row set (rowCount 0)
        /// never reports before-first.
        /// </summary>
        public virtual bool isBeforeFirst()
        {
            return ((this.rowCount > 0) && (this.presentRow == 0)) ? true : false;
        }

        /// <summary>
        /// Locked on the instance. Insert-row mode takes precedence: the value goes through
        /// checkAndFilterObject to eeu.updateObject. Otherwise the cursor must be on a row; the
        /// change is applied to that row and updateRowFlag and updateRowPosition record it. Before
        /// the first row or after the last row the call throws.
        /// </summary>
        [MethodImpl(MethodImplOptions.Synchronized)]
        public virtual void updateObject(int i, object obj)
        {
            this.checkColumnIndex(i);
            if (this.insertRowFlag) {
                this.checkAndFilterObject(i, obj);
                this.eeu.updateObject(i, obj);
                return;
            }
            if ((!this.isBeforeFirst() && !this.isAfterLast())) {
                this.updateRowFlag = true;
                this.updateRowPosition = this.presentRow;
                this.getCurrentRow().updateObject(i, obj);
                return;
            }
            throw new SQLException("Updation not allowed on this column");
        }

        #endregion
    }

    #endregion
}
