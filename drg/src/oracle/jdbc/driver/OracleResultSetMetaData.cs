/*
 * Reports JDBC column metadata for a statement's result by reading the statement's described
 * column accessors. Every constructor calls describe() on the statement before anything else, so
 * that the description array exists when column methods run. Each per-column method first turns
 * the caller's 1-based index into an array slot with getValidColumnIndex, then reads that slot
 * from getDescription(). getColumnType maps the internal describe type to a java.sql.Types code.
 * getColumnTypeName, isCaseSensitive, isSearchable and isCurrency build on that code rather than
 * on the raw describe type. The begin column offset hides leading internal columns, so both index
 * mapping and column count account for it.
 */
#pragma warning disable 1591

namespace oracle.jdbc.driver
{
	using global::IKVM.Attributes;
	using global::System;
	using global::System.Runtime.CompilerServices;

	[Implements(new string[] {
		"oracle.jdbc.internal.OracleResultSetMetaData"
	})]
	public class OracleResultSetMetaData : global::java.lang.Object, global::java.sql.Wrapper, global::java.sql.ResultSetMetaData, global::oracle.jdbc.OracleResultSetMetaData, global::oracle.jdbc.@internal.OracleResultSetMetaData
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] {
			0, 200, 103, 135, 134, 199
		})]
		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public OracleResultSetMetaData(global::oracle.jdbc.driver.PhysicalConnection pc, global::oracle.jdbc.driver.OracleStatement os)
			: base()
		{
			// The connection's v8Compatible flag is later read by getColumnType and
			// getColumnTypeName, so the same describe type can report different codes and names
			// depending on this connection.
			connection = pc;
			statement = os;
			// describe() must run before any getDescription() call; every constructor that takes a
			// statement or result set does this first.
			os.describe();
			m_beginColumnIndex = 0;
		}

		// Holds the v8Compatible flag and the type maps used when resolving named object types.
		// Type-code decisions read statement.connection.j2ee13Compliant instead.
		internal global::oracle.jdbc.driver.PhysicalConnection connection;

		internal global::oracle.jdbc.driver.OracleStatement statement;

		// Count of leading described columns that the caller does not see; it shifts every index
		// and reduces getColumnCount.
		internal int m_beginColumnIndex;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:37_PST_2008";

		[ModifiersAttribute((global::IKVM.Attributes.Modifiers)26)]
		private static global::System.String _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] {
			160, 240, 168, 238, 69, 191, 160, 165, 162, 163, 
			194, 191, 19, 130, 162, 163, 163, 163, 163, 163, 
			195, 212, 163, 163, 163, 166, 166, 195, 179, 210, 
			99, 137, 135, 194, 166, 163, 163
		})]
		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual int getColumnType(int i)
		{
			// Throws SQLException for an index outside the visible columns, so num is always a
			// valid slot in the description array.
			int num = getValidColumnIndex(i);
			int num2 = getDescription()[num].describeType;
			switch (num2)
			{
			case 1:
				return 12;
			case 2:
			case 6:
				// A column with nonzero precision and scale -127 reports Types.FLOAT (6) only
				// under J2EE 1.3 compliance. Otherwise it reports NUMERIC (2), as a plain number
				// would.
				if (statement.connection.j2ee13Compliant && getDescription()[num].precision != 0 && getDescription()[num].scale == -127)
				{
					return 6;
				}
				return 2;
			case 8:
				return -1;
			case 12:
				// Without v8 compatibility this describe type reports Types.DATE (91); with it,
				// Types.TIMESTAMP (93).
				if (!connection.v8Compatible)
				{
					return 91;
				}
				return 93;
			case 23:
				return -3;
			case 24:
				return -4;
			case 96:
				return 1;
			case 100:
				return 100;
			case 101:
				return 101;
			case 102:
				return -10;
			case 104:
				return -8;
			case 180:
				return 93;
			case 181:
				return -101;
			case 182:
				return -103;
			case 183:
				return -104;
			case 109:
			{
				// Named object types are resolved through a type descriptor looked up by the
				// type's full name on this connection. The descriptor's own code gives STRUCT,
				// ARRAY, OPAQUE or JAVA_OBJECT.
				global::oracle.jdbc.oracore.OracleNamedType oracleNamedType = (global::oracle.jdbc.oracore.OracleNamedType)getDescription()[num].describeOtype;
				global::oracle.sql.TypeDescriptor typeDescriptor = global::oracle.sql.TypeDescriptor.getTypeDescriptor(oracleNamedType.getFullName(), (global::oracle.jdbc.OracleConnection)connection);
				if (typeDescriptor != null)
				{
					return typeDescriptor.getTypeCode();
				}
				global::oracle.jdbc.driver.DatabaseError.throwSqlException(60);
				return -1;
			}
			case 112:
				return 2005;
			case 113:
				return 2004;
			case 114:
				return -13;
			case 111:
				return 2006;
			case 231:
				return -102;
			// Unlisted describe types report Types.OTHER (1111).
			default:
				return 1111;
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] {
			160, 140, 136
		})]
		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual global::System.String getColumnName(int i)
		{
			int num = getValidColumnIndex(i);
			// Names come from getDescriptionWithNames, not getDescription, so the column names are
			// fetched along with the description.
			return statement.getDescriptionWithNames()[num].columnName;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(243)]
		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual global::System.String getColumnLabel(int i)
		{
			// Labels are not tracked apart from names; the label is always the column name.
			return getColumnName(i);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] {
			161, 242, 168, 142, 255, 160, 151, 70, 198, 159, 
			1, 134, 198, 166, 166, 166, 166, 166, 166, 166, 
			166, 166, 166, 166, 198, 191, 20, 166, 198, 179, 
			140, 131, 147, 100, 170, 250, 70, 141, 132, 191, 
			6, 100, 170, 198, 230, 69, 166
		})]
		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual global::System.String getColumnClassName(int i)
		{
			int num = getValidColumnIndex(i);
			int num2 = getDescription()[num].describeType;
			switch (num2)
			{
			case 1:
			case 8:
			case 96:
			case 999:
				return "java.lang.String";
			case 2:
			case 6:
				// Unlike getColumnType, this check ignores j2ee13Compliant. For example, precision
				// 126 with scale -127 gives java.lang.Double even when getColumnType reports
				// NUMERIC.
				if (getDescription()[num].precision != 0 && getDescription()[num].scale == -127)
				{
					return "java.lang.Double";
				}
				return "java.math.BigDecimal";
			case 12:
				return "java.sql.Timestamp";
			case 23:
			case 24:
				return "byte[]";
			case 104:
				return "oracle.sql.ROWID";
			case 112:
				return "oracle.sql.CLOB";
			case 113:
				return "oracle.sql.BLOB";
			case 114:
				return "oracle.sql.BFILE";
			case 102:
				return "OracleResultSet";
			case 180:
				return "oracle.sql.TIMESTAMP";
			case 181:
				return "oracle.sql.TIMESTAMPTZ";
			case 183:
				return "oracle.sql.INTERVALDS";
			case 111:
				return "oracle.sql.REF";
			case 182:
				return "oracle.sql.INTERVALYM";
			case 231:
				return "oracle.sql.TIMESTAMPLTZ";
			case 109:
				// Named object types are routed by the Types code that getColumnType resolves.
				// That call repeats the index check and the type-descriptor lookup.
				switch (getColumnType(i))
				{
				case 2008:
				{
					global::oracle.jdbc.oracore.OracleNamedType oracleNamedType = (global::oracle.jdbc.oracore.OracleNamedType)getDescription()[num].describeOtype;
					// The Java-object type map can bind the type's full name to a class. If
					// nothing is bound, the class name comes from StructDescriptor using the
					// schema and simple name.
					global::java.util.Map javaObjectTypeMap = connection.getJavaObjectTypeMap();
					if (javaObjectTypeMap != null)
					{
						global::java.lang.Class cls = (global::java.lang.Class)javaObjectTypeMap.get(oracleNamedType.getFullName());
						if (cls != null)
						{
							return cls.getName();
						}
					}
					return global::oracle.sql.StructDescriptor.getJavaObjectClassName((global::java.sql.Connection)connection, oracleNamedType.getSchemaName(), oracleNamedType.getSimpleName());
				}
				case 2002:
				{
					// A STRUCT uses the class bound in the connection's user type map when there
					// is one; otherwise it falls back to the generic STRUCT class name.
					global::java.util.Map typeMap = connection.getTypeMap();
					if (typeMap != null)
					{
						global::java.lang.Class cls2 = (global::java.lang.Class)typeMap.get(((global::oracle.jdbc.oracore.OracleNamedType)getDescription()[num].describeOtype).getFullName());
						if (cls2 != null)
						{
							return cls2.getName();
						}
					}
					return "oracle.sql.STRUCT";
				}
				case 2007:
					return "oracle.sql.OPAQUE";
				case 2003:
					return "oracle.sql.ARRAY";
				default:
					global::oracle.jdbc.driver.DatabaseError.throwSqlException(1);
					break;
				}
				return "oracle.sql.REF";
			default:
				// Describe types not listed have no known Java class, so null is returned.
				return null;
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] {
			160, 197, 104, 142
		})]
		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual int getScale(int i)
		{
			int num = getValidColumnIndex(i);
			int num2 = getDescription()[num].scale;
			// Scale -127 marks the float-like numbers seen in getColumnType; under J2EE 1.3
			// compliance it is reported as 0, otherwise it is passed through unchanged.
			if (num2 == -127 && statement.connection.j2ee13Compliant)
			{
				return 0;
			}
			return num2;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] {
			160, 90, 136
		})]
		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual int isNullable(int i)
		{
			int num = getValidColumnIndex(i);
			// Returns ResultSetMetaData.columnNoNulls (0) or columnNullable (1);
			// columnNullableUnknown is never returned.
			if (!getDescription()[num].nullable)
			{
				return 0;
			}
			return 1;
		}

		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual bool isSigned(int i)
		{
			return true;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] {
			160, 115, 136
		})]
		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual int getColumnDisplaySize(int i)
		{
			int num = getValidColumnIndex(i);
			// Display size is the described maximum length as is, with no per-type adjustment.
			return getDescription()[num].describeMaxLength;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] {
			161, 92, 136, 191, 160, 218, 166, 166, 166, 166, 
			166, 166, 166, 166, 198, 166, 186, 166, 166, 166, 
			166, 166, 166, 166, 166, 230, 73, 104, 179, 233, 
			71, 104, 179, 233, 70
		})]
		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual global::System.String getColumnTypeName(int i)
		{
			// The name is chosen from the JDBC code, not the raw describe type, so every describe
			// type that maps to one code shares one name.
			int columnType = getColumnType(i);
			switch (columnType)
			{
			case 1:
				return "CHAR";
			case 12:
				return "VARCHAR2";
			case -1:
				return "LONG";
			case -3:
				return "RAW";
			case -4:
				return "LONG RAW";
			case 2:
				return "NUMBER";
			case 6:
				return "FLOAT";
			case 100:
				return "BINARY_FLOAT";
			case 101:
				return "BINARY_DOUBLE";
			case 91:
				return "DATE";
			case 93:
				// Code 93 can come from describe type 180, or from describe type 12 under v8
				// compatibility. With v8 compatibility both read as DATE; without it, only 180
				// reaches here and reads as TIMESTAMP.
				if (!connection.v8Compatible)
				{
					return "TIMESTAMP";
				}
				return "DATE";
			case -101:
				return "TIMESTAMPTZ";
			case -102:
				return "TIMESTAMPLTZ";
			case -8:
				return "ROWID";
			case -10:
				return "REFCURSOR";
			case 2004:
				return "BLOB";
			case 2005:
				return "CLOB";
			case -13:
				return "BFILE";
			case -104:
				return "INTERVALDS";
			case -103:
				return "INTERVALYM";
			case 2008:
			case 2002:
			case 2007:
			case 2003:
			{
				// Object, collection and reference columns report their SQL type's full name from
				// the described type, not a fixed string.
				int num = getValidColumnIndex(i);
				global::oracle.jdbc.oracore.OracleTypeADT oracleTypeADT2 = (global::oracle.jdbc.oracore.OracleTypeADT)getDescription()[num].describeOtype;
				return oracleTypeADT2.getFullName();
			}
			case 2006:
			{
				int num = getValidColumnIndex(i);
				global::oracle.jdbc.oracore.OracleTypeADT oracleTypeADT2 = (global::oracle.jdbc.oracore.OracleTypeADT)getDescription()[num].describeOtype;
				return oracleTypeADT2.getFullName();
			}
			default:
				return null;
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] {
			162, 115, 136
		})]
		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual bool isNCHAR(int i)
		{
			int num = getValidColumnIndex(i);
			// A form-of-use value of 2 marks the column as national character data.
			return getDescription()[num].formOfUse == 2;
		}

		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual global::System.String getSchemaName(int i)
		{
			return "";
		}

		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual global::System.String getTableName(int i)
		{
			return "";
		}

		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual global::System.String getCatalogName(int i)
		{
			return "";
		}

		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual bool isReadOnly(int i)
		{
			return false;
		}

		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual bool isWritable(int i)
		{
			return true;
		}

		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual bool isDefinitelyWritable(int i)
		{
			return false;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] {
			160, 165, 168, 142, 223, 19, 194, 198, 174
		})]
		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual int getPrecision(int i)
		{
			int num = getValidColumnIndex(i);
			// Precision depends on the describe type. Types 1 and 96 give their maximum length,
			// types 8 and 24 give Int32.MaxValue, and the LOB types 112 and 113 give -1. All other
			// types give the described precision.
			switch (getDescription()[num].describeType)
			{
			case 1:
			case 96:
				return getDescription()[num].describeMaxLength;
			default:
				return getDescription()[num].precision;
			case 8:
			case 24:
				return 2147483647;
			case 112:
			case 113:
				return -1;
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] {
			107, 136
		})]
		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual bool isCaseSensitive(int i)
		{
			int columnType = getColumnType(i);
			// Only CHAR, VARCHAR and LONGVARCHAR codes count as case sensitive.
			if (columnType == 1 || columnType == 12 || columnType == -1)
			{
				return true;
			}
			return false;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] {
			90, 139, 114, 171
		})]
		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		internal virtual int getValidColumnIndex(int columnIndex)
		{
			// Converts a 1-based JDBC index to a description slot. For example, with begin index 1
			// and five described columns, index 1 gives slot 1, and index 5 gives slot 5, which is
			// out of range.
			int num = columnIndex + m_beginColumnIndex - 1;
			if (num >= 0 && num < statement.getNumberOfColumns())
			{
				return num;
			}
			// Both indexes below 1 and indexes past the visible columns end up here.
			global::oracle.jdbc.driver.DatabaseError.throwSqlException(3, "getValidColumnIndex");
			return num;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(751)]
		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		internal virtual global::oracle.jdbc.driver.Accessor[] getDescription()
		{
			// Each call reads the statement's current description rather than a cached copy.
			return statement.getDescription();
		}

		// Leaves connection and statement null and the begin index 0.
		[LineNumberTable(43)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public OracleResultSetMetaData()
			: base()
		{
		}

		[Throws(new global::System.String[] {
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[] {
			20, 200, 103, 135, 134, 199
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal OracleResultSetMetaData(global::oracle.jdbc.driver.PhysicalConnection pc, global::oracle.jdbc.driver.OracleStatement os, int beginColumnIndex)
		{
			connection = pc;
			statement = os;
			os.describe();
			// Lets internal callers hide a chosen number of leading columns.
			m_beginColumnIndex = beginColumnIndex;
		}

		[Throws(new global::System.String[] {
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[] {
			39, 200, 113, 150, 139, 204
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public OracleResultSetMetaData(global::oracle.jdbc.driver.OracleResultSet ors)
			: base()
		{
			statement = (global::oracle.jdbc.driver.OracleStatement)ors.getStatement();
			connection = (global::oracle.jdbc.driver.PhysicalConnection)statement.getConnection();
			statement.describe();
			// The statement and connection come from the result set, and the offset comes from its
			// first user column index, so the result set and this metadata number columns the same
			// way.
			m_beginColumnIndex = ors.getFirstUserColumnIndex();
		}

		[Throws(new global::System.String[] {
			"java.sql.SQLException"
		})]
		[LineNumberTable(115)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual int getColumnCount()
		{
			// Counts only visible columns. For example, 5 described columns with begin index 1
			// give 4.
			return statement.getNumberOfColumns() - m_beginColumnIndex;
		}

		[Throws(new global::System.String[] {
			"java.sql.SQLException"
		})]
		public virtual bool isAutoIncrement(int i)
		{
			return false;
		}

		[HideFromJava]
		global::System.Object global::java.sql.Wrapper.unwrap(global::java.lang.Class a)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSetMetaData.unwrap(Ljava.lang.Class;)Ljava.lang.Object;");
		}

		[HideFromJava]
		bool global::java.sql.Wrapper.isWrapperFor(global::java.lang.Class a)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleResultSetMetaData.isWrapperFor(Ljava.lang.Class;)Z");
		}

		[Throws(new global::System.String[] {
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[] {
			121, 168
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual bool isSearchable(int i)
		{
			int columnType = getColumnType(i);
			// Long, LOB, BFILE, object, collection, reference and ref-cursor codes are not
			// searchable; every other code is.
			if (columnType == -4 || columnType == -1 || columnType == 2004 || columnType == 2005 || columnType == -13 || columnType == 2002 || columnType == 2008 || columnType == 2007 || columnType == 2003 || columnType == 2006 || columnType == -10)
			{
				return false;
			}
			return true;
		}

		[LineNumberTable(new byte[] {
			160, 77, 136
		})]
		[Throws(new global::System.String[] {
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual bool isCurrency(int i)
		{
			int columnType = getColumnType(i);
			// Only the NUMERIC and FLOAT codes from getColumnType are reported as currency.
			if (columnType != 2 && columnType != 6)
			{
				return false;
			}
			return true;
		}
	}
}
