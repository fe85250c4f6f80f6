/*
 * Defines the abstract base for column accessors, which read one column's values for a statement
 * out of row buffers laid out row by row. Values sit in a byte area, and a short area holds a
 * per-row null indicator (-1 means SQL NULL) and a per-row data length at separate offsets. Set-up
 * runs in order: init records the statement and types, initForDescribe or useForDescribeIfPossible
 * store describe metadata, and useForDataAccessIfPossible and the abstract initForDataAccess size
 * the data. setOffsets then reserves this column's slice of the statement's shared byte range.
 * Most typed getters check the indicator first, return null, zero or false for a NULL row, and
 * otherwise raise a not-implemented error, leaving real conversion to subclasses.
 */
using System;
using oracle.jdbc.oracore;
using oracle.sql;

namespace oracle.jdbc.driver
{
    /// <summary>
    /// Holds layout offsets into the row buffers plus describe metadata; only getBytes, isNull and
    /// setNull read values directly, and the other typed getters rely on overrides.
    /// </summary>
    public abstract class Accessor : java.lang.Object
    {
        /// <summary>
        /// Named integer codes for column data kinds. No method in this class reads them; they
        /// serve only as labels that other code can compare against internalType or describeType.
        /// </summary>
        internal const int FIXED_CHAR = 999;
        internal const int CHAR = 96;
        internal const int VARCHAR = 1;
        internal const int VCS = 9;
        internal const int LONG = 8;
        internal const int NUMBER = 2;
        internal const int VARNUM = 6;
        internal const int BINARY_FLOAT = 100;
        internal const int BINARY_DOUBLE = 101;
        internal const int RAW = 23;
        internal const int VBI = 15;
        internal const int LONG_RAW = 24;
        internal const int ROWID = 104;
        internal const int ROWID_THIN = 11;
        internal const int RESULT_SET = 102;
        internal const int RSET = 116;
        internal const int DATE = 12;
        internal const int BLOB = 113;
        internal const int CLOB = 112;
        internal const int BFILE = 114;
        internal const int NAMED_TYPE = 109;
        internal const int REF_TYPE = 111;
        internal const int TIMESTAMP = 180;
        internal const int TIMESTAMPTZ = 181;
        internal const int TIMESTAMPLTZ = 231;
        internal const int INTERVALYM = 182;
        internal const int INTERVALDS = 183;
        internal const int UROWID = 208;
        internal const int PLSQL_INDEX_TABLE = 998;
        internal const int T2S_OVERLONG_RAW = 997;
        internal const int SET_CHAR_BYTES = 996;
        internal const int NULL_TYPE = 995;
        internal const int DML_RETURN_PARAM = 994;
        /// <summary>
        /// Result codes for useForDataAccessIfPossible, which returns the literals 0, 2 or 3; these
        /// equal ONLY_FORM_USABLE, NO_NEED_TO_PREPARE and NEED_TO_PREPARE. That method never
        /// produces NOT_USABLE (1).
        /// </summary>
        internal const int ONLY_FORM_USABLE = 0;
        internal const int NOT_USABLE = 1;
        internal const int NO_NEED_TO_PREPARE = 2;
        internal const int NEED_TO_PREPARE = 3;
        /// <summary>
        /// Must be set through init before setOffsets runs, because setOffsets reads and advances
        /// statement.defineByteSubRange.
        /// </summary>
        internal OracleStatement statement = null;
        internal bool outBind = false;
        /// <summary>
        /// Zero means no data type has been assigned yet. useForDataAccessIfPossible treats zero as
        /// a fresh accessor that can take any new type.
        /// </summary>
        internal int internalType = 0;
        internal int internalTypeMaxLength = 0;
        internal bool isStream = false;
        internal bool isColumnNumberAware = false;
        /// <summary>
        /// Starts at 2. init, both initForDescribe overloads and setFormOfUse overwrite it.
        /// </summary>
        internal short formOfUse = 2;
        internal OracleType internalOtype = null;
        /// <summary>
        /// useForDescribeIfPossible checks this field: when it is zero, the accessor accepts only a
        /// describe type equal to the current one.
        /// </summary>
        internal int externalType = 0;
        internal string internalTypeName = null;
        internal string columnName = null;
        internal int describeType = 0;
        internal int describeMaxLength = 0;
        internal bool nullable;
        internal int precision = 0;
        internal int scale = 0;
        internal int flags = 0;
        internal int contflag = 0;
        internal int total_elems = 0;
        internal OracleType describeOtype = null;
        internal string describeTypeName = null;
        internal int definedColumnType = 0;
        internal int definedColumnSize = 0;
        internal int oacmxl = 0;
        /// <summary>
        /// The value bytes for row r start at columnIndex + byteLength * r, so rows are spaced
        /// byteLength bytes apart whatever their real length.
        /// </summary>
        internal byte[] rowSpaceByte = null;
        internal char[] rowSpaceChar = null;
        /// <summary>
        /// One array holds two per-row entries: the null flag at indicatorIndex + r and the data
        /// length at lengthIndex + r. While it is null, every getter that checks it raises error
        /// code 0x15.
        /// </summary>
        internal short[] rowSpaceIndicator = null;
        /// <summary>
        /// Start of this column's rows in rowSpaceByte. setOffsets assigns it from the statement's
        /// running sub-range.
        /// </summary>
        internal int columnIndex = 0;
        internal int lengthIndex = 0;
        internal int indicatorIndex = 0;
        /// <summary>
        /// No method in this class reads these last-row offsets.
        /// </summary>
        internal int columnIndexLastRow = 0;
        internal int lengthIndexLastRow = 0;
        internal int indicatorIndexLastRow = 0;
        /// <summary>
        /// Per-row stride in rowSpaceByte. setOffsets uses it to size the reserved range, and
        /// useForDataAccessIfPossible compares it to decide whether the buffers can be reused.
        /// </summary>
        internal int byteLength = 0;
        internal int charLength = 0;
        internal int defineType = 0;
        internal bool isDMLReturnedParam = false;
        internal int lastRowProcessed = 0;
        internal bool isUseLess = false;
        internal int physicalColumnIndex = -2;
        internal bool isNullByDescribe = false;

        /// <summary>
        /// The constructor is internal, so only subclasses in this assembly can create accessors.
        /// Fields keep their declared defaults until init and the initFor methods run.
        /// </summary>
        internal Accessor()
        {
        }

        /// <summary>
        /// Each subclass sets its sizes for data access here. useForDataAccessIfPossible calls it,
        /// then reads this.byteLength and this.charLength as they stand afterwards.
        /// </summary>
        internal abstract void initForDataAccess(int byteLength, int charLength, string sqlString);

        /// <summary>
        /// Copies the describe results into fields without checking them. This overload leaves
        /// describeTypeName and describeOtype unchanged; the overload that takes typeName sets the
        /// name and clears the type.
        /// </summary>
        internal virtual void initForDescribe(int describeType, int describeMaxLength, bool nullable, int flags, int precision, int scale, int contflag, int total_elems, short formOfUse)
        {
            this.describeType = describeType;
            this.describeMaxLength = describeMaxLength;
            this.nullable = nullable;
            this.precision = precision;
            this.scale = scale;
            this.flags = flags;
            this.contflag = contflag;
            this.total_elems = total_elems;
            this.formOfUse = formOfUse;
        }

        /// <summary>
        /// Builds the text "&lt;methodName&gt; not implemented for &lt;class&gt;" and raises error
        /// code 4 through DatabaseError. The base getters use it for non-NULL rows they cannot
        /// convert.
        /// </summary>
        internal virtual void unimpl(string methodName)
        {
            DatabaseError.throwSqlException(4, (object)new java.lang.StringBuffer().append(methodName).append(" not implemented for ").append((object)this.getClass()).toString());
        }

        /// <summary>
        /// Clears describeOtype before storing the new describe values, so a type object resolved
        /// for an earlier describe is not kept beside a new describeTypeName.
        /// </summary>
        internal virtual void initForDescribe(int describeType, int describeMaxLength, bool nullable, int flags, int precision, int scale, int contflag, int total_elems, short formOfUse, string typeName)
        {
            this.describeTypeName = typeName;
            this.describeOtype = null;
            this.initForDescribe(describeType, describeMaxLength, nullable, flags, precision, scale, contflag, total_elems, formOfUse);
        }

        /// <summary>
        /// Shows the pattern most typed getters follow. A missing indicator array raises 0x15, a
        /// row whose indicator is -1 gives the type's empty value, and any other row goes to
        /// unimpl. The indicator is read at indicatorIndex + rowIndex, so rowIndex is relative to
        /// this column's slice.
        /// </summary>
        internal virtual Datum getOracleObject(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getOracleObject");
            return null;
        }

        /// <summary>
        /// Reserves numOfRows * byteLength bytes at the statement's current sub-range and moves the
        /// sub-range past them. For example, with defineByteSubRange at 100, 10 rows and byteLength
        /// 22, columnIndex becomes 100 and defineByteSubRange becomes 320. Accessors therefore get
        /// back-to-back slices in the order setOffsets is called, and byteLength must be final
        /// before the call.
        /// </summary>
        internal virtual void setOffsets(int numOfRows)
        {
            this.columnIndex = this.statement.defineByteSubRange;
            this.statement.defineByteSubRange = this.columnIndex + numOfRows * this.byteLength;
        }

        /// <summary>
        /// Records the owning statement and the type and form settings. It allocates no buffers and
        /// sets no offsets.
        /// </summary>
        internal virtual void init(OracleStatement statement, int internalType, int defineType, short formOfUse, bool outBind)
        {
            this.statement = statement;
            this.outBind = outBind;
            this.internalType = internalType;
            this.defineType = defineType;
            this.formOfUse = formOfUse;
        }

        /// <summary>
        /// The base version reports the method as not implemented; a subclass that streams must
        /// override it.
        /// </summary>
        internal virtual OracleInputStream initForNewRow()
        {
            this.unimpl("initForNewRow");
            return null;
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal virtual int useForDataAccessIfPossible(int newInternalType, int byteLength, int charLength, string sqlString)
        {
            // The default is 3, meaning prepare. The old lengths stay 0 unless the current buffers
            // can be reused for the same type.
            int num = 3;
            int byteLength2 = 0;
            int charLength2 = 0;
            // A zero internalType means no type yet, so the code skips the comparison and the
            // accessor is always re-initialised.
            if (this.internalType != 0)
            {
                if (this.internalType != newInternalType)
                {
                    // A different existing type returns 0 straight away, without calling
                    // initForDataAccess, so the accessor keeps its current sizes.
                    num = 0;
                }
                else if (this.rowSpaceIndicator != null)
                {
                    // Saves the sizes in effect before initForDataAccess replaces them. They are
                    // captured only when the indicator array exists, because without it no buffer
                    // exists to reuse.
                    byteLength2 = this.byteLength;
                    charLength2 = this.charLength;
                }
            }
            if (num == 3)
            {
                this.initForDataAccess(byteLength, charLength, sqlString);
                // Out binds always need preparing. Otherwise the old buffers suffice only if
                // neither the byte nor the char length grew; on a fresh accessor the old lengths
                // are 0, so this passes only when both new lengths are 0 or less.
                if ((!this.outBind && (byteLength2 >= this.byteLength)) && (charLength2 >= this.charLength))
                {
                    num = 2;
                }
            }
            return num;
        }

        /// <summary>
        /// Refuses only when externalType is zero and the describe type changes. In every other
        /// case it overwrites all describe fields, including the type name, and returns true. For
        /// example, with externalType 0 and describeType 1, a new type of 96 returns false and
        /// leaves the fields unchanged.
        /// </summary>
        internal virtual bool useForDescribeIfPossible(int newDescribeType, int describeMaxLength, bool nullable, int newFlags, int precision, int scale, int contflag, int total_elems, short formOfUse, string typeName)
        {
            if ((this.externalType == 0) && (newDescribeType != this.describeType))
            {
                return false;
            }
            this.initForDescribe(newDescribeType, describeMaxLength, nullable, newFlags, precision, scale, contflag, total_elems, formOfUse, typeName);
            return true;
        }

        /// <summary>
        /// Stores the value unchanged; widening to int and narrowing back to short loses nothing.
        /// </summary>
        internal virtual void setFormOfUse(short formOfUse)
        {
            int num = formOfUse;
            this.formOfUse = (short)num;
        }

        /// <summary>
        /// A hook that does nothing here; subclasses may react to a column renumbering.
        /// </summary>
        internal virtual void updateColumnNumber(int colNum)
        {
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public override string toString()
        {
            return new java.lang.StringBuffer().append(base.toString()).append(", statement=").append((object)this.statement).append(", outBind=").append(this.outBind).append(", internalType=").append(this.internalType).append(", internalTypeMaxLength=").append(this.internalTypeMaxLength).append(", isStream=").append(this.isStream).append(", formOfUse=").append((int)this.formOfUse).append(", internalOtype=").append((object)this.internalOtype).append(", externalType=").append(this.externalType).append(", internalTypeName=").append(this.internalTypeName).append(", columnName=").append(this.columnName).append(", describeType=").append(this.describeType).append(", describeMaxLength=").append(this.describeMaxLength).append(", nullable=").append(this.nullable).append(", precision=").append(this.precision).append(", scale=").append(this.scale).append(", flags=").append(this.flags).append(", contflag=").append(this.contflag).append(", total_elems=").append(this.total_elems).append(", describeOtype=").append((object)this.describeOtype).append(", describeTypeName=").append(this.describeTypeName).append(", rowSpaceByte=").append((object)this.rowSpaceByte).append(", rowSpaceChar=").append((object)this.rowSpaceChar).append(", rowSpaceIndicator=").append((object)this.rowSpaceIndicator).append(", columnIndex=").append(this.columnIndex).append(", lengthIndex=").append(this.lengthIndex).append(", indicatorIndex=").append(this.indicatorIndex).append(", byteLength=").append(this.byteLength).append(", charLength=").append(this.charLength).toString();
        }

        /// <summary>
        /// A NULL row returns false, so the caller cannot tell it from a real false; use isNull to
        /// tell them apart.
        /// </summary>
        internal virtual bool getBoolean(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return false;
            }
            this.unimpl("getBoolean");
            return false;
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal virtual byte[] getBytes(int rowIndex)
        {
            byte[] buffer = null;
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            // Non-NULL rows only; a NULL row leaves buffer null and copies nothing.
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] != -1)
            {
                // The length comes from the short area at lengthIndex + rowIndex, so one row can
                // hold at most 32767 bytes.
                int destLength = this.rowSpaceIndicator[this.lengthIndex + rowIndex];
                // For example, with columnIndex 100, byteLength 22 and rowIndex 3, the copy starts
                // at 166. Only destLength bytes are taken, not the full 22-byte slot.
                int srcOffset = this.columnIndex + (this.byteLength * rowIndex);
                buffer = new byte[destLength];
                // Returns a fresh array, so changes by the caller do not reach rowSpaceByte.
                Array.Copy(this.rowSpaceByte, srcOffset, buffer, 0, destLength);
            }
            return buffer;
        }

        /// <summary>
        /// The numeric getters from here to getDouble return 0 for a NULL row and call unimpl for
        /// any other row.
        /// </summary>
        internal virtual byte getByte(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return 0;
            }
            this.unimpl("getByte");
            return 0;
        }

        internal virtual short getShort(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return 0;
            }
            this.unimpl("getShort");
            return 0;
        }

        internal virtual int getInt(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return 0;
            }
            this.unimpl("getInt");
            return 0;
        }

        internal virtual long getLong(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return 0L;
            }
            this.unimpl("getLong");
            return 0L;
        }

        internal virtual float getFloat(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return 0f;
            }
            this.unimpl("getFloat");
            return 0f;
        }

        /// <summary>
        /// The 0f literals widen to 0.0, so a NULL row still returns 0.0.
        /// </summary>
        internal virtual double getDouble(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return 0f;
            }
            this.unimpl("getDouble");
            return 0f;
        }

        internal virtual java.math.BigDecimal getBigDecimal(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getBigDecimal");
            return null;
        }

        /// <summary>
        /// scale is not used in this base version; only the indicator check and unimpl run.
        /// </summary>
        internal virtual java.math.BigDecimal getBigDecimal(int rowIndex, int scale)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getBigDecimal");
            return null;
        }

        /// <summary>
        /// Returns null for every row with no indicator check, so NULL and non-NULL rows look the
        /// same unless a subclass overrides it.
        /// </summary>
        internal virtual string getString(int rowIndex)
        {
            return null;
        }

        internal virtual java.sql.Date getDate(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getDate");
            return null;
        }

        /// <summary>
        /// cal is ignored here; as in the other Calendar overloads below, only the NULL check and
        /// unimpl run.
        /// </summary>
        internal virtual java.sql.Date getDate(int rowIndex, java.util.Calendar cal)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getDate");
            return null;
        }

        internal virtual java.sql.Time getTime(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getTime");
            return null;
        }

        internal virtual java.sql.Time getTime(int rowIndex, java.util.Calendar cal)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getTime");
            return null;
        }

        internal virtual java.sql.Timestamp getTimestamp(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getTimestamp");
            return null;
        }

        internal virtual java.sql.Timestamp getTimestamp(int rowIndex, java.util.Calendar cal)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getTimestamp");
            return null;
        }

        /// <summary>
        /// Calls getBytes through virtual dispatch, so a subclass that overrides getBytes also
        /// changes this result.
        /// </summary>
        internal virtual byte[] privateGetBytes(int rowNum)
        {
            return this.getBytes(rowNum);
        }

        /// <summary>
        /// The stream getters return null for a NULL row and call unimpl for every other row.
        /// </summary>
        internal virtual java.io.InputStream getAsciiStream(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getAsciiStream");
            return null;
        }

        internal virtual java.io.InputStream getUnicodeStream(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getUnicodeStream");
            return null;
        }

        internal virtual java.io.InputStream getBinaryStream(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getBinaryStream");
            return null;
        }

        internal virtual object getObject(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getObject");
            return null;
        }

        /// <summary>
        /// Follows the same NULL check as getObject but names its own method in the unimpl message.
        /// </summary>
        internal virtual object getAnyDataEmbeddedObject(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getAnyDataEmbeddedObject");
            return null;
        }

        /// <summary>
        /// Raises error code 4 for every index, with no indicator check, so a NULL row also fails
        /// here.
        /// </summary>
        internal virtual java.sql.ResultSet getCursor(int index)
        {
            DatabaseError.throwSqlException(4);
            return null;
        }

        /// <summary>
        /// A non-NULL row raises code 4 directly instead of through unimpl, so the error carries no
        /// method-name text.
        /// </summary>
        internal virtual oracle.sql.ROWID getROWID(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            DatabaseError.throwSqlException(4);
            return null;
        }

        /// <summary>
        /// The typed getters from here to getOraclePlsqlIndexTable return null for a NULL row and
        /// call unimpl for any other row.
        /// </summary>
        internal virtual oracle.sql.NUMBER getNUMBER(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getNUMBER");
            return null;
        }

        internal virtual oracle.sql.DATE getDATE(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getDATE");
            return null;
        }

        internal virtual oracle.sql.ARRAY getARRAY(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getARRAY");
            return null;
        }

        internal virtual oracle.sql.STRUCT getSTRUCT(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getSTRUCT");
            return null;
        }

        internal virtual oracle.sql.OPAQUE getOPAQUE(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getOPAQUE");
            return null;
        }

        internal virtual oracle.sql.REF getREF(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getREF");
            return null;
        }

        internal virtual oracle.sql.CHAR getCHAR(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getCHAR");
            return null;
        }

        internal virtual oracle.sql.RAW getRAW(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getRAW");
            return null;
        }

        internal virtual oracle.sql.BLOB getBLOB(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getBLOB");
            return null;
        }

        internal virtual oracle.sql.CLOB getCLOB(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getCLOB");
            return null;
        }

        internal virtual oracle.sql.BFILE getBFILE(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getBFILE");
            return null;
        }

        /// <summary>
        /// Passes the value from getOracleObject to the factory with 0 as the second argument. A
        /// NULL row sends null to cdf.create, and a non-NULL row fails inside getOracleObject
        /// unless a subclass overrides it.
        /// </summary>
        internal virtual CustomDatum getCustomDatum(int index, CustomDatumFactory cdf)
        {
            Datum oracleObject = this.getOracleObject(index);
            return cdf.create(oracleObject, 0);
        }

        /// <summary>
        /// Works the same way as getCustomDatum, but uses an ORADataFactory.
        /// </summary>
        internal virtual ORAData getORAData(int index, ORADataFactory oraDaf)
        {
            Datum oracleObject = this.getOracleObject(index);
            return oraDaf.create(oracleObject, 0);
        }

        /// <summary>
        /// map is not used in this base version.
        /// </summary>
        internal virtual object getObject(int rowIndex, java.util.Map map)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getObject");
            return null;
        }

        internal virtual java.io.Reader getCharacterStream(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getCharacterStream");
            return null;
        }

        internal virtual oracle.sql.INTERVALYM getINTERVALYM(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getINTERVALYM");
            return null;
        }

        internal virtual oracle.sql.INTERVALDS getINTERVALDS(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getINTERVALDS");
            return null;
        }

        internal virtual oracle.sql.TIMESTAMP getTIMESTAMP(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getTIMESTAMP");
            return null;
        }

        internal virtual oracle.sql.TIMESTAMPTZ getTIMESTAMPTZ(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getTIMESTAMPTZ");
            return null;
        }

        internal virtual oracle.sql.TIMESTAMPLTZ getTIMESTAMPLTZ(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getTIMESTAMPLTZ");
            return null;
        }

        internal virtual java.net.URL getURL(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getURL");
            return null;
        }

        internal virtual Datum[] getOraclePlsqlIndexTable(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1)
            {
                return null;
            }
            this.unimpl("getOraclePlsqlIndexTable");
            return null;
        }

        /// <summary>
        /// Needs rowSpaceIndicator to be allocated and treats only -1 as NULL; any other value,
        /// such as 0, counts as present.
        /// </summary>
        internal virtual bool isNull(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            return (this.rowSpaceIndicator[this.indicatorIndex + rowIndex] == -1);
        }

        /// <summary>
        /// Changes only the indicator entry. The length entry and the data bytes stay as they were,
        /// and getBytes ignores them while the flag is -1.
        /// </summary>
        internal virtual void setNull(int rowIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            this.rowSpaceIndicator[this.indicatorIndex + rowIndex] = -1;
        }

        /// <summary>
        /// A no-op in the base class; subclasses that fetch column data in parts can override it.
        /// </summary>
        internal virtual void fetchNextColumns()
        {
        }

        /// <summary>
        /// A no-op hook for subclasses that size a temporary byte array.
        /// </summary>
        internal virtual void calculateSizeTmpByteArray()
        {
        }

        /// <summary>
        /// Row unmarshalling is not supported here and raises error code 0x94; copyRow and
        /// readStream below do the same.
        /// </summary>
        internal virtual bool unmarshalOneRow()
        {
            DatabaseError.throwSqlException(0x94);
            return false;
        }

        internal virtual void copyRow()
        {
            DatabaseError.throwSqlException(0x94);
        }

        /// <summary>
        /// Raises 0x94 before reading from buf, so the -1 after the call is never returned from a
        /// completed read.
        /// </summary>
        internal virtual int readStream(byte[] buf, int offset)
        {
            DatabaseError.throwSqlException(0x94);
            return -1;
        }

        /// <summary>
        /// A no-op hook for subclasses that set up metadata.
        /// </summary>
        internal virtual void initMetadata()
        {
        }

        /// <summary>
        /// Writes the same field that initForDescribe sets, so whichever call runs last decides
        /// describeMaxLength.
        /// </summary>
        internal virtual void setDisplaySize(int displaySize)
        {
            this.describeMaxLength = displaySize;
        }

        /// <summary>
        /// Does nothing here, so by default data in the old define buffers is not carried over to
        /// new ones; subclasses may override it to copy old rows.
        /// </summary>
        internal virtual void saveDataFromOldDefineBuffers(byte[] byteBufferOld, char[] charBufferOld, short[] indicatorBufferOld, int definedRowSizeOld, int numOfRowsOld)
        {
        }
    }
}
