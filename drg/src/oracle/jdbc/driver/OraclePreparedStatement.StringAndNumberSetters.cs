/*
 * Binds string, numeric, ROWID, CLOB and collection values to 1-based parameter positions of the
 * current bind row of a prepared statement. Each setter converts the position to a zero-based slot
 * and selects a binder object for it in currentRowBinders. It records a character length in
 * currentRowCharLens and stores the value in a per-type two-dimensional array indexed by
 * currentRank and slot; each array is allocated on first use. Strings are routed by length, by
 * sqlKind and by form of use to a plain string bind, a character stream or a temporary CLOB.
 * Temporary CLOB creation and array binding lock the connection first and then the statement.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;
using oracle;
using oracle.jdbc;
using oracle.jdbc.driver;
using oracle.jdbc.oracore;
using oracle.sql;
using java;
using java.io;
using java.lang;
using java.math;
using java.sql;
using java.util;

namespace oracle.jdbc.driver
{
    public abstract partial class OraclePreparedStatement : OracleStatement, java.sql.Statement, java.sql.PreparedStatement, java.sql.Wrapper, java.lang.AutoCloseable, oracle.jdbc.OracleStatement, oracle.jdbc.@internal.OracleStatement, ScrollRsetStatement, oracle.jdbc.OraclePreparedStatement, oracle.jdbc.@internal.OraclePreparedStatement
    {
        /// <summary>
        /// Binds a BINARY_DOUBLE value, or its null binder when b is null; the value is kept as its
        /// byte image in parameterDatum, which CLOB, ROWID and array binds also use.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[]
{
"java.sql.SQLException"
})]
        internal virtual void setBinaryDoubleInternal(int a, BINARY_DOUBLE b)
        {
            // Positions are 1-based: a = 1 maps to slot 0, while a = 0 (slot -1) and a =
            // numberOfBindPositions + 1 both raise SQL error 3.
            int c = a - 1;
            if (c < 0 || a > this.numberOfBindPositions)
            {
                DatabaseError.throwSqlException(3);
            }
            if (b == null)
            {
                this.currentRowBinders[c] = this.theBINARY_DOUBLENullBinder;
            }
            else
            {
                this.currentRowBinders[c] = this.theBINARY_DOUBLEBinder;
                if (this.parameterDatum == null)
                {
                    // The array is sized numberOfBindRowsAllocated by numberOfBindPositions, and
                    // its inner byte arrays stay null until a bind fills them.
                    this.parameterDatum = (byte[][][])ByteCodeHelper.multianewarray(typeof(byte[][][]).TypeHandle, new int[]
                    {
                    this.numberOfBindRowsAllocated,
                     this.numberOfBindPositions
                    });
                }
                // Only the row at currentRank is written, so each bind row keeps its own value for
                // the same position.
                this.parameterDatum[this.currentRank][c] = b.getBytes();
            }
            // A length of zero is recorded because this is not a character bind.
            this.currentRowCharLens[c] = 0;
        }

        /// <summary>
        /// Synchronized entry point that hands a primitive double to the setBinaryDoubleInternal
        /// overload taking a double.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [Throws(new string[]
{
"java.sql.SQLException"
})]
        public virtual void setBinaryDouble(int i, double d)
        {
            this.setBinaryDoubleInternal(i, d);
        }

        /// <summary>
        /// Synchronized entry point; all of the float handling is in setFloatInternal.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [Throws(new string[]
{
"java.sql.SQLException"
})]
        public virtual void setFloat(int i, float f)
        {
            this.setFloatInternal(i, f);
        }

        /// <summary>
        /// Synchronized entry point for an already built BINARY_DOUBLE object, including null.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [Throws(new string[]
{
"java.sql.SQLException"
})]
        public virtual void setBinaryDouble(int i, BINARY_DOUBLE binarydouble)
        {
            this.setBinaryDoubleInternal(i, binarydouble);
        }

        /// <summary>
        /// A primitive double is never null, so no null binder is chosen here.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[]
{
"java.sql.SQLException"
})]
        internal virtual void setDoubleInternal(int a, double b)
        {
            int num = a - 1;
            if (num < 0 || a > this.numberOfBindPositions)
            {
                DatabaseError.throwSqlException(3);
            }
            // The binder is chosen on the first double bind and then cached in theDoubleBinder, so
            // the connection property is read only once per statement.
            if (this.theDoubleBinder == null)
            {
                this.theDoubleBinder = theStaticDoubleBinder;
                Properties connectionProperties = this.connection.connectionProperties;
                if (connectionProperties != null)
                {
                    // The binary double binder is used only when SetFloatAndDoubleUseBinary equals
                    // "true" in any letter case; a missing property, missing properties or any
                    // other value keeps the static double binder.
                    string property = connectionProperties.getProperty("SetFloatAndDoubleUseBinary");
                    if (property != null && java.lang.String.instancehelper_equalsIgnoreCase(property, "true"))
                    {
                        this.theDoubleBinder = theStaticBinaryDoubleBinder;
                    }
                }
            }
            this.currentRowCharLens[num] = 0;
            this.currentRowBinders[num] = this.theDoubleBinder;
            if (this.parameterDouble == null)
            {
                this.parameterDouble = (double[][])ByteCodeHelper.multianewarray(typeof(double[][]).TypeHandle, new int[]
                {
                this.numberOfBindRowsAllocated,
                 this.numberOfBindPositions
                });
            }
            // Primitive doubles go to their own array, parameterDouble, not to the byte images in
            // parameterDatum.
            this.parameterDouble[this.currentRank][num] = b;
        }

        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [Throws(new string[]
{
"java.sql.SQLException"
})]
        public virtual void setDouble(int i, double d)
        {
            this.setDoubleInternal(i, d);
        }

        /// <summary>
        /// A null BigDecimal selects the VARNUM null binder; otherwise the BigDecimal reference
        /// itself is stored in parameterBigDecimal.
        /// </summary>
        [Throws(new string[]
{
"java.sql.SQLException"
})]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal virtual void setBigDecimalInternal(int a, BigDecimal b)
        {
            int num = a - 1;
            if (num < 0 || a > this.numberOfBindPositions)
            {
                DatabaseError.throwSqlException(3);
            }
            if (b == null)
            {
                this.currentRowBinders[num] = this.theVarnumNullBinder;
            }
            else
            {
                this.currentRowBinders[num] = this.theBigDecimalBinder;
                if (this.parameterBigDecimal == null)
                {
                    this.parameterBigDecimal = (BigDecimal[][])ByteCodeHelper.multianewarray(typeof(BigDecimal[][]).TypeHandle, new int[]
                    {
                    this.numberOfBindRowsAllocated,
                     this.numberOfBindPositions
                    });
                }
                this.parameterBigDecimal[this.currentRank][num] = b;
            }
            this.currentRowCharLens[num] = 0;
        }

        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [Throws(new string[]
{
"java.sql.SQLException"
})]
        public virtual void setBigDecimal(int i, BigDecimal bd)
        {
            this.setBigDecimalInternal(i, bd);
        }

        /// <summary>
        /// Chooses how to send a string. Null and empty strings bind as null. Short strings bind
        /// directly, some long SQL strings go as a character stream, and the rest go through a
        /// temporary CLOB.
        /// </summary>
        [Throws(new string[]
{
"java.sql.SQLException"
})]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal virtual void setStringInternal(int a, string b)
        {
            int num = a - 1;
            if (num < 0 || a > this.numberOfBindPositions)
            {
                DatabaseError.throwSqlException(3);
            }
            // The length counts UTF-16 chars, not encoded bytes, so the byte limits below are
            // compared with a char count until encodedByteLength is called.
            int num2 = (b == null) ? 0 : java.lang.String.instancehelper_length(b);
            if (num2 == 0)
            {
                this.basicBindNullString(a);
            }
            else if (this.currentRowFormOfUse[a - 1] == 1)
            {
                if (this.sqlKind == 1 || this.sqlKind == 4)
                {
                    // When sqlKind is 1 or 4, a string longer than maxVcsBytesPlsql chars goes
                    // straight to a CLOB. So does one longer than maxVcsCharsPlsql when the server
                    // char set is fixed width.
                    if (num2 > this.maxVcsBytesPlsql || (num2 > this.maxVcsCharsPlsql && this.isServerCharSetFixedWidth))
                    {
                        this.setStringForClobCritical(a, b);
                    }
                    else if (num2 > this.maxVcsCharsPlsql)
                    {
                        int num3 = this.connection.conversion.encodedByteLength(b, false);
                        if (num3 > this.maxVcsBytesPlsql)
                        {
                            this.setStringForClobCritical(a, b);
                        }
                        else
                        {
                            this.basicBindString(a, b);
                        }
                    }
                    else
                    {
                        this.basicBindString(a, b);
                    }
                }
                else if (num2 <= this.maxVcsCharsSql)
                {
                    this.basicBindString(a, b);
                }
                else if (num2 <= this.maxStreamCharsSql)
                {
                    this.basicBindCharacterStream(a, new StringReader(b), num2);
                }
                else
                {
                    this.setStringForClobCritical(a, b);
                }
            }
            else if (this.sqlKind == 1 || this.sqlKind == 4)
            {
                // Same three-way check as the char set branch, but against maxVcsNCharsPlsql and
                // the NChar fixed-width flag.
                if (num2 > this.maxVcsBytesPlsql || (num2 > this.maxVcsNCharsPlsql && this.isServerNCharSetFixedWidth))
                {
                    this.setStringForClobCritical(a, b);
                }
                else if (num2 > this.maxVcsNCharsPlsql)
                {
                    int num4 = this.connection.conversion.encodedByteLength(b, true);
                    if (num4 > this.maxVcsBytesPlsql)
                    {
                        this.setStringForClobCritical(a, b);
                    }
                    else
                    {
                        this.basicBindString(a, b);
                    }
                }
                else
                {
                    this.basicBindString(a, b);
                }
            }
            else if (num2 <= this.maxVcsCharsSql)
            {
                this.basicBindString(a, b);
            }
            else if (num2 <= this.maxStreamNCharsSql)
            {
                this.setStringForClobCritical(a, b);
            }
            else
            {
                this.setStringForClobCritical(a, b);
            }
        }

        /// <summary>
        /// Selects the VARCHAR null binder; the position is not checked here, so callers must pass
        /// one that is already in range.
        /// </summary>
        [Throws(new string[]
{
"java.sql.SQLException"
})]
        internal virtual void basicBindNullString(int a)
        {
            int num = a - 1;
            this.currentRowBinders[num] = this.theVarcharNullBinder;
            // When sqlKind is 1 or 4, the null is given the statement's minVcsBindSize as its
            // length; other statements record a length of 1.
            if (this.sqlKind == 1 || this.sqlKind == 4)
            {
                this.currentRowCharLens[num] = this.minVcsBindSize;
                return;
            }
            this.currentRowCharLens[num] = 1;
        }

        /// <summary>
        /// Writes the whole string into a new temporary CLOB and binds that CLOB at the position;
        /// it is the fallback for strings too long to bind directly.
        /// </summary>
        [Throws(new string[]
{
"java.sql.SQLException"
})]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal virtual void setStringForClobCritical(int a, string b)
        {
            // The connection is locked before the statement, the same order used by
            // setARRAYInternal.
            lock (this.connection)
            {
                lock (this)
                {
                    // The CLOB takes this position's form of use, so NChar positions receive an
                    // NChar CLOB.
                    CLOB clob = CLOB.createTemporary((Connection)this.connection, true, 10, this.currentRowFormOfUse[a - 1]);
                    // LOB offsets start at 1, so the string is written from the first character.
                    clob.setString(1L, b);
                    // The CLOB is registered with addToTempLobsToFree before it is bound.
                    this.addToTempLobsToFree(clob);
                    this.setCLOBInternal(a, clob);
                }
            }
        }

        /// <summary>
        /// Stores the string in parameterString and records its length plus one as the bind length;
        /// the caller has already checked the position and the length limits.
        /// </summary>
        [Throws(new string[]
{
"java.sql.SQLException"
})]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal virtual void basicBindString(int a, string b)
        {
            int num = a - 1;
            this.currentRowBinders[num] = this.theStringBinder;
            int num2 = java.lang.String.instancehelper_length(b);
            // When sqlKind is 1 or 4, the length is raised to at least the connection's
            // minVcsBindSize. With a minimum of 32, a 5-char string records 32 and a 40-char
            // string records 41.
            if (this.sqlKind == 1 || this.sqlKind == 4)
            {
                int num3 = this.connection.minVcsBindSize;
                int num4 = num2 + 1;
                this.currentRowCharLens[num] = ((num4 >= num3) ? num4 : num3);
            }
            else
            {
                this.currentRowCharLens[num] = num2 + 1;
            }
            if (this.parameterString == null)
            {
                this.parameterString = (string[][])ByteCodeHelper.multianewarray(typeof(string[][]).TypeHandle, new int[]
                {
                this.numberOfBindRowsAllocated,
                 this.numberOfBindPositions
                });
            }
            this.parameterString[this.currentRank][num] = b;
        }

        /// <summary>
        /// Binds a Reader of c chars through the long stream binder after ConvertStream turns it
        /// into an InputStream, using the position's form of use.
        /// </summary>
        [Throws(new string[]
{
"java.sql.SQLException"
})]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal virtual void basicBindCharacterStream(int a, Reader b, int c)
        {
            int num = a - 1;
            this.currentRowBinders[num] = this.theLongStreamBinder;
            if (this.parameterStream == null)
            {
                this.parameterStream = (InputStream[][])ByteCodeHelper.multianewarray(typeof(InputStream[][]).TypeHandle, new int[]
                {
                this.numberOfBindRowsAllocated,
                 this.numberOfBindPositions
                });
            }
            this.parameterStream[this.currentRank][num] = this.connection.conversion.ConvertStream(b, 7, c, this.currentRowFormOfUse[num]);
            // The length is zero because the stream carries the data and its length was passed to
            // ConvertStream.
            this.currentRowCharLens[num] = 0;
        }

        /// <summary>
        /// Synchronized public entry point; all routing by length and form of use happens in
        /// setStringInternal.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [Throws(new string[]
{
"java.sql.SQLException"
})]
        public virtual void setString(int i, string str)
        {
            this.setStringInternal(i, str);
        }

        /// <summary>
        /// Stores the CLOB's byte image, not its contents, so only the LOB reference is sent with
        /// the row.
        /// </summary>
        [Throws(new string[]
{
"java.sql.SQLException"
})]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal virtual void setCLOBInternal(int a, CLOB b)
        {
            int num = a - 1;
            if (num < 0 || a > this.numberOfBindPositions)
            {
                DatabaseError.throwSqlException(3);
            }
            // The length is reset before the null check, so both the null and the non-null paths
            // record zero.
            this.currentRowCharLens[num] = 0;
            if (b == null)
            {
                this.currentRowBinders[num] = this.theClobNullBinder;
            }
            else
            {
                this.currentRowBinders[num] = this.theClobBinder;
                if (this.parameterDatum == null)
                {
                    this.parameterDatum = (byte[][][])ByteCodeHelper.multianewarray(typeof(byte[][][]).TypeHandle, new int[]
                    {
                    this.numberOfBindRowsAllocated,
                     this.numberOfBindPositions
                    });
                }
                this.parameterDatum[this.currentRank][num] = b.getBytes();
            }
        }

        /// <summary>
        /// Public and not synchronized itself. Null and empty strings become setNull with type code
        /// 1, which is java.sql.Types.CHAR.
        /// </summary>
        [Throws(new string[]
{
"java.sql.SQLException"
})]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public virtual void setStringForClob(int i, string str)
        {
            if (str == null)
            {
                this.setNull(i, 1);
                return;
            }
            int num = java.lang.String.instancehelper_length(str);
            if (num == 0)
            {
                this.setNull(i, 1);
                return;
            }
            // Only the char limit for the statement kind is checked. Strings within it go through
            // the normal setStringInternal routing, and longer ones skip the stream and byte-count
            // checks and go straight to a temporary CLOB.
            if (this.sqlKind == 1 || this.sqlKind == 4)
            {
                if (num <= this.maxVcsCharsPlsql)
                {
                    this.setStringInternal(i, str);
                    return;
                }
                this.setStringForClobCritical(i, str);
                return;
            }
            else
            {
                if (num <= this.maxVcsCharsSql)
                {
                    this.setStringInternal(i, str);
                    return;
                }
                this.setStringForClobCritical(i, str);
                return;
            }
        }

        /// <summary>
        /// Binds a string for the fixed CHAR binder. Unlike setString, an empty string here is
        /// bound as a value with length 1, not as null.
        /// </summary>
        [Throws(new string[]
{
"java.sql.SQLException"
})]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal virtual void setFixedCHARInternal(int a, string b)
        {
            int num = a - 1;
            if (num < 0 || a > this.numberOfBindPositions)
            {
                DatabaseError.throwSqlException(3);
            }
            int num2 = 0;
            if (b != null)
            {
                num2 = java.lang.String.instancehelper_length(b);
            }
            // Strings longer than 32766 chars raise SQL error 157 before any binder is chosen.
            if (num2 > 32766)
            {
                DatabaseError.throwSqlException(157);
            }
            if (b == null)
            {
                this.currentRowBinders[num] = this.theFixedCHARNullBinder;
                this.currentRowCharLens[num] = 1;
                return;
            }
            this.currentRowBinders[num] = this.theFixedCHARBinder;
            // The recorded length is the char count plus one, so "AB" records 3 and the null case
            // records 1.
            this.currentRowCharLens[num] = num2 + 1;
            if (this.parameterString == null)
            {
                this.parameterString = (string[][])ByteCodeHelper.multianewarray(typeof(string[][]).TypeHandle, new int[]
                {
                this.numberOfBindRowsAllocated,
                 this.numberOfBindPositions
                });
            }
            this.parameterString[this.currentRank][num] = b;
        }

        [Throws(new string[]
{
"java.sql.SQLException"
})]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public virtual void setFixedCHAR(int i, string str)
        {
            this.setFixedCHARInternal(i, str);
        }

        /// <summary>
        /// This statement class has no cursor binding, so every call raises SQL error 23 and
        /// nothing is bound.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[]
{
"java.sql.SQLException"
})]
        internal virtual void setCursorInternal(int a, ResultSet b)
        {
            throw DatabaseError.newSqlException(23);
        }

        /// <summary>
        /// Synchronized and marked obsolete; it only forwards to setCursorInternal.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Obsolete]
		[Throws(new string[]
{
"java.sql.SQLException"
})]
        public virtual void setCursor(int i, ResultSet rs)
        {
            this.setCursorInternal(i, rs);
        }

        /// <summary>
        /// A ROWID is bound like a BINARY_DOUBLE: a null binder for null, otherwise its byte image
        /// in parameterDatum and a length of zero.
        /// </summary>
        [Throws(new string[]
{
"java.sql.SQLException"
})]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal virtual void setROWIDInternal(int a, ROWID b)
        {
            int num = a - 1;
            if (num < 0 || a > this.numberOfBindPositions)
            {
                DatabaseError.throwSqlException(3);
            }
            if (b == null)
            {
                this.currentRowBinders[num] = this.theRowidNullBinder;
            }
            else
            {
                this.currentRowBinders[num] = this.theRowidBinder;
                if (this.parameterDatum == null)
                {
                    this.parameterDatum = (byte[][][])ByteCodeHelper.multianewarray(typeof(byte[][][]).TypeHandle, new int[]
                    {
                    this.numberOfBindRowsAllocated,
                     this.numberOfBindPositions
                    });
                }
                this.parameterDatum[this.currentRank][num] = b.getBytes();
            }
            this.currentRowCharLens[num] = 0;
        }

        /// <summary>
        /// Synchronized public entry point for ROWID binds.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [Throws(new string[]
{
"java.sql.SQLException"
})]
        public virtual void setROWID(int i, ROWID rowid)
        {
            this.setROWIDInternal(i, rowid);
        }

        /// <summary>
        /// Unlike the other setters, a null array is not bound as null; it raises SQL error 68.
        /// </summary>
        [Throws(new string[]
{
"java.sql.SQLException"
})]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal virtual void setARRAYInternal(int a, ARRAY b)
        {
            int num = a - 1;
            if (num < 0 || a > this.numberOfBindPositions)
            {
                DatabaseError.throwSqlException(3);
            }
            if (b == null)
            {
                DatabaseError.throwSqlException(68);
                return;
            }
            lock (this.connection)
            {
                lock (this)
                {
                    // setArrayCritical receives the zero-based slot, not the 1-based position that
                    // the other internal setters take.
                    this.setArrayCritical(num, b);
                    this.currentRowCharLens[num] = 0;
                }
            }
        }

        /// <summary>
        /// Accepts only ARRAY instances; any other java.sql.Array implementation fails at the cast
        /// before a bind is attempted.
        /// </summary>
        [Throws(new string[]
{
"java.sql.SQLException"
})]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal virtual void setArrayInternal(int a, java.sql.Array b)
        {
            this.setARRAYInternal(a, (ARRAY)b);
        }

		/// <summary>
		/// An ARRAY without a descriptor raises SQL error 61. Otherwise its byte image goes to
		/// parameterDatum and its collection type goes to parameterOtype at the same row and slot,
		/// for the named type binder.
		/// </summary>
		[Throws(new string[]
{
"java.sql.SQLException"
})]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal virtual void setArrayCritical(int a, ARRAY b)
        {
            ArrayDescriptor descriptor = b.getDescriptor();
            if (descriptor == null)
            {
                DatabaseError.throwSqlException(61);
            }
            this.currentRowBinders[a] = this.theNamedTypeBinder;
            if (this.parameterDatum == null)
            {
                this.parameterDatum = (byte[][][])ByteCodeHelper.multianewarray(typeof(byte[][][]).TypeHandle, new int[]
                {
                this.numberOfBindRowsAllocated,
                 this.numberOfBindPositions
                });
            }
            this.parameterDatum[this.currentRank][a] = b.toBytes();
            OracleTypeCOLLECTION oracleTypeCOLLECTION = descriptor.getOracleTypeCOLLECTION();
            oracleTypeCOLLECTION.getTOID();
            if (this.parameterOtype == null)
            {
                this.parameterOtype = (OracleTypeADT[][])ByteCodeHelper.multianewarray(typeof(OracleTypeADT[][]).TypeHandle, new int[]
                {
                this.numberOfBindRowsAllocated,
                 this.numberOfBindPositions
                });
            }
            // parameterOtype is allocated with the same row and position sizes as parameterDatum,
            // so the byte image and the type stay paired by index.
            this.parameterOtype[this.currentRank][a] = oracleTypeCOLLECTION;
        }
    }
}
