/*
 * Answers JDBC DatabaseMetaData questions for an Oracle connection. Capability questions mostly
 * get fixed constants. Catalog questions are answered by SQL against the ALL_* data dictionary
 * views. The catalog methods turn null patterns into "%", build a query whose optional clauses
 * depend on which arguments were given and on connection settings, and bind values by position.
 * They return the result set after calling closeStatementOnClose on it. Every database call goes
 * through the physical connection captured by the constructor, and the methods marked Synchronized
 * lock the instance, so they run one at a time per metadata object. Newer interface members
 * without an implementation throw AbstractMethodError.
 */
using System;
using java.lang;
namespace oracle.jdbc {
	/// <summary>
	/// One instance serves every metadata call for one connection. It holds that connection and
	/// per-instance copies of the JDBC metadata codes; no other mutable state is kept between
	/// calls.
	/// </summary>
	[global::IKVM.Attributes.ImplementsAttribute(new string[] { "java.sql.DatabaseMetaData" })]
	public class OracleDatabaseMetaData : global::java.lang.Object, global::java.sql.Wrapper, global::java.sql.DatabaseMetaData {
		// Fills the driver identity values. They are returned both by the instance getters
		// (getDriverName, getDriverVersion, getDriverMajorVersion, getDriverMinorVersion,
		// getJDBCMajorVersion, getJDBCMinorVersion) and by the static ...Info twins, so every
		// reader sees the same values.
		static OracleDatabaseMetaData() {
			DRIVER_NAME = "Oracle JDBC driver";
			DRIVER_VERSION = "10.2.0.4.0";
			DRIVER_MAJOR_VERSION = 10;
			DRIVER_MINOR_VERSION = 2;
			// The LOB limit is kept twice, both as 4294967295: as text for getLobPrecision and as
			// a long for getLobMaxLength, which uses it as the cap for servers whose version
			// number is below 10000.
			LOB_MAXSIZE = "4294967295";
			LOB_MAXLENGTH_32BIT = 4294967295;
			_Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		}
		private static string DRIVER_NAME;
		private static string DRIVER_VERSION;
		private static int DRIVER_MAJOR_VERSION;
		private static int DRIVER_MINOR_VERSION;
		private static string LOB_MAXSIZE;
		private static long LOB_MAXLENGTH_32BIT;
		// Physical connection set by the constructor. Every query, version check and setting
		// lookup below reads it, while getConnection hands out its wrapper instead.
		protected internal oracle.jdbc.@internal.OracleConnection connection;
		// Per-instance copies of the JDBC procedure, column, key, type, index and attribute codes,
		// assigned in the constructor. The catalog queries hard-code the same numbers as SQL
		// literals in their DECODE expressions, so changing a field here does not change what
		// those queries return.
		internal int procedureResultUnknown;
		internal int procedureNoResult;
		internal int procedureReturnsResult;
		internal int procedureColumnUnknown;
		internal int procedureColumnIn;
		internal int procedureColumnInOut;
		internal int procedureColumnOut;
		internal int procedureColumnReturn;
		internal int procedureColumnResult;
		internal int procedureNoNulls;
		internal int procedureNullable;
		internal int procedureNullableUnknown;
		internal int columnNoNulls;
		internal int columnNullable;
		internal int columnNullableUnknown;
		// Scope values 0, 1 and 2 match the scope cases handled by getBestRowIdentifier. Pseudo
		// values 1 and 2 match the pseudo_column literals its query emits for indexed columns and
		// for the ROWID row.
		internal const int bestRowTemporary = (int)0;
		internal const int bestRowTransaction = (int)1;
		internal const int bestRowSession = (int)2;
		internal const int bestRowUnknown = (int)0;
		internal const int bestRowNotPseudo = (int)1;
		internal const int bestRowPseudo = (int)2;
		// Version column codes; getVersionColumns emits 0 as pseudo_column for every row it
		// returns.
		internal int versionColumnUnknown;
		internal int versionColumnNotPseudo;
		internal int versionColumnPseudo;
		// Delete-rule codes. The DECODE in keys_query yields 0 for CASCADE, 2 for SET NULL and 1
		// for any other rule, the same numbers these fields receive.
		internal int importedKeyCascade;
		internal int importedKeyRestrict;
		internal int importedKeySetNull;
		internal int typeNoNulls;
		internal int typeNullable;
		internal int typeNullableUnknown;
		// Search predicate codes 0 to 3; getTypeInfo is unsupported, so no query in this class
		// emits them.
		internal int typePredNone;
		internal int typePredChar;
		internal int typePredBasic;
		internal int typeSearchable;
		// getIndexInfo emits type 0 for the table statistics row and type 1 for index rows, the
		// values given to tableIndexStatistic and tableIndexClustered.
		internal short tableIndexStatistic;
		internal short tableIndexClustered;
		internal short tableIndexHashed;
		internal short tableIndexOther;
		internal short attributeNoNulls;
		internal short attributeNullable;
		internal short attributeNullableUnknown;
		// sqlStateXOpen is set to 1 and sqlStateSQL99 to 2 in the constructor.
		internal int sqlStateXOpen;
		internal int sqlStateSQL99;
		// Compile-time switches, both false.
		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		[global::IKVM.Attributes.ModifiersAttribute(global::IKVM.Attributes.Modifiers.Final | global::IKVM.Attributes.Modifiers.Private | global::IKVM.Attributes.Modifiers.Static)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_;
		public const string BUILD_DATE = @"Sat_Feb__2_11:39:33_PST_2008";
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::System.Runtime.CompilerServices.SpecialName]
		public static void dwc() {
		}
		// Casts the internal connection to the public OracleConnection type to reach getUserName.
		// getProcedures and getProcedureColumns uppercase the result and use it as the schema when
		// the caller passes an empty schema pattern.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(110)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual string getUserName() {
			{
				return ((global::oracle.jdbc.OracleConnection)connection).getUserName();
			}
		}
		// Shared by getImportedKeys, getExportedKeys and getCrossReference. Joins each referential
		// constraint (type 'R') to the primary key it references, pairs their columns by position,
		// and adds an equality filter only for each argument supplied. A table counts as supplied
		// when it is non-null; a schema also needs to be non-empty. The caller's orderBy text ends
		// the statement, so it must start with ORDER BY.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 171, 100, 98, 108, 109, 117, 182, 255, 160, 136, 94, 131, 169, 131, 170, 
131, 169, 132, 170, 174, 135 })]
		internal virtual global::java.sql.ResultSet keys_query(string primarySchema, string primaryTable, string foreignSchema, string foreignTable, string orderBy) {
			// Bind positions are handed out in the order the optional clauses are appended:
			// primary table, foreign table, primary schema, foreign schema. A position of 0 means
			// the clause and its bind are both left out.
			int nextIndex = 1;
			int primaryTablePos;
			if (primaryTable != null) {
				primaryTablePos = nextIndex;
				nextIndex++;
			}
			else {
				primaryTablePos = 0;
			}
			// Example: getImportedKeys(null, "HR", "EMP") calls this with only the foreign side
			// set. foreignTablePos becomes 1 and foreignSchemaPos 2, so the placeholders written
			// as :2 and :4 are bound at positions 1 and 2.
			int primaryTableIndex = primaryTablePos;
			int foreignTablePos;
			if (foreignTable != null) {
				foreignTablePos = nextIndex;
				nextIndex++;
			}
			else {
				foreignTablePos = 0;
			}
			int foreignTableIndex = foreignTablePos;
			int primarySchemaPos;
			// Unlike the table names, an empty schema string counts as absent. It widens the
			// search instead of matching an empty owner.
			if (primarySchema != null && global::java.lang.String.instancehelper_length(primarySchema) > 0) {
				primarySchemaPos = nextIndex;
				nextIndex++;
			}
			else {
				primarySchemaPos = 0;
			}
			int primarySchemaIndex = primarySchemaPos;
			int foreignSchemaPos;
			if (foreignSchema != null && global::java.lang.String.instancehelper_length(foreignSchema) > 0) {
				foreignSchemaPos = nextIndex;
				nextIndex++;
			}
			else {
				foreignSchemaPos = 0;
			}
			int foreignSchemaIndex = foreignSchemaPos;
			// The select list follows the JDBC key column layout: catalogs and update_rule are
			// NULL, delete_rule maps CASCADE to 0, SET NULL to 2 and others to 1, and
			// deferrability is 5, 7 or 6 from the deferrable value. Filters compare with '=', so a
			// '%' in a table or schema argument is matched as a literal character, not as a
			// wildcard.
			global::java.sql.PreparedStatement statement = ((global::java.sql.Connection)connection).prepareStatement(new global::java.lang.StringBuffer().append("SELECT NULL AS pktable_cat,\n       p.owner as pktable_schem,\n       p.table_name as pktable_name,\n       pc.column_name as pkcolumn_name,\n       NULL as fktable_cat,\n       f.owner as fktable_schem,\n       f.table_name as fktable_name,\n       fc.column_name as fkcolumn_name,\n       fc.position as key_seq,\n       NULL as update_rule,\n       decode (f.delete_rule, 'CASCADE', 0, 'SET NULL', 2, 1) as delete_rule,\n       f.constraint_name as fk_name,\n       p.constraint_name as pk_name,\n       decode(f.deferrable,       'DEFERRABLE',5      ,'NOT DEFERRABLE',7      , 'DEFERRED', 6      ) deferrability \n      FROM all_cons_columns pc, all_constraints p,\n      all_cons_columns fc, all_constraints f\nWHERE 1 = 1\n").append(primaryTableIndex == 0 ? "" : "  AND p.table_name = :1\n").append(foreignTableIndex == 0 ? "" : "  AND f.table_name = :2\n").append(primarySchemaIndex == 0 ? "" : "  AND p.owner = :3\n").append(foreignSchemaIndex == 0 ? "" : "  AND f.owner = :4\n").append("  AND f.constraint_type = 'R'\n").append("  AND p.owner = f.r_owner\n").append("  AND p.constraint_name = f.r_constraint_name\n").append("  AND p.constraint_type = 'P'\n").append("  AND pc.owner = p.owner\n").append("  AND pc.constraint_name = p.constraint_name\n").append("  AND pc.table_name = p.table_name\n").append("  AND fc.owner = f.owner\n").append("  AND fc.constraint_name = f.constraint_name\n").append("  AND fc.table_name = f.table_name\n").append("  AND fc.position = pc.position\n").append(orderBy).toString());
			// Each bind uses the position computed above, so it lines up with the placeholders
			// actually appended, whatever digit their names carry.
			if (primaryTableIndex != 0) {
				statement.setString(primaryTableIndex, primaryTable);
			}
			if (foreignTableIndex != 0) {
				statement.setString(foreignTableIndex, foreignTable);
			}
			if (primarySchemaIndex != 0) {
				statement.setString(primarySchemaIndex, primarySchema);
			}
			if (foreignSchemaIndex != 0) {
				statement.setString(foreignSchemaIndex, foreignSchema);
			}
			global::oracle.jdbc.@internal.OracleResultSet resultSet = (global::oracle.jdbc.@internal.OracleResultSet)statement.executeQuery();
			// Closing the returned result set also closes this prepared statement. Nothing else
			// here closes it, so the statement stays open until the caller closes the result set.
			resultSet.closeStatementOnClose();
			{
				return resultSet;
			}
		}
		// Makes text fit inside an SQL string literal by doubling single quotes; for example,
		// O'BRIEN becomes O''BRIEN, and null stays null. getTables and getIndexInfo use it where
		// values are spliced into the statement text instead of bound.
		private static string quoteLiteral(string value) {
			return value == null ? null : value.Replace("'", "''");
		}
		// Always returns false, so getLobPrecision always reports "-1"; setGetLobPrecision has an
		// empty body and cannot change this.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public static bool getGetLobPrecision() {
			{
				return false;
			}
		}
		// Assigns the JDBC code fields first, then stores the physical connection found inside the
		// supplied connection; all later metadata calls use that stored reference.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 1, 232, 167, 183, 231, 69, 231, 69, 231, 160, 216, 231, 69, 231, 69, 231, 
69, 231, 69, 231, 69, 231, 69, 231, 69, 231, 69, 231, 69, 231, 161, 78, 
231, 69, 231, 69, 231, 161, 71, 231, 69, 231, 69, 231, 160, 190, 231, 70, 
231, 70, 231, 160, 195, 231, 69, 231, 69, 231, 69, 231, 69, 231, 69, 231, 
69, 231, 160, 158, 231, 69, 231, 69, 231, 69, 231, 162, 24, 231, 75, 231, 
76, 231, 160, 210, 231, 75, 231, 143, 51, 108 })]
		public OracleDatabaseMetaData(global::oracle.jdbc.OracleConnection oracleConnection) {
			// Procedure codes follow the JDBC numbering. getProcedures emits 1 and 2 as
			// procedure_type, and getProcedureColumns emits 1 for IN, 2 for IN/OUT, 4 for OUT and
			// 5 for return values from its own DECODE.
			procedureResultUnknown = (int)0;
			procedureNoResult = (int)1;
			procedureReturnsResult = (int)2;
			procedureColumnUnknown = (int)0;
			procedureColumnIn = (int)1;
			procedureColumnInOut = (int)2;
			procedureColumnOut = (int)4;
			procedureColumnReturn = (int)5;
			procedureColumnResult = (int)3;
			procedureNoNulls = (int)0;
			procedureNullable = (int)1;
			procedureNullableUnknown = (int)2;
			columnNoNulls = (int)0;
			columnNullable = (int)1;
			columnNullableUnknown = (int)2;
			versionColumnUnknown = (int)0;
			versionColumnNotPseudo = (int)1;
			versionColumnPseudo = (int)2;
			importedKeyCascade = (int)0;
			importedKeyRestrict = (int)1;
			importedKeySetNull = (int)2;
			typeNoNulls = (int)0;
			typeNullable = (int)1;
			typeNullableUnknown = (int)2;
			typePredNone = (int)0;
			typePredChar = (int)1;
			typePredBasic = (int)2;
			typeSearchable = (int)3;
			tableIndexStatistic = (short)0;
			tableIndexClustered = (short)1;
			tableIndexHashed = (short)2;
			tableIndexOther = (short)3;
			attributeNoNulls = (short)0;
			attributeNullable = (short)1;
			attributeNullableUnknown = (short)2;
			sqlStateXOpen = (int)1;
			sqlStateSQL99 = (int)2;
			// physicalConnectionWithin is read once here; the stored reference is not refreshed
			// later.
			connection = oracleConnection.physicalConnectionWithin();
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool allProceduresAreCallable() {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool allTablesAreSelectable() {
			{
				return false;
			}
		}
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(96)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual string getURL() {
			{
				// Passes the URL straight from the physical connection.
				return connection.getURL();
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool isReadOnly() {
			{
				return false;
			}
		}
		// Of the four null-ordering answers, only nullsAreSortedLow returns true.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool nullsAreSortedHigh() {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool nullsAreSortedLow() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool nullsAreSortedAtStart() {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool nullsAreSortedAtEnd() {
			{
				return false;
			}
		}
		// The product name is fixed text; the version, by contrast, is asked of the server
		// connection.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual string getDatabaseProductName() {
			{
				return "Oracle";
			}
		}
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(205)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual string getDatabaseProductVersion() {
			{
				// Taken from the connection on each call, not cached.
				return connection.getDatabaseProductVersion();
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual string getDriverName() {
			{
				return DRIVER_NAME;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual string getDriverVersion() {
			{
				return DRIVER_VERSION;
			}
		}
		// Returns the static value, the same one getJDBCMajorVersion and getDriverMajorVersionInfo
		// report.
		public virtual int getDriverMajorVersion() {
			{
				return DRIVER_MAJOR_VERSION;
			}
		}
		public virtual int getDriverMinorVersion() {
			{
				return DRIVER_MINOR_VERSION;
			}
		}
		// No local file storage is reported, either shared or per table.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool usesLocalFiles() {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool usesLocalFilePerTable() {
			{
				return false;
			}
		}
		// Unquoted identifiers are reported as folded to upper case, while quoted identifiers keep
		// mixed case. The catalog queries compare names exactly as passed, without folding, so
		// callers must use the stored case, which is upper case for unquoted names.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsMixedCaseIdentifiers() {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool storesUpperCaseIdentifiers() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool storesLowerCaseIdentifiers() {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool storesMixedCaseIdentifiers() {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsMixedCaseQuotedIdentifiers() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool storesUpperCaseQuotedIdentifiers() {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool storesLowerCaseQuotedIdentifiers() {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool storesMixedCaseQuotedIdentifiers() {
			{
				return true;
			}
		}
		// A double quote is the character used to quote mixed-case identifiers.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual string getIdentifierQuoteString() {
			{
				return "\"";
			}
		}
		// Fixed keyword list returned as a single comma-separated string.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual string getSQLKeywords() {
			{
				return "ACCESS, ADD, ALTER, AUDIT, CLUSTER, COLUMN, COMMENT, COMPRESS, CONNECT, DATE, DROP, EXCLUSIVE, FILE, IDENTIFIED, IMMEDIATE, INCREMENT, INDEX, INITIAL, INTERSECT, LEVEL, LOCK, LONG, MAXEXTENTS, MINUS, MODE, NOAUDIT, NOCOMPRESS, NOWAIT, NUMBER, OFFLINE, ONLINE, PCTFREE, PRIOR, all_PL_SQL_reserved_ words";
			}
		}
		// Fixed lists of JDBC escape functions, comma-separated with no spaces.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual string getNumericFunctions() {
			{
				return "ABS,ACOS,ASIN,ATAN,ATAN2,CEILING,COS,EXP,FLOOR,LOG,LOG10,MOD,PI,POWER,ROUND,SIGN,SIN,SQRT,TAN,TRUNCATE";
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual string getStringFunctions() {
			{
				return "ASCII,CHAR,CONCAT,LCASE,LENGTH,LTRIM,REPLACE,RTRIM,SOUNDEX,SUBSTRING,UCASE";
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual string getSystemFunctions() {
			{
				return "USER";
			}
		}
		// Delegates to DatabaseError.throwUnsupportedFeatureSqlException. The null return is
		// reached only if that helper returns without throwing.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 161, 139, 133 })]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual string getTimeDateFunctions() {
			oracle.jdbc.driver.DatabaseError.throwUnsupportedFeatureSqlException();
			return null;
		}
		// The catalog queries in this class declare '/' as the LIKE escape character, so a pattern
		// such as EMP/_X matches only the literal name EMP_X.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual string getSearchStringEscape() {
			{
				return "//";
			}
		}
		// Characters allowed in unquoted names besides letters, digits and underscore.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual string getExtraNameCharacters() {
			{
				return "$#";
			}
		}
		// Reports that ALTER TABLE can add columns but not drop them.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsAlterTableWithAddColumn() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsAlterTableWithDropColumn() {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsColumnAliasing() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool nullPlusNonNullIsNull() {
			{
				return true;
			}
		}
		// Both overloads answer false for every pair of type codes.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsConvert() {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsConvert(int fromType, int toType) {
			{
				return false;
			}
		}
		// Correlation names, including names that differ from the table name, are reported as
		// supported.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsTableCorrelationNames() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsDifferentTableCorrelationNames() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsExpressionsInOrderBy() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsOrderByUnrelated() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsGroupBy() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsGroupByUnrelated() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsGroupByBeyondSelect() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsLikeEscapeClause() {
			{
				return true;
			}
		}
		// Multiple result sets per statement are not reported; supportsMultipleOpenResults answers
		// false as well.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsMultipleResultSets() {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsMultipleTransactions() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsNonNullableColumns() {
			{
				return true;
			}
		}
		// Entry-level ANSI-92 and the three ODBC grammar levels are claimed; intermediate and full
		// ANSI-92 are not.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsMinimumSQLGrammar() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsCoreSQLGrammar() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsExtendedSQLGrammar() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsANSI92EntryLevelSQL() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsANSI92IntermediateSQL() {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsANSI92FullSQL() {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsIntegrityEnhancementFacility() {
			{
				return true;
			}
		}
		// Full outer joins are reported as supported, which implies the limited form too.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsOuterJoins() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsFullOuterJoins() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsLimitedOuterJoins() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual string getSchemaTerm() {
			{
				return "schema";
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual string getProcedureTerm() {
			{
				return "procedure";
			}
		}
		// Catalogs are not used: the catalog term and separator are empty, getCatalogs returns no
		// rows, and the catalog arguments of getProcedures and getProcedureColumns select packages
		// instead.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual string getCatalogTerm() {
			{
				return "";
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool isCatalogAtStart() {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual string getCatalogSeparator() {
			{
				return "";
			}
		}
		// Schema names are reported usable in every statement kind, catalog names in none.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsSchemasInDataManipulation() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsSchemasInProcedureCalls() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsSchemasInTableDefinitions() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsSchemasInIndexDefinitions() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsSchemasInPrivilegeDefinitions() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsCatalogsInDataManipulation() {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsCatalogsInProcedureCalls() {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsCatalogsInTableDefinitions() {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsCatalogsInIndexDefinitions() {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsCatalogsInPrivilegeDefinitions() {
			{
				return false;
			}
		}
		// Positioned UPDATE and DELETE are not reported, but SELECT FOR UPDATE is.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsPositionedDelete() {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsPositionedUpdate() {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsSelectForUpdate() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsStoredProcedures() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsSubqueriesInComparisons() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsSubqueriesInExists() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsSubqueriesInIns() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsSubqueriesInQuantifieds() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsCorrelatedSubqueries() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsUnion() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsUnionAll() {
			{
				return true;
			}
		}
		// Open cursors and statements are reported not to survive commit or rollback.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsOpenCursorsAcrossCommit() {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsOpenCursorsAcrossRollback() {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsOpenStatementsAcrossCommit() {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsOpenStatementsAcrossRollback() {
			{
				return false;
			}
		}
		// Fixed limits. A value of 0 means no limit or unknown in JDBC, as returned for group-by,
		// order-by and select column counts.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual int getMaxBinaryLiteralLength() {
			{
				return (int)1000;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual int getMaxCharLiteralLength() {
			{
				return (int)2000;
			}
		}
		// Schema, table, column, procedure and user names share the 30-character limit reported
		// here.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual int getMaxColumnNameLength() {
			{
				return (int)30;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual int getMaxColumnsInGroupBy() {
			{
				return (int)0;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual int getMaxColumnsInIndex() {
			{
				return (int)32;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual int getMaxColumnsInOrderBy() {
			{
				return (int)0;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual int getMaxColumnsInSelect() {
			{
				return (int)0;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual int getMaxColumnsInTable() {
			{
				return (int)1000;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual int getMaxConnections() {
			{
				return (int)0;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual int getMaxCursorNameLength() {
			{
				return (int)0;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual int getMaxIndexLength() {
			{
				return (int)0;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual int getMaxSchemaNameLength() {
			{
				return (int)30;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual int getMaxProcedureNameLength() {
			{
				return (int)30;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual int getMaxCatalogNameLength() {
			{
				return (int)0;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual int getMaxRowSize() {
			{
				return (int)2000;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool doesMaxRowSizeIncludeBlobs() {
			{
				return true;
			}
		}
		// Statement text limit of 65535 characters.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual int getMaxStatementLength() {
			{
				return (int)65535;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual int getMaxStatements() {
			{
				return (int)0;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual int getMaxTableNameLength() {
			{
				return (int)30;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual int getMaxTablesInSelect() {
			{
				return (int)0;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual int getMaxUserNameLength() {
			{
				return (int)30;
			}
		}
		// 2 is java.sql.Connection.TRANSACTION_READ_COMMITTED.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual int getDefaultTransactionIsolation() {
			{
				return (int)2;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsTransactions() {
			{
				return true;
			}
		}
		// Accepts only 2 (TRANSACTION_READ_COMMITTED) and 8 (TRANSACTION_SERIALIZABLE) from
		// java.sql.Connection; for example, 4 (TRANSACTION_REPEATABLE_READ) returns false.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsTransactionIsolationLevel(int level) {
			{
				return level == 2 || level == 8;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsDataDefinitionAndDataManipulationTransactions() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsDataManipulationTransactionsOnly() {
			{
				return true;
			}
		}
		// DDL is reported to commit the open transaction, not to be ignored inside it.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool dataDefinitionCausesTransactionCommit() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool dataDefinitionIgnoredInTransactions() {
			{
				return false;
			}
		}
		// Lists standalone procedures and functions from all_objects and packaged ones from
		// all_arguments. A null catalog means both kinds, an empty string means standalone only,
		// and any other value is a LIKE pattern on package_name. Packaged rows come from three
		// branches: procedures without arguments, procedures represented by their first argument,
		// and functions represented by their return value. Results are ordered by schema and name.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining | global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 166, 225, 230, 77, 230, 74, 230, 74, 230, 77, 167, 231, 69, 135, 98, 162, 
131, 99, 105, 109, 141, 131, 99, 105, 109, 135, 230, 69, 255, 63, 73, 143, 
106, 106, 106, 106, 106, 106, 106, 143, 237, 69, 227, 69, 143, 106, 239, 70, 
255, 47, 72, 143, 105, 106, 106, 105, 106, 106, 105, 106, 203, 174, 135 })]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual global::java.sql.ResultSet getProcedures(string catalog, string schemaPattern, string procedureNamePattern) {
			// procedure_type is 1 for PROCEDURE and 2 for FUNCTION, the values of
			// procedureNoResult and procedureReturnsResult. The three unnamed NULL columns fill
			// the reserved positions of the JDBC layout.
			string standaloneQuery = "SELECT\n  -- Standalone procedures and functions\n  NULL AS procedure_cat,\n  owner AS procedure_schem,\n  object_name AS procedure_name,\n  NULL,\n  NULL,\n  NULL,\n  'Standalone procedure or function' AS remarks,\n  DECODE(object_type, 'PROCEDURE', 1,\n                      'FUNCTION', 2,\n                      0) AS procedure_type\nFROM all_objects\nWHERE (object_type = 'PROCEDURE' OR object_type = 'FUNCTION')\n  AND owner LIKE :1 ESCAPE '/'\n  AND object_name LIKE :2 ESCAPE '/'\n";
			// Each packaged fragment ends with "AND " so that packageFilter or anyPackageFilter
			// can complete its WHERE clause.
			string packagedNoArgsQuery = "SELECT\n  -- Packaged procedures with no arguments\n  package_name AS procedure_cat,\n  owner AS procedure_schem,\n  object_name AS procedure_name,\n  NULL,\n  NULL,\n  NULL,\n  'Packaged procedure' AS remarks,\n  1 AS procedure_type\nFROM all_arguments\nWHERE argument_name IS NULL\n  AND data_type IS NULL\n  AND ";
			// The conditions position = 1 and position = sequence keep the row of the first
			// argument, not one row per parameter.
			string packagedWithArgsQuery = "SELECT\n  -- Packaged procedures with arguments\n  package_name AS procedure_cat,\n  owner AS procedure_schem,\n  object_name AS procedure_name,\n  NULL,\n  NULL,\n  NULL,\n  'Packaged procedure' AS remarks,\n  1 AS procedure_type\nFROM all_arguments\nWHERE argument_name IS NOT NULL\n  AND position = 1\n  AND position = sequence\n  AND ";
			// An unnamed OUT entry at data level 0 is how the function's return value appears, so
			// each packaged function is listed once from that row.
			string packagedFunctionsQuery = "SELECT\n  -- Packaged functions\n  package_name AS procedure_cat,\n  owner AS procedure_schem,\n  object_name AS procedure_name,\n  NULL,\n  NULL,\n  NULL,\n  'Packaged function' AS remarks,\n  2 AS procedure_type\nFROM all_arguments\nWHERE argument_name IS NULL\n  AND in_out = 'OUT'\n  AND   data_level = 0\n  AND ";
			// Placeholder names :3 to :7 are only labels; the binds below go by position in order
			// of appearance. That is why the all-kinds query binds eight values and the packaged
			// query nine.
			string packageFilter = "package_name LIKE :3 ESCAPE '/'\n  AND owner LIKE :4 ESCAPE '/'\n  AND object_name LIKE :5 ESCAPE '/'\n";
			string anyPackageFilter = "package_name IS NOT NULL\n  AND owner LIKE :6 ESCAPE '/'\n  AND object_name LIKE :7 ESCAPE '/'\n";
			string orderBy = "ORDER BY procedure_schem, procedure_name\n";
			// A null schema matches every owner. An empty one means the current user's schema,
			// uppercased to match stored owner names.
			string schema = schemaPattern;
			if (schemaPattern == null) {
				schema = "%";
			}
			else {
				if (global::java.lang.String.instancehelper_equals(schemaPattern, (object)"")) {
					schema = global::java.lang.String.instancehelper_toUpperCase(getUserName());
				}
			}
			string procedureName = procedureNamePattern;
			// An empty procedure name pattern is rejected through DatabaseError with code 74,
			// while null matches all names.
			if (procedureNamePattern == null) {
				procedureName = "%";
			}
			else {
				if (global::java.lang.String.instancehelper_equals(procedureNamePattern, (object)"")) {
					oracle.jdbc.driver.DatabaseError.throwSqlException(74);
				}
			}
			// Example: getProcedures(null, "HR", "GET%") binds HR and GET% alternately at
			// positions 1 to 8, once for the standalone branch and once for each of the three
			// packaged branches.
			if (catalog == null) {
				string allQuery = new global::java.lang.StringBuffer().append(standaloneQuery).append("UNION ALL ").append(packagedNoArgsQuery).append(anyPackageFilter).append("UNION ALL ").append(packagedWithArgsQuery).append(anyPackageFilter).append("UNION ALL ").append(packagedFunctionsQuery).append(anyPackageFilter).append(orderBy).toString();
				global::java.sql.PreparedStatement allStatement = ((global::java.sql.Connection)connection).prepareStatement(allQuery);
				allStatement.setString(1, schema);
				allStatement.setString(2, procedureName);
				allStatement.setString(3, schema);
				allStatement.setString(4, procedureName);
				allStatement.setString(5, schema);
				allStatement.setString(6, procedureName);
				allStatement.setString(7, schema);
				allStatement.setString(8, procedureName);
				global::oracle.jdbc.@internal.OracleResultSet allResult = (global::oracle.jdbc.@internal.OracleResultSet)allStatement.executeQuery();
				allResult.closeStatementOnClose();
				{
					return allResult;
				}
			}
			else {
				// With an empty catalog, only the standalone query runs, with its two binds.
				if (global::java.lang.String.instancehelper_equals(catalog, (object)"")) {
					string standaloneOnlyQuery = standaloneQuery;
					global::java.sql.PreparedStatement standaloneStatement = ((global::java.sql.Connection)connection).prepareStatement(standaloneOnlyQuery);
					standaloneStatement.setString(1, schema);
					standaloneStatement.setString(2, procedureName);
					global::oracle.jdbc.@internal.OracleResultSet standaloneResult = (global::oracle.jdbc.@internal.OracleResultSet)standaloneStatement.executeQuery();
					standaloneResult.closeStatementOnClose();
					{
						return standaloneResult;
					}
				}
				// For a named catalog, each packaged branch binds package, owner and name in that
				// order. Positions 1, 4 and 7 get the catalog, 2, 5 and 8 the schema, and 3, 6 and
				// 9 the name pattern.
				string packagedQuery = new global::java.lang.StringBuffer().append(packagedNoArgsQuery).append(packageFilter).append("UNION ALL ").append(packagedWithArgsQuery).append(packageFilter).append("UNION ALL ").append(packagedFunctionsQuery).append(packageFilter).append(orderBy).toString();
				global::java.sql.PreparedStatement packagedStatement = ((global::java.sql.Connection)connection).prepareStatement(packagedQuery);
				packagedStatement.setString(1, catalog);
				packagedStatement.setString(2, schema);
				packagedStatement.setString(3, procedureName);
				packagedStatement.setString(4, catalog);
				packagedStatement.setString(5, schema);
				packagedStatement.setString(6, procedureName);
				packagedStatement.setString(7, catalog);
				packagedStatement.setString(8, schema);
				packagedStatement.setString(9, procedureName);
				global::oracle.jdbc.@internal.OracleResultSet packagedResult = (global::oracle.jdbc.@internal.OracleResultSet)packagedStatement.executeQuery();
				packagedResult.closeStatementOnClose();
				{
					return packagedResult;
				}
			}
		}
		// Reads top-level parameter rows (data level 0) from all_arguments and maps them to the
		// JDBC procedure column layout. The catalog argument works as in getProcedures: null for
		// everything, empty for standalone procedures only, otherwise a LIKE pattern on
		// package_name. Rows are ordered by schema, name, overload and sequence, so the parameters
		// of each overload stay together in declaration order.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining | global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 167, 206, 255, 160, 196, 100, 102, 134, 102, 231, 70, 167, 98, 98, 163, 131, 
99, 105, 109, 141, 131, 99, 105, 109, 135, 132, 146, 103, 134, 110, 137, 131, 
227, 69, 223, 1, 143, 106, 106, 143, 237, 69, 255, 7, 69, 143, 106, 106, 
236, 70, 255, 7, 69, 143, 106, 106, 105, 202, 174, 135 })]
		public virtual global::java.sql.ResultSet getProcedureColumns(string catalog, string schemaPattern, string procedureNamePattern, string columnNamePattern) {
			// column_type is 5 when position is 0 (a return value); otherwise it is 1, 4 or 2 for
			// IN, OUT and IN/OUT, or 0 for any other value. data_type maps dictionary names to
			// java.sql.Types numbers, such as VARCHAR2 to 12 and unlisted types to 1111. DATE maps
			// to 93 when the connection is V8 compatible, otherwise 91. Precision falls back to
			// data_length when data_precision is NULL.
			string baseQuery = new global::java.lang.StringBuffer().append("SELECT package_name AS procedure_cat,\n       owner AS procedure_schem,\n       object_name AS procedure_name,\n       argument_name AS column_name,\n       DECODE(position, 0, 5,\n                        DECODE(in_out, 'IN', 1,\n                                       'OUT', 4,\n                                       'IN/OUT', 2,\n                                       0)) AS column_type,\n       DECODE (data_type, 'CHAR', 1,\n                          'VARCHAR2', 12,\n                          'NUMBER', 3,\n                          'LONG', -1,\n                          'DATE', ").append(!connection.isV8Compatible() ? "91,\n" : "93,\n").append("                          'RAW', -3,\n").append("                          'LONG RAW', -4,\n").append("                          'TIMESTAMP', 93, \n").append("                          'TIMESTAMP WITH TIME ZONE', -101, \n").append("               'TIMESTAMP WITH LOCAL TIME ZONE', -102, \n").append("               'INTERVAL YEAR TO MONTH', -103, \n").append("               'INTERVAL DAY TO SECOND', -104, \n").append("               'BINARY_FLOAT', 100, 'BINARY_DOUBLE', 101,").append("               1111) AS data_type,\n").append("       DECODE(data_type, 'OBJECT', type_owner || '.' || type_name, ").append("              data_type) AS type_name,\n").append("       DECODE (data_precision, NULL, data_length,\n").append("                               data_precision) AS precision,\n").append("       data_length AS length,\n").append("       data_scale AS scale,\n").append("       10 AS radix,\n").append("       1 AS nullable,\n").append("       NULL AS remarks,\n").append("       sequence,\n").append("       overload,\n").append("       default_value\n").append(" FROM all_arguments\n").append("WHERE owner LIKE :1 ESCAPE '/'\n").append("  AND object_name LIKE :2 ESCAPE '/' AND data_level = 0\n").toString();
			// Used only when a catalog names packages; it adds the third bind, placed before the
			// argument filter.
			string packageFilter = "  AND package_name LIKE :3 ESCAPE '/'\n";
			string noPackageFilter = "  AND package_name IS NULL\n";
			string argumentFilter = "  AND argument_name LIKE :4 ESCAPE '/'\n";
			// This wildcard form also admits unnamed rows that have a data type, which is how a
			// function's return value appears. Those rows are therefore listed whenever all
			// columns are requested.
			string anyArgumentFilter = "  AND (argument_name LIKE :5 ESCAPE '/'\n       OR (argument_name IS NULL\n           AND data_type IS NOT NULL))\n";
			string orderBy = "ORDER BY procedure_schem, procedure_name, overload, sequence\n";
			// Set by the column-name checks below and appended after any package filter.
			string argumentClause = null;
			string schema = schemaPattern;
			if (schemaPattern == null) {
				schema = "%";
			}
			else {
				if (global::java.lang.String.instancehelper_equals(schemaPattern, (object)"")) {
					schema = global::java.lang.String.instancehelper_toUpperCase(getUserName());
				}
			}
			string procedureName = procedureNamePattern;
			if (procedureNamePattern == null) {
				procedureName = "%";
			}
			else {
				if (global::java.lang.String.instancehelper_equals(procedureNamePattern, (object)"")) {
					oracle.jdbc.driver.DatabaseError.throwSqlException(74);
				}
			}
			string columnName = columnNamePattern;
			// Null and "%" are treated alike: both switch to the wildcard filter, which includes
			// return values. Any other non-empty pattern uses the plain filter, which requires a
			// named argument.
			if (columnNamePattern == null || global::java.lang.String.instancehelper_equals(columnNamePattern, (object)"%")) {
				columnName = "%";
				argumentClause = anyArgumentFilter;
			}
			else {
				if (global::java.lang.String.instancehelper_equals(columnNamePattern, (object)"")) {
					oracle.jdbc.driver.DatabaseError.throwSqlException(74);
				}
				else {
					argumentClause = argumentFilter;
				}
			}
			// Every branch binds schema and name first, then the package pattern if a catalog is
			// named, then the column pattern. That matches the order in which the clauses were
			// appended, giving three or four binds.
			if (catalog == null) {
				string allQuery = new global::java.lang.StringBuffer().append(baseQuery).append(argumentClause).append(orderBy).toString();
				global::java.sql.PreparedStatement allStatement = ((global::java.sql.Connection)connection).prepareStatement(allQuery);
				allStatement.setString(1, schema);
				allStatement.setString(2, procedureName);
				allStatement.setString(3, columnName);
				global::oracle.jdbc.@internal.OracleResultSet allResult = (global::oracle.jdbc.@internal.OracleResultSet)allStatement.executeQuery();
				allResult.closeStatementOnClose();
				{
					return allResult;
				}
			}
			else {
				if (global::java.lang.String.instancehelper_equals(catalog, (object)"")) {
					string standaloneQuery = new global::java.lang.StringBuffer().append(baseQuery).append(noPackageFilter).append(argumentClause).append(orderBy).toString();
					global::java.sql.PreparedStatement standaloneStatement = ((global::java.sql.Connection)connection).prepareStatement(standaloneQuery);
					standaloneStatement.setString(1, schema);
					standaloneStatement.setString(2, procedureName);
					standaloneStatement.setString(3, columnName);
					global::oracle.jdbc.@internal.OracleResultSet standaloneResult = (global::oracle.jdbc.@internal.OracleResultSet)standaloneStatement.executeQuery();
					standaloneResult.closeStatementOnClose();
					{
						return standaloneResult;
					}
				}
				string packagedQuery = new global::java.lang.StringBuffer().append(baseQuery).append(packageFilter).append(argumentClause).append(orderBy).toString();
				global::java.sql.PreparedStatement packagedStatement = ((global::java.sql.Connection)connection).prepareStatement(packagedQuery);
				packagedStatement.setString(1, schema);
				packagedStatement.setString(2, procedureName);
				packagedStatement.setString(3, catalog);
				packagedStatement.setString(4, columnName);
				global::oracle.jdbc.@internal.OracleResultSet packagedResult = (global::oracle.jdbc.@internal.OracleResultSet)packagedStatement.executeQuery();
				packagedResult.closeStatementOnClose();
				{
					return packagedResult;
				}
			}
		}
		// Builds a query over all_objects, optionally outer-joined to all_tab_comments for remarks
		// and optionally unioned with a synonym branch, then binds the schema and table patterns.
		// getRemarksReporting adds the comments column and join. getRestrictGetTables drops
		// SYNONYM from the object type list and, when synonyms are wanted, adds a branch listing
		// only synonyms whose target is a table or view.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining | global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 168, 175, 230, 69, 102, 134, 102, 135, 167, 167, 131, 102, 166, 231, 72, 103, 
135, 141, 209, 127, 18, 229, 70, 127, 18, 255, 18, 50, 235, 82, 125, 223, 
0, 99, 103, 167, 135, 231, 69, 103, 135, 135, 135, 231, 71, 135, 153, 109, 
159, 2, 159, 1, 154, 109, 156, 154, 109, 154, 215, 159, 5, 109, 159, 4, 
159, 2, 154, 109, 186, 250, 69, 143, 115, 147, 145, 115, 179, 174, 135 })]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual global::java.sql.ResultSet getTables(string catalog, string schemaPattern, string tableNamePattern, string[] types) {
			string selectColumns = "SELECT NULL AS table_cat,\n       o.owner AS table_schem,\n       o.object_name AS table_name,\n       o.object_type AS table_type,\n";
			string remarksColumn = "       c.comments AS remarks\n";
			string nullRemarksColumn = "       NULL AS remarks\n";
			string fromWithComments = "  FROM all_objects o, all_tab_comments c\n";
			string fromObjects = "  FROM all_objects o\n";
			string whereClause = "  WHERE o.owner LIKE :1 ESCAPE '/'\n    AND o.object_name LIKE :2 ESCAPE '/'\n";
			string commentsJoin = "    AND o.owner = c.owner (+)\n    AND o.object_name = c.table_name (+)\n";
			// Becomes 1 when types is null or contains "SYNONYM". Only then can the synonym branch
			// and its binds 3 and 4 be added.
			int includeSynonyms = 0;
			string typeFilter;
			string restrictedTypeFilter;
			if (types != null) {
				// Both lists start with the dummy entry 'xxx', so every real type can be appended
				// with a leading comma. For types {"TABLE", "SYNONYM"} they end as IN ('xxx',
				// 'TABLE', 'SYNONYM') and IN ('xxx', 'TABLE').
				typeFilter = "    AND o.object_type IN ('xxx'";
				restrictedTypeFilter = "    AND o.object_type IN ('xxx'";
				int index = 0;
				while (index < types.Length) {
					// SYNONYM is kept out of the restricted list; under getRestrictGetTables,
					// synonym rows come from the separate synonym branch instead.
					if (global::java.lang.String.instancehelper_equals(types[index], (object)"SYNONYM")) {
						// quoteLiteral is applied because type names are spliced into the
						// statement text rather than bound.
						typeFilter = new global::java.lang.StringBuffer().append(typeFilter).append(", '").append(quoteLiteral(types[index])).append("'").toString();
						includeSynonyms = 1;
					}
					else {
						typeFilter = new global::java.lang.StringBuffer().append(typeFilter).append(", '").append(quoteLiteral(types[index])).append("'").toString();
						restrictedTypeFilter = new global::java.lang.StringBuffer().append(restrictedTypeFilter).append(", '").append(quoteLiteral(types[index])).append("'").toString();
					}
					index++;
				}
				typeFilter = new global::java.lang.StringBuffer().append(typeFilter).append(")\n").toString();
				restrictedTypeFilter = new global::java.lang.StringBuffer().append(restrictedTypeFilter).append(")\n").toString();
			}
			else {
				// With no types given, the defaults are TABLE, SYNONYM and VIEW, and synonyms are
				// included.
				includeSynonyms = 1;
				typeFilter = "    AND o.object_type IN ('TABLE', 'SYNONYM', 'VIEW')\n";
				restrictedTypeFilter = "    AND o.object_type IN ('TABLE', 'VIEW')\n";
			}
			string orderBy = "  ORDER BY table_type, table_schem, table_name\n";
			// The synonym branch joins all_synonyms to all_objects on the synonym's target owner
			// and name. The UNION takes its column names from the first branch.
			string synonymSelect = "SELECT NULL AS table_cat,\n       s.owner AS table_schem,\n       s.synonym_name AS table_name,\n       'SYNONYM' AS table_table_type,\n";
			string synonymRemarks = "       c.comments AS remarks\n";
			string synonymNullRemarks = "       NULL AS remarks\n";
			string synonymFromWithComments = "  FROM all_synonyms s, all_objects o, all_tab_comments c\n";
			string synonymFrom = "  FROM all_synonyms s, all_objects o\n";
			string synonymWhere = "  WHERE s.owner LIKE :3 ESCAPE '/'\n    AND s.synonym_name LIKE :4 ESCAPE '/'\n    AND s.table_owner = o.owner\n    AND s.table_name = o.object_name\n    AND o.object_type IN ('TABLE', 'VIEW')\n";
			string query = "";
			query = new global::java.lang.StringBuffer().append(query).append(selectColumns).toString();
			// The select list and FROM clause must agree: remarks come from c.comments only when
			// all_tab_comments is in the FROM list.
			if (((global::oracle.jdbc.OracleConnection)connection).getRemarksReporting()) {
				query = new global::java.lang.StringBuffer().append(query).append(remarksColumn).append(fromWithComments).toString();
			}
			else {
				query = new global::java.lang.StringBuffer().append(query).append(nullRemarksColumn).append(fromObjects).toString();
			}
			query = new global::java.lang.StringBuffer().append(query).append(whereClause).toString();
			// In unrestricted mode, SYNONYM objects come straight from all_objects through the
			// full type list.
			if (((global::oracle.jdbc.OracleConnection)connection).getRestrictGetTables()) {
				query = new global::java.lang.StringBuffer().append(query).append(restrictedTypeFilter).toString();
			}
			else {
				query = new global::java.lang.StringBuffer().append(query).append(typeFilter).toString();
			}
			// The (+) markers make the comments join an outer join, so objects without a comment
			// still appear with NULL remarks.
			if (((global::oracle.jdbc.OracleConnection)connection).getRemarksReporting()) {
				query = new global::java.lang.StringBuffer().append(query).append(commentsJoin).toString();
			}
			// Only restricted mode adds the synonym branch. UNION, not UNION ALL, removes rows
			// that appear in both branches.
			if (includeSynonyms != 0 && ((global::oracle.jdbc.OracleConnection)connection).getRestrictGetTables()) {
				query = new global::java.lang.StringBuffer().append(query).append("UNION\n").append(synonymSelect).toString();
				if (((global::oracle.jdbc.OracleConnection)connection).getRemarksReporting()) {
					query = new global::java.lang.StringBuffer().append(query).append(synonymRemarks).append(synonymFromWithComments).toString();
				}
				else {
					query = new global::java.lang.StringBuffer().append(query).append(synonymNullRemarks).append(synonymFrom).toString();
				}
				query = new global::java.lang.StringBuffer().append(query).append(synonymWhere).toString();
				if (((global::oracle.jdbc.OracleConnection)connection).getRemarksReporting()) {
					query = new global::java.lang.StringBuffer().append(query).append(commentsJoin).toString();
				}
			}
			query = new global::java.lang.StringBuffer().append(query).append(orderBy).toString();
			global::java.sql.PreparedStatement statement = ((global::java.sql.Connection)connection).prepareStatement(query);
			// Null patterns become "%". Unlike getProcedures, an empty schema is bound as it is,
			// not replaced by the current user.
			statement.setString(1, schemaPattern != null ? schemaPattern : "%");
			statement.setString(2, tableNamePattern != null ? tableNamePattern : "%");
			// This test repeats the one that appended the synonym branch, so binds 3 and 4 exist
			// exactly when their placeholders do.
			if (includeSynonyms != 0 && ((global::oracle.jdbc.OracleConnection)connection).getRestrictGetTables()) {
				statement.setString(3, schemaPattern != null ? schemaPattern : "%");
				statement.setString(4, tableNamePattern != null ? tableNamePattern : "%");
			}
			global::oracle.jdbc.@internal.OracleResultSet resultSet = (global::oracle.jdbc.@internal.OracleResultSet)statement.executeQuery();
			resultSet.closeStatementOnClose();
			{
				return resultSet;
			}
		}
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 169, 77, 108, 134, 173, 134 })]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual global::java.sql.ResultSet getSchemas() {
			// Lists every user in all_users as a schema; a plain statement is used because nothing
			// is bound.
			global::java.sql.Statement statement = ((global::java.sql.Connection)connection).createStatement();
			string query = "SELECT username AS table_schem FROM all_users ORDER BY table_schem";
			global::oracle.jdbc.@internal.OracleResultSet resultSet = (global::oracle.jdbc.@internal.OracleResultSet)statement.executeQuery(query);
			resultSet.closeStatementOnClose();
			{
				return resultSet;
			}
		}
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 169, 106, 108, 102, 173, 134 })]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual global::java.sql.ResultSet getCatalogs() {
			global::java.sql.Statement statement = ((global::java.sql.Connection)connection).createStatement();
			// The predicate 1 = 2 is never true, so the result has a table_cat column and no rows.
			string query = "select 'nothing' as table_cat from dual where 1 = 2";
			global::oracle.jdbc.@internal.OracleResultSet resultSet = (global::oracle.jdbc.@internal.OracleResultSet)statement.executeQuery(query);
			resultSet.closeStatementOnClose();
			{
				return resultSet;
			}
		}
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 169, 133, 108, 198, 173, 134 })]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual global::java.sql.ResultSet getTableTypes() {
			global::java.sql.Statement statement = ((global::java.sql.Connection)connection).createStatement();
			// The same three names getTables uses by default; UNION removes duplicates and sets no
			// guaranteed order.
			string query = "select 'TABLE' as table_type from dual\nunion select 'VIEW' as table_type from dual\nunion select 'SYNONYM' as table_type from dual\n";
			global::oracle.jdbc.@internal.OracleResultSet resultSet = (global::oracle.jdbc.@internal.OracleResultSet)statement.executeQuery(query);
			resultSet.closeStatementOnClose();
			{
				return resultSet;
			}
		}
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 169, 200, 133 })]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual global::java.sql.ResultSet getColumns(string catalog, string schemaPattern, string tableNamePattern, string columnNamePattern) {
			// Column listing is not provided; see getTimeDateFunctions for how the unsupported
			// helper is used.
			oracle.jdbc.driver.DatabaseError.throwUnsupportedFeatureSqlException();
			return null;
		}
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining | global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 169, 253, 241, 78, 114, 114, 148, 172, 134 })]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual global::java.sql.ResultSet getColumnPrivileges(string catalog, string schema, string table, string columnNamePattern) {
			// Reads all_col_privs, with schema, table and column all matched by LIKE, ordered by
			// column then privilege. The catalog argument is ignored.
			global::java.sql.PreparedStatement statement = ((global::java.sql.Connection)connection).prepareStatement("SELECT NULL AS table_cat,\n       table_schema AS table_schem,\n       table_name,\n       column_name,\n       grantor,\n       grantee,\n       privilege,\n       grantable AS is_grantable\nFROM all_col_privs\nWHERE table_schema LIKE :1 ESCAPE '/'\n  AND table_name LIKE :2 ESCAPE '/'\n  AND column_name LIKE :3 ESCAPE '/'\nORDER BY column_name, privilege\n");
			// Null arguments become "%", so an omitted value matches every name.
			statement.setString(1, schema != null ? schema : "%");
			statement.setString(2, table != null ? table : "%");
			statement.setString(3, columnNamePattern != null ? columnNamePattern : "%");
			global::oracle.jdbc.@internal.OracleResultSet resultSet = (global::oracle.jdbc.@internal.OracleResultSet)statement.executeQuery();
			resultSet.closeStatementOnClose();
			{
				return resultSet;
			}
		}
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining | global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 170, 57, 241, 72, 114, 146, 172, 134 })]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual global::java.sql.ResultSet getTablePrivileges(string catalog, string schemaPattern, string tableNamePattern) {
			// Reads all_tab_privs, with schema and table matched by LIKE (null becomes "%"),
			// ordered by schema, table and privilege.
			global::java.sql.PreparedStatement statement = ((global::java.sql.Connection)connection).prepareStatement("SELECT NULL AS table_cat,\n       table_schema AS table_schem,\n       table_name,\n       grantor,\n       grantee,\n       privilege,\n       grantable AS is_grantable\nFROM all_tab_privs\nWHERE table_schema LIKE :1 ESCAPE '/'\n  AND table_name LIKE :2 ESCAPE '/'\nORDER BY table_schem, table_name, privilege\n");
			statement.setString(1, schemaPattern != null ? schemaPattern : "%");
			statement.setString(2, tableNamePattern != null ? tableNamePattern : "%");
			global::oracle.jdbc.@internal.OracleResultSet resultSet = (global::oracle.jdbc.@internal.OracleResultSet)statement.executeQuery();
			resultSet.closeStatementOnClose();
			{
				return resultSet;
			}
		}
		// Returns a ROWID pseudo column row, the indexed columns of the table, or both, as chosen
		// by scope. Binds 1 and 2 act as switches: the ROWID branch needs :1 = 1 and the column
		// branch needs :2 = 1. Scope 0 turns both off and yields no rows, scope 1 turns both on,
		// and scope 2 turns on only the columns.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining | global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 156, 212, 67, 255, 160, 207, 101, 213, 104, 136, 162, 104, 136, 162, 104, 232, 
69, 104, 114, 150, 172, 134 })]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual global::java.sql.ResultSet getBestRowIdentifier(string catalog, string schema, string table, int scope, bool nullable) {
			int nullableFlag = nullable ? 1 : 0;
			// The column branch returns each column of the table that appears in any index on it,
			// with its type mapped to a java.sql.Types number as in getProcedureColumns. The table
			// is matched with '=' and the owner with LIKE.
			global::java.sql.PreparedStatement statement = ((global::java.sql.Connection)connection).prepareStatement(new global::java.lang.StringBuffer().append("SELECT 1 AS scope, 'ROWID' AS column_name, -8 AS data_type,\n 'ROWID' AS type_name, 0 AS column_size, 0 AS buffer_length,\n       0 AS decimal_digits, 2 AS pseudo_column\nFROM DUAL\nWHERE :1 = 1\nUNION\nSELECT 2 AS scope,\n  t.column_name,\n DECODE (t.data_type, 'CHAR', 1, 'VARCHAR2', 12, 'NUMBER', 3,\n 'LONG', -1, 'DATE', ").append(!connection.isV8Compatible() ? "91,\n" : "93,\n").append(" 'RAW', -3, 'LONG RAW', -4, \n").append(" 'TIMESTAMP(6)', 93, ").append(" 'TIMESTAMP(6) WITH TIME ZONE', -101, \n").append(" 'TIMESTAMP(6) WITH LOCAL TIME ZONE', -102, \n").append(" 'INTERVAL YEAR(2) TO MONTH', -103, \n").append(" 'INTERVAL DAY(2) TO SECOND(6)', -104, \n").append(" 'BINARY_FLOAT', 100, ").append(" 'BINARY_DOUBLE', 101,").append(" 1111)\n").append(" AS data_type,\n").append(" t.data_type AS type_name,\n").append(" DECODE (t.data_precision, null, t.data_length, t.data_precision)\n").append("  AS column_size,\n").append("  0 AS buffer_length,\n").append("  t.data_scale AS decimal_digits,\n").append("       1 AS pseudo_column\n").append("FROM all_tab_columns t, all_ind_columns i\n").append("WHERE :2 = 1\n").append("  AND t.table_name = :3\n").append("  AND t.owner like :4 escape '/'\n").append("  AND t.nullable != :5\n").append("  AND t.owner = i.table_owner\n").append("  AND t.table_name = i.table_name\n").append("  AND t.column_name = i.column_name\n").toString());
			switch (scope) {
			
			case 0: 
			{
				statement.setInt(1, 0);
				statement.setInt(2, 0);
				break;
			}
			
			case 1: 
			{
				statement.setInt(1, 1);
				statement.setInt(2, 1);
				break;
			}
			
			case 2: 
			{
				statement.setInt(1, 0);
				statement.setInt(2, 1);
				break;
			}
			}
			statement.setString(3, table);
			statement.setString(4, schema != null ? schema : "%");
			// For nullable false, "Y" is bound, so t.nullable != 'Y' drops nullable columns. For
			// nullable true, "X" is bound; the dictionary stores Y or N, so no column is dropped.
			statement.setString(5, nullableFlag == 0 ? "Y" : "X");
			global::oracle.jdbc.@internal.OracleResultSet resultSet = (global::oracle.jdbc.@internal.OracleResultSet)statement.executeQuery();
			resultSet.closeStatementOnClose();
			{
				return resultSet;
			}
		}
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining | global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 170, 252, 255, 160, 167, 87, 104, 146, 172, 134 })]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual global::java.sql.ResultSet getVersionColumns(string catalog, string schema, string table) {
			// Lists columns named in triggers on the table, from all_trigger_cols, joined to
			// all_tab_columns for their types. Each row has scope 0 and pseudo_column 0. The table
			// is matched with '=' and the schema with LIKE.
			global::java.sql.PreparedStatement statement = ((global::java.sql.Connection)connection).prepareStatement(new global::java.lang.StringBuffer().append("SELECT 0 AS scope,\n t.column_name,\n DECODE (c.data_type, 'CHAR', 1, 'VARCHAR2', 12, 'NUMBER', 3,\n  'LONG', -1, 'DATE',  ").append(!connection.isV8Compatible() ? "91,\n" : "93,\n").append("  'RAW', -3, 'LONG RAW', -4, ").append("  'TIMESTAMP(6)', 93, 'TIMESTAMP(6) WITH TIME ZONE', -101, \n").append("  'TIMESTAMP(6) WITH LOCAL TIME ZONE', -102, \n").append("  'INTERVAL YEAR(2) TO MONTH', -103, \n").append("  'INTERVAL DAY(2) TO SECOND(6)', -104, \n").append("  'BINARY_FLOAT', 100, 'BINARY_DOUBLE', 101,").append("   1111)\n ").append(" AS data_type,\n").append("       c.data_type AS type_name,\n").append(" DECODE (c.data_precision, null, c.data_length, c.data_precision)\n").append("   AS column_size,\n").append("       0 as buffer_length,\n").append("   c.data_scale as decimal_digits,\n").append("   0 as pseudo_column\n").append("FROM all_trigger_cols t, all_tab_columns c\n").append("WHERE t.table_name = :1\n").append("  AND c.owner like :2 escape '/'\n").append(" AND t.table_owner = c.owner\n").append("  AND t.table_name = c.table_name\n").append(" AND t.column_name = c.column_name\n").toString());
			statement.setString(1, table);
			statement.setString(2, schema != null ? schema : "%");
			global::oracle.jdbc.@internal.OracleResultSet resultSet = (global::oracle.jdbc.@internal.OracleResultSet)statement.executeQuery();
			resultSet.closeStatementOnClose();
			{
				return resultSet;
			}
		}
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 171, 70, 241, 75, 104, 146, 172, 134 })]
		public virtual global::java.sql.ResultSet getPrimaryKeys(string catalog, string schema, string table) {
			// Joins the table's primary key constraint ('P') to its columns. key_seq is each
			// column's position in the key, but rows are ordered by column name. The table is
			// matched with '=' and the owner with LIKE.
			global::java.sql.PreparedStatement statement = ((global::java.sql.Connection)connection).prepareStatement("SELECT NULL AS table_cat,\n       c.owner AS table_schem,\n       c.table_name,\n       c.column_name,\n       c.position AS key_seq,\n       c.constraint_name AS pk_name\nFROM all_cons_columns c, all_constraints k\nWHERE k.constraint_type = 'P'\n  AND k.table_name = :1\n  AND k.owner like :2 escape '/'\n  AND k.constraint_name = c.constraint_name \n  AND k.table_name = c.table_name \n  AND k.owner = c.owner \nORDER BY column_name\n");
			statement.setString(1, table);
			statement.setString(2, schema != null ? schema : "%");
			global::oracle.jdbc.@internal.OracleResultSet resultSet = (global::oracle.jdbc.@internal.OracleResultSet)statement.executeQuery();
			resultSet.closeStatementOnClose();
			{
				return resultSet;
			}
		}
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining | global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[global::IKVM.Attributes.LineNumberTableAttribute(3154)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual global::java.sql.ResultSet getImportedKeys(string catalog, string schema, string table) {
			{
				// Passes the table as the foreign side, so rows describe the primary keys it
				// references. Unlike its two siblings, this method is synchronized.
				return keys_query(null, null, schema, table, "ORDER BY pktable_schem, pktable_name, key_seq");
			}
		}
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(3236)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual global::java.sql.ResultSet getExportedKeys(string catalog, string schema, string table) {
			{
				// Passes the table as the primary side, so rows describe the foreign keys that
				// reference it.
				return keys_query(schema, table, null, null, "ORDER BY fktable_schem, fktable_name, key_seq");
			}
		}
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(3310)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual global::java.sql.ResultSet getCrossReference(string primaryCatalog, string primarySchema, string primaryTable, string foreignCatalog, string foreignSchema, string foreignTable) {
			{
				// Both sides may filter; catalog arguments are dropped, and rows are ordered by
				// the foreign side.
				return keys_query(primarySchema, primaryTable, foreignSchema, foreignTable, "ORDER BY fktable_schem, fktable_name, key_seq");
			}
		}
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 172, 176, 133 })]
		public virtual global::java.sql.ResultSet getTypeInfo() {
			oracle.jdbc.driver.DatabaseError.throwUnsupportedFeatureSqlException();
			return null;
		}
		// Returns one statistics row for the table from all_tables, then one row per indexed
		// column from all_indexes and all_ind_columns, combined with UNION and ordered by
		// non_unique, type, index name and column position. Values are spliced into the text as
		// quoted literals and run on a plain statement. When approximate is false, the table is
		// analyzed first, so num_rows, blocks and the index statistics reflect current data.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining | global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 156, 45, 102, 236, 72, 255, 7, 71, 199, 131, 255, 47, 70, 200, 255, 6, 
74, 135, 108, 223, 7, 255, 7, 79, 135, 108, 159, 7, 135, 99, 135, 231, 
69, 167, 223, 39, 175, 135 })]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual global::java.sql.ResultSet getIndexInfo(string catalog, string schema, string table, bool unique, bool approximate) {
			int approximateFlag = approximate ? 1 : 0;
			int uniqueFlag = unique ? 1 : 0;
			global::java.sql.Statement statement = ((global::java.sql.Connection)connection).createStatement();
			// Non-empty schema or table names must pass OracleSql.isValidObjectName, otherwise
			// DatabaseError is raised with code 68. The check runs before the ANALYZE text below,
			// which inserts the names without quoting.
			if (schema != null && global::java.lang.String.instancehelper_length(schema) != 0 && !oracle.jdbc.driver.OracleSql.isValidObjectName(schema) || table != null && global::java.lang.String.instancehelper_length(table) != 0 && !oracle.jdbc.driver.OracleSql.isValidObjectName(table)) {
				oracle.jdbc.driver.DatabaseError.throwSqlException(68);
			}
			if (approximateFlag == 0) {
				// Example: ("HR", "EMP") gives "analyze table HR.EMP compute statistics", and a
				// null schema drops the "HR." prefix. It runs on the same statement that later
				// executes the query.
				string analyzeSql = new global::java.lang.StringBuffer().append("analyze table ").append(schema != null ? new global::java.lang.StringBuffer().append(schema).append(".").toString() : "").append(table).append(" compute statistics").toString();
				statement.executeUpdate(analyzeSql);
			}
			// The table row uses type 0 with NULL index fields; cardinality and pages come from
			// num_rows and blocks.
			string tableQuery = new global::java.lang.StringBuffer().append("select null as table_cat,\n       owner as table_schem,\n       table_name,\n       0 as NON_UNIQUE,\n       null as index_qualifier,\n       null as index_name, 0 as type,\n       0 as ordinal_position, null as column_name,\n       null as asc_or_desc,\n       num_rows as cardinality,\n       blocks as pages,\n       null as filter_condition\nfrom all_tables\nwhere table_name = '").append(quoteLiteral(table)).append("'\n").toString();
			string ownerFilter = "";
			// Owner filters are added only for a non-empty schema, so a null or empty schema
			// matches the table in any owner.
			if (schema != null && global::java.lang.String.instancehelper_length(schema) > 0) {
				ownerFilter = new global::java.lang.StringBuffer().append("  and owner = '").append(quoteLiteral(schema)).append("'\n").toString();
			}
			// Index rows use type 1 and report non_unique as 0 for UNIQUE and 1 otherwise. That
			// DECODE has no alias; the UNION takes the name NON_UNIQUE from the first branch,
			// which the ORDER BY refers to.
			string indexQuery = new global::java.lang.StringBuffer().append("select null as table_cat,\n       i.owner as table_schem,\n       i.table_name,\n       decode (i.uniqueness, 'UNIQUE', 0, 1),\n       null as index_qualifier,\n       i.index_name,\n       1 as type,\n       c.column_position as ordinal_position,\n       c.column_name,\n       null as asc_or_desc,\n       i.distinct_keys as cardinality,\n       i.leaf_blocks as pages,\n       null as filter_condition\nfrom all_indexes i, all_ind_columns c\nwhere i.table_name = '").append(quoteLiteral(table)).append("'\n").toString();
			string indexOwnerFilter = "";
			if (schema != null && global::java.lang.String.instancehelper_length(schema) > 0) {
				indexOwnerFilter = new global::java.lang.StringBuffer().append("  and i.owner = '").append(quoteLiteral(schema)).append("'\n").toString();
			}
			string uniqueFilter = "";
			// With unique set, only UNIQUE indexes are listed; the table statistics row is always
			// included.
			if (uniqueFlag != 0) {
				uniqueFilter = "  and i.uniqueness = 'UNIQUE'\n";
			}
			// Matches index and column rows on index name, table owner, table name and index
			// owner, so same-named indexes in other schemas are not mixed in.
			string joinClause = "  and i.index_name = c.index_name\n  and i.table_owner = c.table_owner\n  and i.table_name = c.table_name\n  and i.owner = c.index_owner\n";
			string orderBy = "order by non_unique, type, index_name, ordinal_position\n";
			string query = new global::java.lang.StringBuffer().append(tableQuery).append(ownerFilter).append("union\n").append(indexQuery).append(indexOwnerFilter).append(uniqueFilter).append(joinClause).append(orderBy).toString();
			global::oracle.jdbc.@internal.OracleResultSet resultSet = (global::oracle.jdbc.@internal.OracleResultSet)statement.executeQuery(query);
			resultSet.closeStatementOnClose();
			{
				return resultSet;
			}
		}
		// Creates an SQLException with a fixed message but does not throw it; the caller must
		// throw it.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 173, 135, 139 })]
		internal virtual global::java.sql.SQLException fail() {
			global::java.sql.SQLException exception = new global::java.sql.SQLException("Not implemented yet");
			return exception;
		}
		// Every result set type and every type and concurrency pair is reported as supported.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsResultSetType(int type) {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsResultSetConcurrency(int type, int concurrency) {
			{
				return true;
			}
		}
		// 1003 is ResultSet.TYPE_FORWARD_ONLY, so own updates and deletes are reported visible
		// only for the scrollable types.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool ownUpdatesAreVisible(int type) {
			{
				return !(type == 1003);
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool ownDeletesAreVisible(int type) {
			{
				return !(type == 1003);
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool ownInsertsAreVisible(int type) {
			{
				return false;
			}
		}
		// 1005 is ResultSet.TYPE_SCROLL_SENSITIVE, the only type for which other transactions'
		// updates are reported visible.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool othersUpdatesAreVisible(int type) {
			{
				if (type == 1005) {
					return true;
				}
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool othersDeletesAreVisible(int type) {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool othersInsertsAreVisible(int type) {
			{
				return false;
			}
		}
		// No change detection is reported for any result set type.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool updatesAreDetected(int type) {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool deletesAreDetected(int type) {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool insertsAreDetected(int type) {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsBatchUpdates() {
			{
				return true;
			}
		}
		// Lists object types from all_types as STRUCT rows. The search runs only when the type
		// name pattern is non-empty and types is null or contains 2002 (java.sql.Types.STRUCT).
		// Otherwise the WHERE 1 = 2 form returns an empty result with the same columns and no
		// binds.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 174, 151, 130, 139, 196, 132, 196, 136, 139, 130, 226, 58, 230, 77, 134, 140, 
131, 206, 204, 185, 227, 69, 104, 136, 140, 107, 205, 99, 138, 137, 232, 69, 
173, 135 })]
		public virtual global::java.sql.ResultSet getUDTs(string catalog, string schemaPattern, string typeNamePattern, int[] types) {
			int matchStructs = 0;
			// A null or empty type name turns the search off even when STRUCT was requested.
			if (typeNamePattern == null || global::java.lang.String.instancehelper_length(typeNamePattern) == 0) {
				matchStructs = 0;
			}
			else {
				if (types == null) {
					matchStructs = 1;
				}
				else {
					int index = 0;
					// The loop stops at the first 2002, and other codes are ignored; for example,
					// {2001} (DISTINCT) gives an empty result.
					while (index < types.Length) {
						if (types[index] == 2002) {
							matchStructs = 1;
							break;
						}
						index++;
					}
				}
			}
			global::java.lang.StringBuffer query = new global::java.lang.StringBuffer();
			query.append("SELECT NULL AS TYPE_CAT, owner AS TYPE_SCHEM, type_name, NULL AS CLASS_NAME, 'STRUCT' AS DATA_TYPE, NULL AS REMARKS FROM all_types ");
			if (matchStructs != 0) {
				query.append("WHERE typecode = 'OBJECT' AND owner LIKE :1 ESCAPE '/' AND type_name LIKE :2 ESCAPE '/'");
			}
			else {
				query.append("WHERE 1 = 2");
			}
			// substring(0, length) turns the whole buffer into the statement text.
			global::java.sql.PreparedStatement statement = ((global::java.sql.Connection)connection).prepareStatement(query.substring(0, ((int)query.length())));
			if (matchStructs != 0) {
				string[] schemaName = new string[1];
				string[] typeName = new string[1];
				// When SQLName.parse returns true, the schema and type names it wrote into the
				// one-element arrays are bound, and schemaPattern is not used.
				if (oracle.sql.SQLName.parse(typeNamePattern, schemaName, typeName)) {
					statement.setString(1, schemaName[0]);
					statement.setString(2, typeName[0]);
				}
				else {
					if (schemaPattern != null) {
						statement.setString(1, schemaPattern);
					}
					else {
						// With no schema pattern, bind 1 is SQL NULL typed as 12
						// (java.sql.Types.VARCHAR).
						statement.setNull(1, 12);
					}
					statement.setString(2, typeNamePattern);
				}
			}
			global::oracle.jdbc.@internal.OracleResultSet resultSet = (global::oracle.jdbc.@internal.OracleResultSet)statement.executeQuery();
			resultSet.closeStatementOnClose();
			{
				return resultSet;
			}
		}
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(3936)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual global::java.sql.Connection getConnection() {
			{
				// Returns the wrapper of the stored physical connection rather than the physical
				// connection itself.
				return connection.getWrapper();
			}
		}
		// Savepoints, named parameters, generated keys and statement pooling are reported as
		// supported.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsSavepoints() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsNamedParameters() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsMultipleOpenResults() {
			{
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsGetGeneratedKeys() {
			{
				return true;
			}
		}
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 175, 98, 133 })]
		public virtual global::java.sql.ResultSet getSuperTypes(string catalog, string schemaPattern, string typeNamePattern) {
			// Type and table hierarchies and type attributes are not provided; see
			// getTimeDateFunctions for the helper's use.
			oracle.jdbc.driver.DatabaseError.throwUnsupportedFeatureSqlException();
			return null;
		}
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 175, 141, 133 })]
		public virtual global::java.sql.ResultSet getSuperTables(string catalog, string schemaPattern, string tableNamePattern) {
			oracle.jdbc.driver.DatabaseError.throwUnsupportedFeatureSqlException();
			return null;
		}
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 176, 0, 133 })]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual global::java.sql.ResultSet getAttributes(string catalog, string schemaPattern, string typeNamePattern, string attributeNamePattern) {
			oracle.jdbc.driver.DatabaseError.throwUnsupportedFeatureSqlException();
			return null;
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsResultSetHoldability(int holdability) {
			{
				// Only 1 (ResultSet.HOLD_CURSORS_OVER_COMMIT) is accepted, matching what
				// getResultSetHoldability reports.
				if (holdability == 1) {
					return true;
				}
				return false;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual int getResultSetHoldability() {
			{
				return (int)1;
			}
		}
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTableAttribute(4285)]
		public virtual int getDatabaseMajorVersion() {
			{
				// The code treats the version number as major × 1000 plus minor × 100 plus the
				// rest; for example, 10203 gives 10 here.
				return connection.getVersionNumber() / 1000;
			}
		}
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTableAttribute(4299)]
		public virtual int getDatabaseMinorVersion() {
			short versionNumber = connection.getVersionNumber();
			// Continuing the example, 10203 % 1000 = 203, and 203 / 100 = 2 by integer division.
			int remainder = versionNumber % 1000;
			{
				return remainder / 100;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual int getJDBCMajorVersion() {
			{
				// Reports the driver's major and minor version, not a separately kept JDBC level.
				return DRIVER_MAJOR_VERSION;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual int getJDBCMinorVersion() {
			{
				return DRIVER_MINOR_VERSION;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual int getSQLStateType() {
			{
				return (int)0;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool locatorsUpdateCopy() {
			{
				return true;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool supportsStatementPooling() {
			{
				return true;
			}
		}
		// Static twins of the driver getters, usable without a connection.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public static string getDriverNameInfo() {
			{
				return DRIVER_NAME;
			}
		}
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public static string getDriverVersionInfo() {
			{
				return DRIVER_VERSION;
			}
		}
		public static int getDriverMajorVersionInfo() {
			{
				return DRIVER_MAJOR_VERSION;
			}
		}
		public static int getDriverMinorVersionInfo() {
			{
				return DRIVER_MINOR_VERSION;
			}
		}
		// Empty body; the flag read by getLobPrecision stays false.
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public static void setGetLobPrecision(bool enabled) {
		}
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(4475)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public static string getLobPrecision() {
			{
				// Because getGetLobPrecision always returns false, this always yields "-1".
				return getGetLobPrecision() ? LOB_MAXSIZE : "-1";
			}
		}
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(4485)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual long getLobMaxLength() {
			{
				// Servers whose version number is below 10000 get the 32-bit limit; for example,
				// 9201 gives 4294967295, while 10203 gives long.MaxValue.
				return connection.getVersionNumber() < 10000 ? LOB_MAXLENGTH_32BIT : long.MaxValue;
			}
		}
		// These explicit implementations cover java.sql.DatabaseMetaData members that have no Java
		// implementation in this class. HideFromJava keeps them out of the Java view, and each
		// throws AbstractMethodError naming the Java signature it stands for.
		[global::IKVM.Attributes.HideFromJavaAttribute]
		global::java.sql.RowIdLifetime global::java.sql.DatabaseMetaData.getRowIdLifetime() {
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.OracleDatabaseMetaData.getRowIdLifetime()Ljava.sql.RowIdLifetime;");
		}
		[global::IKVM.Attributes.HideFromJavaAttribute]
		global::java.sql.ResultSet global::java.sql.DatabaseMetaData.getSchemas(string catalog, string schemaPattern) {
			// Only the parameterless getSchemas works; this two-argument form always throws.
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.OracleDatabaseMetaData.getSchemas(Ljava.lang.String;Ljava.lang.String;)Ljava.sql.ResultSet;");
		}
		[global::IKVM.Attributes.HideFromJavaAttribute]
		bool global::java.sql.DatabaseMetaData.supportsStoredFunctionsUsingCallSyntax() {
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.OracleDatabaseMetaData.supportsStoredFunctionsUsingCallSyntax()Z");
		}
		[global::IKVM.Attributes.HideFromJavaAttribute]
		bool global::java.sql.DatabaseMetaData.autoCommitFailureClosesAllResultSets() {
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.OracleDatabaseMetaData.autoCommitFailureClosesAllResultSets()Z");
		}
		[global::IKVM.Attributes.HideFromJavaAttribute]
		global::java.sql.ResultSet global::java.sql.DatabaseMetaData.getClientInfoProperties() {
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.OracleDatabaseMetaData.getClientInfoProperties()Ljava.sql.ResultSet;");
		}
		[global::IKVM.Attributes.HideFromJavaAttribute]
		global::java.sql.ResultSet global::java.sql.DatabaseMetaData.getFunctions(string catalog, string schemaPattern, string functionNamePattern) {
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.OracleDatabaseMetaData.getFunctions(Ljava.lang.String;Ljava.lang.String;Ljava.lang.String;)Ljava.sql.ResultSet;");
		}
		[global::IKVM.Attributes.HideFromJavaAttribute]
		global::java.sql.ResultSet global::java.sql.DatabaseMetaData.getFunctionColumns(string catalog, string schemaPattern, string functionNamePattern, string columnNamePattern) {
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.OracleDatabaseMetaData.getFunctionColumns(Ljava.lang.String;Ljava.lang.String;Ljava.lang.String;Ljava.lang.String;)Ljava.sql.ResultSet;");
		}
		[global::IKVM.Attributes.HideFromJavaAttribute]
		global::java.sql.ResultSet global::java.sql.DatabaseMetaData.getPseudoColumns(string catalog, string schemaPattern, string tableNamePattern, string columnNamePattern) {
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.OracleDatabaseMetaData.getPseudoColumns(Ljava.lang.String;Ljava.lang.String;Ljava.lang.String;Ljava.lang.String;)Ljava.sql.ResultSet;");
		}
		[global::IKVM.Attributes.HideFromJavaAttribute]
		bool global::java.sql.DatabaseMetaData.generatedKeyAlwaysReturned() {
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.OracleDatabaseMetaData.generatedKeyAlwaysReturned()Z");
		}
		[global::IKVM.Attributes.HideFromJavaAttribute]
		object global::java.sql.Wrapper.unwrap(global::java.lang.Class iface) {
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.OracleDatabaseMetaData.unwrap(Ljava.lang.Class;)Ljava.lang.Object;");
		}
		[global::IKVM.Attributes.HideFromJavaAttribute]
		bool global::java.sql.Wrapper.isWrapperFor(global::java.lang.Class iface) {
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.OracleDatabaseMetaData.isWrapperFor(Ljava.lang.Class;)Z");
		}
	}
}
