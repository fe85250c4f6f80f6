/*
 * Answers JDBC result-set-style metadata questions about the attributes of one object type,
 * treating each attribute as a column. The constructor pulls the ADT and its attribute type array
 * from the descriptor. Nearly every per-column method first maps the caller's 1-based index
 * through getValidColumnIndex, then inspects `types` at that 0-based position. Three switch tables
 * turn the attribute's type code into an SQL type name, a Java class name and an Oracle class
 * name. Several questions get fixed answers for every column.
 */
using System.Runtime.CompilerServices;

using IKVM.Attributes;

using global::java.lang;
using global::java.sql;
using global::oracle.jdbc;
using global::oracle.jdbc.@internal;
using global::oracle.jdbc.oracore;
using global::oracle.sql;

namespace oracle.jdbc.driver
{
[Implements(new string[] {"oracle.jdbc.internal.StructMetaData"})]
public class StructMetaData : Object, Wrapper, ResultSetMetaData, OracleResultSetMetaData, global::oracle.jdbc.StructMetaData, global::oracle.jdbc.@internal.StructMetaData
{
    // All three are set once by the constructor. `types` holds one entry per attribute, in the
    // order the ADT reports them, and its length is the column count.
    internal StructDescriptor descriptor;
    internal OracleTypeADT otype;
    internal OracleType[] types;
    public const bool TRACE = false;
    public const bool PRIVATE_TRACE = false;
    public const string BUILD_DATE = "Sat_Feb__2_11:39:37_PST_2008";
    [IKVM.Attributes.LineNumberTable(new byte[] {159, 183, 232, 69, 99, 171, 103, 108, 113})]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new string[] {"java.sql.SQLException"})]
    public StructMetaData(StructDescriptor sd)
    {
        // A null descriptor raises a SQLException with error code 1 before any field is set.
        if (sd == null)
            DatabaseError.throwSqlException(1, (object) "illegal operation: descriptor is null");
        this.descriptor = sd;
        this.otype = sd.getOracleTypeADT();
        this.types = this.otype.getAttrTypes();
    }

    [Throws(new string[] {"java.sql.SQLException"})]
    [LineNumberTable(new byte[] {161, 239, 132, 110, 235, 70})]
    [MethodImpl(MethodImplOptions.NoInlining)]
    private int getValidColumnIndex(int index)
    {
        // Maps a 1-based column number to an array position and rejects anything outside the
        // range. With three attributes, 1 gives 0 and 3 gives 2, while 0 or 4 throws error code 3.
        int cIdx = index - 1;
        if (cIdx < 0 || cIdx >= this.types.Length)
            DatabaseError.throwSqlException(3, (object) "getValidColumnIndex");
        return cIdx;
    }

    [Throws(new string[] {"java.sql.SQLException"})]
    [LineNumberTable(new byte[] {123, 136})]
    [MethodImpl(MethodImplOptions.NoInlining)]
    public virtual string getColumnName(int i)
    {
        // The validation is called only for its exception, since its result is not used. The ADT
        // is queried with the caller's `i` unchanged.
        this.getValidColumnIndex(i);
        return this.otype.getAttributeName(i);
    }

    [Throws(new string[] {"java.sql.SQLException"})]
    [LineNumberTable(new byte[] {160, 133, 136})]
    [MethodImpl(MethodImplOptions.NoInlining)]
    public virtual int getColumnType(int i)
    {
        int idx = this.getValidColumnIndex(i);
        return this.types[idx].getTypeCode();
    }

    [Throws(new string[] {"java.sql.SQLException"})]
    [LineNumberTable(66)]
    public virtual int getColumnCount()
    {
        // This counts every attribute, inherited ones included, which is what isInherited relies
        // on.
        return this.types.Length;
    }

    [Throws(new string[] {"java.sql.SQLException"})]
    [LineNumberTable(551)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    public virtual int getLocalColumnCount()
    {
        // The descriptor supplies the count of attributes declared on the type itself.
        return this.descriptor.getLocalAttributeCount();
    }

    [Throws(new string[] {"java.sql.SQLException"})]
    public virtual bool isAutoIncrement(int i)
    {
        return false;
    }

    [Throws(new string[] {"java.sql.SQLException"})]
    public virtual bool isSearchable(int i)
    {
        return false;
    }

    [Throws(new string[] {"java.sql.SQLException"})]
    [LineNumberTable(new byte[] {45, 136})]
    [MethodImpl(MethodImplOptions.NoInlining)]
    public virtual bool isCurrency(int i)
    {
        int idx = this.getValidColumnIndex(i);
        // Only numeric attribute types (NUMBER or FLOAT) report true; every other type reports
        // false.
        return ((Object) this.types[idx] is OracleTypeNUMBER) || ((Object) this.types[idx] is OracleTypeFLOAT);
    }

    [Throws(new string[] {"java.sql.SQLException"})]
    [LineNumberTable(new byte[] {58, 136})]
    [MethodImpl(MethodImplOptions.NoInlining)]
    public virtual bool isCaseSensitive(int i)
    {
        int idx = this.getValidColumnIndex(i);
        // Only CHAR attribute types count as case sensitive.
        return (Object) this.types[idx] is OracleTypeCHAR;
    }

    [Throws(new string[] {"java.sql.SQLException"})]
    public virtual int isNullable(int i)
    {
        // 1 is the JDBC code for a nullable column; every attribute reports it.
        return 1;
    }

    [Throws(new string[] {"java.sql.SQLException"})]
    public virtual bool isSigned(int i)
    {
        // Every attribute reports itself as signed, whatever its type.
        return true;
    }

    [LineNumberTable(new byte[] {91, 136, 111, 117, 111, 149})]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new string[] {"java.sql.SQLException"})]
    public virtual int getColumnDisplaySize(int i)
    {
        int idx = this.getValidColumnIndex(i);
        // Only CHAR and RAW attributes carry a length here. Any other type, numbers and dates
        // included, gives 0.
        if ((Object) this.types[idx] is OracleTypeCHAR)
            return ((OracleTypeCHAR) this.types[idx]).getLength();
        if ((Object) this.types[idx] is OracleTypeRAW)
            return ((OracleTypeRAW) this.types[idx]).getLength();
        return 0;
    }

    [LineNumberTable(157)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new string[] {"java.sql.SQLException"})]
    public virtual string getColumnLabel(int i)
    {
        return this.getColumnName(i);
    }

    [LineNumberTable(new byte[] {160, 77, 136, 111, 149})]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new string[] {"java.sql.SQLException"})]
    public virtual string getSchemaName(int i)
    {
        int idx = this.getValidColumnIndex(i);
        // Only object-typed attributes have a schema; all others give an empty string rather than
        // null.
        if ((Object) this.types[idx] is OracleTypeADT)
            return ((OracleTypeADT) this.types[idx]).getSchemaName();
        return "";
    }

    [LineNumberTable(new byte[] {160, 91, 168})]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new string[] {"java.sql.SQLException"})]
    public virtual int getPrecision(int i)
    {
        int idx = this.getValidColumnIndex(i);
        return this.types[idx].getPrecision();
    }

    [Throws(new string[] {"java.sql.SQLException"})]
    [LineNumberTable(new byte[] {160, 103, 168})]
    [MethodImpl(MethodImplOptions.NoInlining)]
    public virtual int getScale(int i)
    {
        int idx = this.getValidColumnIndex(i);
        return this.types[idx].getScale();
    }

    [Throws(new string[] {"java.sql.SQLException"})]
    public virtual string getTableName(int i)
    {
        // The table name and the catalog name are always null for object attributes.
        return (string) null;
    }

    [Throws(new string[] {"java.sql.SQLException"})]
    public virtual string getCatalogName(int i)
    {
        return (string) null;
    }

    [Throws(new string[] {"java.sql.SQLException"})]
    [LineNumberTable(new byte[] {160, 152, 104, 232, 69, 223, 160, 192, 166, 166, 166, 166, 166, 166, 166, 166, 166, 166, 166, 166, 166, 166, 166, 166, 166, 230, 73, 181, 255, 15, 69})]
    [MethodImpl(MethodImplOptions.NoInlining)]
    public virtual string getColumnTypeName(int i)
    {
        // getColumnType already validates `i`, so the second call only recovers the 0-based
        // position needed by the object and REF cases below.
        int colType = this.getColumnType(i);
        int idx = this.getValidColumnIndex(i);
        switch (colType)
        {
            case -104:
                return "INTERVALDS";
            case -103:
                return "INTERVALYM";
            case -102:
                return "TIMESTAMPLTZ";
            case -101:
                return "TIMESTAMPTZ";
            case -13:
                return "BFILE";
            case -2:
                return "RAW";
            case 1:
                return "CHAR";
            case 2:
                return "NUMBER";
            case 3:
                return "DECIMAL";
            case 6:
                return "FLOAT";
            case 8:
                return "DOUBLE";
            case 12:
                return "VARCHAR";
            case 91:
                return "DATE";
            case 93:
                return "TIMESTAMP";
            case 100:
                return "BINARY_FLOAT";
            case 101:
                return "BINARY_DOUBLE";
            // Code 1111, like any code not listed, yields null.
            case 1111:
                return (string) null;
            case 2002:
            case 2003:
            case 2007:
            case 2008:
                // These four codes take the name from the attribute's own type, so the entry at
                // `idx` must be an OracleTypeADT or the cast throws.
                return ((OracleTypeADT) this.types[idx]).getFullName();
            case 2004:
                return "BLOB";
            case 2005:
                return "CLOB";
            case 2006:
                // The referenced type's full name follows a "REF " prefix, so a type named S.T
                // yields "REF S.T".
                return "REF " + ((OracleTypeREF) this.types[idx]).getFullName();
            default:
                return (string) null;
        }
    }

    [Throws(new string[] {"java.sql.SQLException"})]
    public virtual bool isReadOnly(int i)
    {
        // All three writability questions answer false for every column.
        return false;
    }

    [Throws(new string[] {"java.sql.SQLException"})]
    public virtual bool isWritable(int i)
    {
        return false;
    }

    [Throws(new string[] {"java.sql.SQLException"})]
    public virtual bool isDefinitelyWritable(int i)
    {
        return false;
    }

    [LineNumberTable(new byte[] {161, 11, 232, 69, 255, 160, 155, 70, 166, 230, 73, 166, 166, 166, 166, 166, 166, 166, 166, 166, 230, 69, 166, 166, 166, 230, 69})]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new string[] {"java.sql.SQLException"})]
    public virtual string getColumnClassName(int i)
    {
        // The table differs from the one above in places. Codes 2, 3, 6 and 8 all give
        // java.math.BigDecimal, 91 gives java.sql.Timestamp, and 100 and 101 fall to the default
        // null.
        switch (this.getColumnType(i))
        {
            case -104:
                return "oracle.sql.INTERVALDS";
            case -103:
                return "oracle.sql.INTERVALYM";
            case -102:
                return "oracle.sql.TIMESTAMPLTZ";
            case -101:
                return "oracle.sql.TIMESTAMPTZ";
            case -13:
                return "oracle.sql.BFILE";
            case -2:
                return "byte[]";
            case 1:
                return "java.lang.String";
            case 2:
            case 3:
            case 6:
            case 8:
                return "java.math.BigDecimal";
            case 12:
                return "java.lang.String";
            case 91:
                return "java.sql.Timestamp";
            case 93:
                return "oracle.sql.TIMESTAMP";
            case 1111:
                return (string) null;
            case 2002:
                return "oracle.sql.STRUCT";
            case 2003:
                return "oracle.sql.ARRAY";
            case 2004:
                return "oracle.sql.BLOB";
            case 2005:
                return "oracle.sql.CLOB";
            case 2006:
                return "oracle.sql.REF";
            case 2007:
                return "oracle.sql.OPAQUE";
            case 2008:
                return "oracle.sql.STRUCT";
            default:
                return (string) null;
        }
    }

    [LineNumberTable(new byte[] {161, 95, 232, 69, 255, 160, 158, 70, 166, 230, 73, 166, 166, 166, 166, 166, 166, 166, 166, 166, 166, 166, 166, 166, 166, 230, 69})]
    [Throws(new string[] {"java.sql.SQLException"})]
    [MethodImpl(MethodImplOptions.NoInlining)]
    public virtual string getOracleColumnClassName(int i)
    {
        // Groups codes more coarsely than getColumnTypeName. Code 3 gives "NUMBER" here but
        // "DECIMAL" there, and 12 gives "CHAR" rather than "VARCHAR".
        switch (this.getColumnType(i))
        {
            case -104:
                return "INTERVALDS";
            case -103:
                return "INTERVALYM";
            case -102:
                return "TIMESTAMPLTZ";
            case -101:
                return "TIMESTAMPTZ";
            case -13:
                return "BFILE";
            case -2:
                return "RAW";
            case 1:
                return "CHAR";
            case 2:
            case 3:
            case 6:
            case 8:
                return "NUMBER";
            case 12:
                return "CHAR";
            case 91:
                return "DATE";
            case 93:
                return "TIMESTAMP";
            case 1111:
                return (string) null;
            case 2002:
                return "STRUCT";
            case 2003:
                return "ARRAY";
            case 2004:
                return "BLOB";
            case 2005:
                return "CLOB";
            case 2006:
                return "REF";
            case 2007:
                return "OPAQUE";
            case 2008:
                return "JAVA_STRUCT";
            default:
                return (string) null;
        }
    }

    [Throws(new string[] {"java.sql.SQLException"})]
    [LineNumberTable(568)]
    [MethodImpl(MethodImplOptions.NoInlining)]
    public virtual bool isInherited(int i)
    {
        // Inherited attributes come first. With 5 attributes of which 2 are local, columns 1 to 3
        // are inherited and 4 to 5 are not. No index check is made here.
        return i <= this.getColumnCount() - this.getLocalColumnCount();
    }

    [LineNumberTable(new byte[] {161, 216, 232, 69})]
    [MethodImpl(MethodImplOptions.NoInlining)]
    [Throws(new string[] {"java.sql.SQLException"})]
    public virtual string getAttributeJavaName(int i)
    {
        // Unlike getColumnName, the descriptor is given the 0-based position.
        int idx = this.getValidColumnIndex(i);
        return this.descriptor.getAttributeJavaName(idx);
    }

    [Throws(new string[] {"java.sql.SQLException"})]
    [LineNumberTable(new byte[] {162, 1, 136})]
    [MethodImpl(MethodImplOptions.NoInlining)]
    public virtual bool isNCHAR(int i)
    {
        int idx = this.getValidColumnIndex(i);
        return this.types[idx].isNCHAR();
    }

    [HideFromJava]
    object Wrapper.unwrap(Class iface)
    {
        // Both Wrapper methods throw AbstractMethodError on any call, so callers cannot unwrap
        // this object through that interface.
        throw new AbstractMethodError("oracle.jdbc.driver.StructMetaData.unwrap(Ljava.lang.Class;)Ljava.lang.Object;");
    }

    [HideFromJava]
    bool Wrapper.isWrapperFor(Class iface)
    {
        throw new AbstractMethodError("oracle.jdbc.driver.StructMetaData.isWrapperFor(Ljava.lang.Class;)Z");
    }
}
}
