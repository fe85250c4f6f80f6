/*
 * Supplies database metadata for a JDBC connection by building SQL text against the server's
 * dictionary views and returning live result sets. Both constructors pass the connection to the
 * base type, and the query methods read it through the inherited connection field. getColumns and
 * getTypeInfo read the server version number and connection flags (v8Compatible, synonym
 * inclusion, remarks reporting) to choose query fragments. They then run the query and mark the
 * result set to close its statement when the set is closed. getTimeDateFunctions answers from the
 * v8Compatible flag alone, and several newer interface members are implemented explicitly and
 * throw AbstractMethodError.
 */
using System;

#pragma warning disable 109

namespace oracle.jdbc.driver
{
	/// <summary>
	/// Extends the public metadata type and overrides only members whose answers depend on the
	/// server version or connection flags; metadata calls not overridden here resolve to the base
	/// type.
	/// </summary>
	public class OracleDatabaseMetaData : oracle.jdbc.OracleDatabaseMetaData
	{
		[global::IKVM.Attributes.ModifiersAttribute(global::IKVM.Attributes.Modifiers.Private | global::IKVM.Attributes.Modifiers.Static | global::IKVM.Attributes.Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_;
		
		/// <summary>
		/// Both flags are const false, so any branch that tests them is dead at compile time.
		/// </summary>
		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		public const string BUILD_DATE = "Sat_Feb__2_11:39:36_PST_2008";
		/// <summary>
		/// Empty static method; calling it has no effect.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName]
		public static void ClassInit()
		{
		}
		
		/// <summary>
		/// Accepts the public connection interface and casts it to the internal one; an object that
		/// does not implement the internal interface fails the cast before the base constructor
		/// runs.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 159, 181, 103 })]
		public OracleDatabaseMetaData(oracle.jdbc.OracleConnection oc)
			: this((oracle.jdbc.@internal.OracleConnection) oc)
		{
		}
		
		/// <summary>
		/// The query methods below cast the inherited connection to PhysicalConnection,
		/// java.sql.Connection and the public OracleConnection, so the object passed here must
		/// support all of those types.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 159, 176, 103 })]
		public OracleDatabaseMetaData(oracle.jdbc.@internal.OracleConnection oc)
			: base(oc)
		{
		}
		
		/// <summary>
		/// Returns a comma-separated list of time and date function names; with v8Compatible set,
		/// the list drops HOUR, MINUTE and SECOND and leaves "MONTH,YEAR".
		/// </summary>
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 6, 114, 134 })]
		public override string getTimeDateFunctions()
		{
			if (((PhysicalConnection) connection).v8Compatible)
			{
				return "MONTH,YEAR";
			}
			else
			{
				return "HOUR,MINUTE,SECOND,MONTH,YEAR";
			}
		}
		
		/// <summary>
		/// Builds one SELECT over all_tab_columns, adds all_col_comments when remarks reporting is
		/// on and all_synonyms when synonym inclusion is on, binds the caller's LIKE patterns, and
		/// returns rows ordered by schema, table and column position. The catalog argument is
		/// ignored, and every row reports table_cat as NULL. The method is synchronized on the
		/// instance, so concurrent calls on one metadata object run one at a time.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 66, 236, 78, 134, 166, 230, 70, 231, 70, 255, 160, 154, 86, 135, 135, 231, 71, 135, 103, 135, 199, 231, 71, 199, 231, 73, 231, 70, 131, 109, 155, 153, 154, 109, 156, 154, 159, 2, 109, 154, 109, 154, 109, 159, 7, 159, 5, 109, 154, 109, 154, 255, 5, 70, 143, 144, 115, 115, 115, 115, 117, 115, 213, 115, 115, 181, 174, 135 })]
		public override global::java.sql.ResultSet getColumns(string catalog, string schemaPattern, string tableNamePattern, string columnNamePattern)
		{
			// Compared with 9000 below to choose how column_size is computed when a column has no
			// data_precision.
			int version = connection.getVersionNumber();
			string selectClause = "SELECT NULL AS table_cat,\n";
			// Without synonyms, the schema and table come straight from the column row.
			string ownerColumns = "       t.owner AS table_schem,\n       t.table_name AS table_name,\n";
			// With synonyms, a row joined to a synonym reports the synonym's table_owner and
			// synonym_name. DECODE falls back to the table's own owner and name when the outer
			// join found no synonym. Example: table HR.EMP with a synonym EMPLOYEES reports schema
			// HR and table EMPLOYEES.
			string synonymColumns = "       DECODE(s.table_owner, NULL, t.owner, s.table_owner)\n              AS table_schem,\n       DECODE(s.synonym_name, NULL, t.table_name, s.synonym_name)\n              AS table_name,\n";
			// For CHAR, VARCHAR and VARCHAR2 this uses char_length in place of data_length; it
			// applies only as the column_size fallback for versions above 9000.
			string charLengthSize = "         DECODE (t.data_type, 'CHAR', t.char_length,                   'VARCHAR', t.char_length,                   'VARCHAR2', t.char_length,           t.data_length),";
			// Maps each dictionary type name to a java.sql.Types code: CHAR 1, VARCHAR2 12, NUMBER
			// 3, LONG -1, DATE 91 (DATE) or 93 (TIMESTAMP) when v8Compatible, BLOB 2004, CLOB
			// 2005, FLOAT 6. Any name not listed maps to 1111 (OTHER). Matching is on the exact
			// type text, so a TIMESTAMP with a precision other than 6 also gets 1111. column_size
			// is data_precision when set; otherwise it is data_length at version 9000 or below,
			// and charLengthSize above it. nullable is 0 for 'N' and 1 otherwise.
			string typeColumns = new global::java.lang.StringBuffer().append("       t.column_name AS column_name,\n       DECODE (t.data_type, 'CHAR', 1, 'VARCHAR2', 12, 'NUMBER', 3,\n               'LONG', -1, 'DATE', ").append(!((PhysicalConnection) connection).v8Compatible ? "91" : "93").append(", 'RAW', -3, 'LONG RAW', -4,  \n").append("               'BLOB', 2004, 'CLOB', 2005, 'BFILE', -13, 'FLOAT', 6, \n").append("               'TIMESTAMP(6)', 93, 'TIMESTAMP(6) WITH TIME ZONE', -101, \n").append("               'TIMESTAMP(6) WITH LOCAL TIME ZONE', -102, \n").append("               'INTERVAL YEAR(2) TO MONTH', -103, \n").append("               'INTERVAL DAY(2) TO SECOND(6)', -104, \n").append("               'BINARY_FLOAT', 100, 'BINARY_DOUBLE', 101, \n").append("               1111)\n").append("              AS data_type,\n").append("       t.data_type AS type_name,\n").append("       DECODE (t.data_precision, null, ").append(version <= 9000 ? "t.data_length," : charLengthSize).append("         t.data_precision)\n").append("              AS column_size,\n").append("       0 AS buffer_length,\n").append("       t.data_scale AS decimal_digits,\n").append("       10 AS num_prec_radix,\n").append("       DECODE (t.nullable, 'N', 0, 1) AS nullable,\n").toString();
			// Remarks come from the outer-joined comments view only when remarks reporting is on;
			// otherwise a NULL column keeps the result's column count and order unchanged.
			string remarksColumn = "       c.comments AS remarks,\n";
			string nullRemarks = "       NULL AS remarks,\n";
			// is_nullable gives 'NO' for 'N' and 'YES' otherwise, mirroring the numeric nullable
			// column; sql_data_type and sql_datetime_sub are fixed at 0.
			string tailColumns = "       t.data_default AS column_def,\n       0 AS sql_data_type,\n       0 AS sql_datetime_sub,\n       t.data_length AS char_octet_length,\n       t.column_id AS ordinal_position,\n       DECODE (t.nullable, 'N', 'NO', 'YES') AS is_nullable\n";
			string fromClause = "FROM all_tab_columns t";
			string synonymsTable = ", all_synonyms s";
			string commentsTable = ", all_col_comments c";
			// Three LIKE binds, all with '/' as the escape character, so a caller matches a
			// literal underscore or percent sign by writing /_ or /%.
			string whereClause = "WHERE t.owner LIKE :1 ESCAPE '/'\n  AND t.table_name LIKE :2 ESCAPE '/'\n  AND t.column_name LIKE :3 ESCAPE '/'\n";
			// Synonym form: a column qualifies when its table's owner matches the schema pattern,
			// or a synonym in a matching schema points at that owner, and when the table name or
			// the synonym name matches the table pattern.
			string synonymWhereClause = "WHERE (t.owner LIKE :4 ESCAPE '/' OR\n       (s.owner LIKE :5 ESCAPE '/' AND t.owner = s.table_owner))\n  AND (t.table_name LIKE :6 ESCAPE '/' OR\n       s.synonym_name LIKE :7 ESCAPE '/')\n  AND t.column_name LIKE :8 ESCAPE '/'\n";
			// The (+) marks all_col_comments as the optional side of an outer join, so columns
			// with no comment row still appear, with NULL remarks.
			string commentsJoin = "  AND t.owner = c.owner (+)\n  AND t.table_name = c.table_name (+)\n  AND t.column_name = c.column_name (+)\n";
			// Outer-joins synonyms by table name, then keeps a pairing when the synonym owner
			// equals the table owner, is PUBLIC, or is NULL because no synonym matched. A pairing
			// is also kept when the table or synonym owner matches the schema pattern through :9
			// or :10, which have no ESCAPE clause. There is no trailing newline; the "\n" appended
			// before orderBy supplies it.
			string synonymJoin = "  AND s.table_name (+) = t.table_name\n  AND ((DECODE(s.owner, t.owner, 'OK',\n                       'PUBLIC', 'OK',\n                       NULL, 'OK',\n                       'NOT OK') = 'OK') OR\n       (t.owner LIKE :9 AND t.owner = s.table_owner) OR\n       (s.owner LIKE :10 AND t.owner = s.table_owner))";
			// Sorts by the output aliases, so in synonym mode rows sort by the reported synonym
			// schema and name, not by the base table's.
			string orderBy = "ORDER BY table_schem, table_name, ordinal_position\n";
			global::java.lang.StringBuffer query = new global::java.lang.StringBuffer();
			query.append(selectClause);
			// The select list is assembled in a fixed order: schema and table columns, type
			// columns, remarks, then the tail columns. The result's column positions depend on
			// this order.
			if (((oracle.jdbc.OracleConnection) connection).getIncludeSynonyms())
			{
				query.append(synonymColumns);
			}
			else
			{
				query.append(ownerColumns);
			}
			query.append(typeColumns);
			// The remarks column and the comments table both follow getRemarksReporting, so the
			// select list and FROM list change together.
			if (((oracle.jdbc.OracleConnection) connection).getRemarksReporting())
			{
				query.append(remarksColumn);
			}
			else
			{
				query.append(nullRemarks);
			}
			// The FROM clause lists all_tab_columns, then all_col_comments, then all_synonyms as
			// comma joins; their join conditions are appended after the WHERE clause.
			query.append(tailColumns).append(fromClause);
			if (((oracle.jdbc.OracleConnection) connection).getRemarksReporting())
			{
				query.append(commentsTable);
			}
			// The synonym table, the synonym WHERE form and the synonym join all follow
			// getIncludeSynonyms. Adding one without the others would leave the alias s undefined
			// or leave placeholders without values.
			if (((oracle.jdbc.OracleConnection) connection).getIncludeSynonyms())
			{
				query.append(synonymsTable);
			}
			if (((oracle.jdbc.OracleConnection) connection).getIncludeSynonyms())
			{
				// Each WHERE form starts on its own line, and the later join fragments begin with
				// AND so they extend this WHERE.
				query.append("\n").append(synonymWhereClause);
			}
			else
			{
				query.append("\n").append(whereClause);
			}
			if (((oracle.jdbc.OracleConnection) connection).getRemarksReporting())
			{
				query.append(commentsJoin);
			}
			if (((oracle.jdbc.OracleConnection) connection).getIncludeSynonyms())
			{
				query.append(synonymJoin);
			}
			query.append("\n").append(orderBy);
			// The SQL text is built again on every call from the current flags and version.
			global::java.sql.PreparedStatement preparedStatement = ((global::java.sql.Connection) connection).prepareStatement(query.toString());
			// Bind indexes count placeholders in text order, so in synonym mode :4 through :10
			// take indexes 1 through 7: schema, schema, table, table, column, schema, schema. A
			// null pattern becomes "%", which matches any value under LIKE. For example,
			// getColumns(null, null, "EMP", null) returns every column of every visible table or
			// synonym named EMP.
			if (((oracle.jdbc.OracleConnection) connection).getIncludeSynonyms())
			{
				preparedStatement.setString(1, schemaPattern != null ? schemaPattern : "%");
				preparedStatement.setString(2, schemaPattern != null ? schemaPattern : "%");
				preparedStatement.setString(3, tableNamePattern != null ? tableNamePattern : "%");
				preparedStatement.setString(4, tableNamePattern != null ? tableNamePattern : "%");
				preparedStatement.setString(5, columnNamePattern != null ? columnNamePattern : "%");
				preparedStatement.setString(6, schemaPattern != null ? schemaPattern : "%");
				preparedStatement.setString(7, schemaPattern != null ? schemaPattern : "%");
			}
			else
			{
				// Without synonyms, placeholders :1, :2 and :3 take the schema, table and column
				// patterns in that order, with the same null-to-"%" rule.
				preparedStatement.setString(1, schemaPattern != null ? schemaPattern : "%");
				preparedStatement.setString(2, tableNamePattern != null ? tableNamePattern : "%");
				preparedStatement.setString(3, columnNamePattern != null ? columnNamePattern : "%");
			}
			// The cast to the internal result-set type is what gives access to
			// closeStatementOnClose.
			oracle.jdbc.@internal.OracleResultSet oracleResultSet = (oracle.jdbc.@internal.OracleResultSet) preparedStatement.executeQuery();
			// Ties the prepared statement to the result set: closing the returned set also closes
			// the statement, so the caller has only the result set to close.
			oracleResultSet.closeStatementOnClose();
			return oracleResultSet;
		}
		
		/// <summary>
		/// Returns one row per supported type, built as a chain of single-row selects from dual
		/// joined with UNION and ordered by data_type. Below version 8100, CHAR and RAW report
		/// precision 255 and VARCHAR2 reports 2000. From 8100 on they report 2000, 2000 and 4000,
		/// and the BLOB, CLOB, REF, ARRAY and STRUCT rows are added.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 160, 218, 108, 236, 160, 74, 255, 85, 74, 255, 85, 84, 255, 96, 160, 72, 255, 86, 84, 135, 255, 68, 74, 255, 68, 107, 255, 160, 187, 82, 175, 135 })]
		public override global::java.sql.ResultSet getTypeInfo()
		{
			// A plain Statement is enough because nothing is bound; the version-dependent numbers
			// are spliced into the SQL text.
			global::java.sql.Statement statement = ((global::java.sql.Connection) connection).createStatement();
			int version = connection.getVersionNumber();
			// Example: version 8000 gives CHAR a precision of 255, and 8100 gives 2000. Inside the
			// SQL literal, '''' is a single quote character, used as both literal_prefix and
			// literal_suffix.
			string charType = new global::java.lang.StringBuffer().append("union select\n 'CHAR' as type_name, 1 as data_type, ").append(version < 8100 ? 255 : 2000).append(" as precision,\n").append(" '''' as literal_prefix, '''' as literal_suffix, NULL as create_params,\n").append(" 1 as nullable, 1 as case_sensitive, 3 as searchable,\n").append(" 0 as unsigned_attribute, 0 as fixed_prec_scale, 0 as auto_increment,\n").append(" 'CHAR' as local_type_name, 0 as minimum_scale, 0 as maximum_scale,\n").append(" NULL as sql_data_type, NULL as sql_datetime_sub, 10 as num_prec_radix\n").append("from dual\n").toString();
			string varcharType = new global::java.lang.StringBuffer().append("union select\n 'VARCHAR2' as type_name, 12 as data_type, ").append(version < 8100 ? 2000 : 4000).append(" as precision,\n").append(" '''' as literal_prefix, '''' as literal_suffix, NULL as create_params,\n").append(" 1 as nullable, 1 as case_sensitive, 3 as searchable,\n").append(" 0 as unsigned_attribute, 0 as fixed_prec_scale, 0 as auto_increment,\n").append(" 'VARCHAR2' as local_type_name, 0 as minimum_scale, 0 as maximum_scale,\n").append(" NULL as sql_data_type, NULL as sql_datetime_sub, 10 as num_prec_radix\n").append("from dual\n").toString();
			// DATE reports 91 normally and 93 when v8Compatible, matching the mapping getColumns
			// uses for DATE columns.
			string dateType = new global::java.lang.StringBuffer().append("union select\n 'DATE' as type_name, ").append(!((PhysicalConnection) connection).v8Compatible ? "91" : "93").append("as data_type, 7 as precision,\n").append(" NULL as literal_prefix, NULL as literal_suffix, NULL as create_params,\n").append(" 1 as nullable, 0 as case_sensitive, 3 as searchable,\n").append(" 0 as unsigned_attribute, 0 as fixed_prec_scale, 0 as auto_increment,\n").append(" 'DATE' as local_type_name, 0 as minimum_scale, 0 as maximum_scale,\n").append(" NULL as sql_data_type, NULL as sql_datetime_sub, 10 as num_prec_radix\n").append("from dual\n").toString();
			string rawType = new global::java.lang.StringBuffer().append("union select\n 'RAW' as type_name, -3 as data_type, ").append(version < 8100 ? 255 : 2000).append(" as precision,\n").append(" '''' as literal_prefix, '''' as literal_suffix, NULL as create_params,\n").append(" 1 as nullable, 0 as case_sensitive, 3 as searchable,\n").append(" 0 as unsigned_attribute, 0 as fixed_prec_scale, 0 as auto_increment,\n").append(" 'RAW' as local_type_name, 0 as minimum_scale, 0 as maximum_scale,\n").append(" NULL as sql_data_type, NULL as sql_datetime_sub, 10 as num_prec_radix\n").append("from dual\n").toString();
			// Shared precision value for the BLOB and CLOB rows.
			string lobPrecision = "-1";
			string blobType = new global::java.lang.StringBuffer().append("union select\n 'BLOB' as type_name, 2004 as data_type, ").append(lobPrecision).append(" as precision,\n").append(" null as literal_prefix, null as literal_suffix, NULL as create_params,\n").append(" 1 as nullable, 0 as case_sensitive, 0 as searchable,\n").append(" 0 as unsigned_attribute, 0 as fixed_prec_scale, 0 as auto_increment,\n").append(" 'BLOB' as local_type_name, 0 as minimum_scale, 0 as maximum_scale,\n").append(" NULL as sql_data_type, NULL as sql_datetime_sub, 10 as num_prec_radix\n").append("from dual\n").toString();
			string clobType = new global::java.lang.StringBuffer().append("union select\n 'CLOB' as type_name, 2005 as data_type, ").append(lobPrecision).append(" as precision,\n").append(" '''' as literal_prefix, '''' as literal_suffix, NULL as create_params,\n").append(" 1 as nullable, 1 as case_sensitive, 0 as searchable,\n").append(" 0 as unsigned_attribute, 0 as fixed_prec_scale, 0 as auto_increment,\n").append(" 'CLOB' as local_type_name, 0 as minimum_scale, 0 as maximum_scale,\n").append(" NULL as sql_data_type, NULL as sql_datetime_sub, 10 as num_prec_radix\n").append("from dual\n").toString();
			global::java.lang.StringBuffer query = new global::java.lang.StringBuffer();
			// This first branch has no leading union, and every later fragment starts with "union
			// select", so this NUMBER row must stay first. NUMBER is reported as 2 (NUMERIC) with
			// precision 38 and scale from -84 to 127.
			query.append("select\n 'NUMBER' as type_name, 2 as data_type, 38 as precision,\n NULL as literal_prefix, NULL as literal_suffix, NULL as create_params,\n 1 as nullable, 0 as case_sensitive, 3 as searchable,\n 0 as unsigned_attribute, 1 as fixed_prec_scale, 0 as auto_increment,\n 'NUMBER' as local_type_name, -84 as minimum_scale, 127 as maximum_scale,\n NULL as sql_data_type, NULL as sql_datetime_sub, 10 as num_prec_radix\nfrom dual\n");
			query.append(charType).append(varcharType).append(dateType);
			// A second DATE row reports code 92 (TIME). UNION drops only fully identical rows, so
			// both DATE rows remain.
			query.append("union select\n 'DATE' as type_name, 92 as data_type, 7 as precision,\n NULL as literal_prefix, NULL as literal_suffix, NULL as create_params,\n 1 as nullable, 0 as case_sensitive, 3 as searchable,\n 0 as unsigned_attribute, 0 as fixed_prec_scale, 0 as auto_increment,\n 'DATE' as local_type_name, 0 as minimum_scale, 0 as maximum_scale,\n NULL as sql_data_type, NULL as sql_datetime_sub, 10 as num_prec_radix\nfrom dual\n");
			// When v8Compatible is set, this TIMESTAMP row and the first DATE row both carry 93
			// and sort next to each other.
			query.append("union select\n 'TIMESTAMP' as type_name, 93 as data_type, 11 as precision,\n NULL as literal_prefix, NULL as literal_suffix, NULL as create_params,\n 1 as nullable, 0 as case_sensitive, 3 as searchable,\n 0 as unsigned_attribute, 0 as fixed_prec_scale, 0 as auto_increment,\n 'TIMESTAMP' as local_type_name, 0 as minimum_scale, 0 as maximum_scale,\n NULL as sql_data_type, NULL as sql_datetime_sub, 10 as num_prec_radix\nfrom dual\n");
			query.append("union select\n 'TIMESTAMP WITH TIME ZONE' as type_name, -101 as data_type, 13 as precision,\n NULL as literal_prefix, NULL as literal_suffix, NULL as create_params,\n 1 as nullable, 0 as case_sensitive, 3 as searchable,\n 0 as unsigned_attribute, 0 as fixed_prec_scale, 0 as auto_increment,\n 'TIMESTAMP WITH TIME ZONE' as local_type_name, 0 as minimum_scale, 0 as maximum_scale,\n NULL as sql_data_type, NULL as sql_datetime_sub, 10 as num_prec_radix\nfrom dual\n");
			query.append("union select\n 'TIMESTAMP WITH LOCAL TIME ZONE' as type_name, -102 as data_type, 11 as precision,\n NULL as literal_prefix, NULL as literal_suffix, NULL as create_params,\n 1 as nullable, 0 as case_sensitive, 3 as searchable,\n 0 as unsigned_attribute, 0 as fixed_prec_scale, 0 as auto_increment,\n 'TIMESTAMP WITH LOCAL TIME ZONE' as local_type_name, 0 as minimum_scale, 0 as maximum_scale,\n NULL as sql_data_type, NULL as sql_datetime_sub, 10 as num_prec_radix\nfrom dual\n");
			query.append("union select\n 'INTERVALYM' as type_name, -103 as data_type, 5 as precision,\n NULL as literal_prefix, NULL as literal_suffix, NULL as create_params,\n 1 as nullable, 0 as case_sensitive, 3 as searchable,\n 0 as unsigned_attribute, 0 as fixed_prec_scale, 0 as auto_increment,\n 'INTERVALYM' as local_type_name, 0 as minimum_scale, 0 as maximum_scale,\n NULL as sql_data_type, NULL as sql_datetime_sub, 10 as num_prec_radix\nfrom dual\n");
			query.append("union select\n 'INTERVALDS' as type_name, -104 as data_type, 4 as precision,\n NULL as literal_prefix, NULL as literal_suffix, NULL as create_params,\n 1 as nullable, 0 as case_sensitive, 3 as searchable,\n 0 as unsigned_attribute, 0 as fixed_prec_scale, 0 as auto_increment,\n 'INTERVALDS' as local_type_name, 0 as minimum_scale, 0 as maximum_scale,\n NULL as sql_data_type, NULL as sql_datetime_sub, 10 as num_prec_radix\nfrom dual\n");
			query.append(rawType);
			// LONG and LONG RAW report precision 2147483647, the largest int value, and searchable
			// 0.
			query.append("union select\n 'LONG' as type_name, -1 as data_type, 2147483647 as precision,\n '''' as literal_prefix, '''' as literal_suffix, NULL as create_params,\n 1 as nullable, 1 as case_sensitive, 0 as searchable,\n 0 as unsigned_attribute, 0 as fixed_prec_scale, 0 as auto_increment,\n 'LONG' as local_type_name, 0 as minimum_scale, 0 as maximum_scale,\n NULL as sql_data_type, NULL as sql_datetime_sub, 10 as num_prec_radix\nfrom dual\n");
			query.append("union select\n 'LONG RAW' as type_name, -4 as data_type, 2147483647 as precision,\n '''' as literal_prefix, '''' as literal_suffix, NULL as create_params,\n 1 as nullable, 0 as case_sensitive, 0 as searchable,\n 0 as unsigned_attribute, 0 as fixed_prec_scale, 0 as auto_increment,\n 'LONG RAW' as local_type_name, 0 as minimum_scale, 0 as maximum_scale,\n NULL as sql_data_type, NULL as sql_datetime_sub, 10 as num_prec_radix\nfrom dual\n");
			// The next five rows list NUMBER under the codes -7 (BIT), -6 (TINYINT), 5 (SMALLINT),
			// 4 (INTEGER) and -5 (BIGINT). create_params gives the digits to declare, for example
			// '(5)' for SMALLINT; BIGINT has precision 38 and NULL create_params.
			query.append("union select 'NUMBER' as type_name, -7 as data_type, 1 as precision,\nNULL as literal_prefix, NULL as literal_suffix, \n'(1)' as create_params, 1 as nullable, 0 as case_sensitive, 3 as searchable,\n0 as unsigned_attribute, 1 as fixed_prec_scale, 0 as auto_increment,\n'NUMBER' as local_type_name, -84 as minimum_scale, 127 as maximum_scale,\nNULL as sql_data_type, NULL as sql_datetime_sub, 10 as num_prec_radix\nfrom dual\n");
			query.append("union select 'NUMBER' as type_name, -6 as data_type, 3 as precision,\nNULL as literal_prefix, NULL as literal_suffix, \n'(3)' as create_params, 1 as nullable, 0 as case_sensitive, 3 as searchable,\n0 as unsigned_attribute, 1 as fixed_prec_scale, 0 as auto_increment,\n'NUMBER' as local_type_name, -84 as minimum_scale, 127 as maximum_scale,\nNULL as sql_data_type, NULL as sql_datetime_sub, 10 as num_prec_radix\nfrom dual\n");
			query.append("union select 'NUMBER' as type_name, 5 as data_type, 5 as precision,\nNULL as literal_prefix, NULL as literal_suffix, \n'(5)' as create_params, 1 as nullable, 0 as case_sensitive, 3 as searchable,\n0 as unsigned_attribute, 1 as fixed_prec_scale, 0 as auto_increment,\n'NUMBER' as local_type_name, -84 as minimum_scale, 127 as maximum_scale,\nNULL as sql_data_type, NULL as sql_datetime_sub, 10 as num_prec_radix\nfrom dual\n");
			query.append("union select 'NUMBER' as type_name, 4 as data_type, 10 as precision,\nNULL as literal_prefix, NULL as literal_suffix, \n'(10)' as create_params, 1 as nullable, 0 as case_sensitive, 3 as searchable,\n0 as unsigned_attribute, 1 as fixed_prec_scale, 0 as auto_increment,\n'NUMBER' as local_type_name, -84 as minimum_scale, 127 as maximum_scale,\nNULL as sql_data_type, NULL as sql_datetime_sub, 10 as num_prec_radix\nfrom dual\n");
			query.append("union select 'NUMBER' as type_name, -5 as data_type, 38 as precision,\nNULL as literal_prefix, NULL as literal_suffix, \nNULL as create_params, 1 as nullable, 0 as case_sensitive, 3 as searchable,\n0 as unsigned_attribute, 1 as fixed_prec_scale, 0 as auto_increment,\n'NUMBER' as local_type_name, -84 as minimum_scale, 127 as maximum_scale,\nNULL as sql_data_type, NULL as sql_datetime_sub, 10 as num_prec_radix\nfrom dual\n");
			// FLOAT (6) and REAL (7) both report precision 63 with NUMBER's scale range.
			query.append("union select 'FLOAT' as type_name, 6 as data_type, 63 as precision,\nNULL as literal_prefix, NULL as literal_suffix, \nNULL as create_params, 1 as nullable, 0 as case_sensitive, 3 as searchable,\n0 as unsigned_attribute, 1 as fixed_prec_scale, 0 as auto_increment,\n'FLOAT' as local_type_name, -84 as minimum_scale, 127 as maximum_scale,\nNULL as sql_data_type, NULL as sql_datetime_sub, 10 as num_prec_radix\nfrom dual\n");
			query.append("union select 'REAL' as type_name, 7 as data_type, 63 as precision,\nNULL as literal_prefix, NULL as literal_suffix, \nNULL as create_params, 1 as nullable, 0 as case_sensitive, 3 as searchable,\n0 as unsigned_attribute, 1 as fixed_prec_scale, 0 as auto_increment,\n'REAL' as local_type_name, -84 as minimum_scale, 127 as maximum_scale,\nNULL as sql_data_type, NULL as sql_datetime_sub, 10 as num_prec_radix\nfrom dual\n");
			// Version gate for the large-object and object-type rows: below 8100 they are absent
			// from the result.
			if (version >= 8100)
			{
				query.append(blobType).append(clobType);
				query.append("union select\n 'REF' as type_name, 2006 as data_type, 0 as precision,\n '''' as literal_prefix, '''' as literal_suffix, NULL as create_params,\n 1 as nullable, 1 as case_sensitive, 0 as searchable,\n 0 as unsigned_attribute, 0 as fixed_prec_scale, 0 as auto_increment,\n 'REF' as local_type_name, 0 as minimum_scale, 0 as maximum_scale,\n NULL as sql_data_type, NULL as sql_datetime_sub, 10 as num_prec_radix\nfrom dual\n");
				query.append("union select\n 'ARRAY' as type_name, 2003 as data_type, 0 as precision,\n '''' as literal_prefix, '''' as literal_suffix, NULL as create_params,\n 1 as nullable, 1 as case_sensitive, 0 as searchable,\n 0 as unsigned_attribute, 0 as fixed_prec_scale, 0 as auto_increment,\n 'ARRAY' as local_type_name, 0 as minimum_scale, 0 as maximum_scale,\n NULL as sql_data_type, NULL as sql_datetime_sub, 10 as num_prec_radix\nfrom dual\n");
				query.append("union select\n 'STRUCT' as type_name, 2002 as data_type, 0 as precision,\n '''' as literal_prefix, '''' as literal_suffix, NULL as create_params,\n 1 as nullable, 1 as case_sensitive, 0 as searchable,\n 0 as unsigned_attribute, 0 as fixed_prec_scale, 0 as auto_increment,\n 'STRUCT' as local_type_name, 0 as minimum_scale, 0 as maximum_scale,\n NULL as sql_data_type, NULL as sql_datetime_sub, 10 as num_prec_radix\nfrom dual\n");
			}
			// Sorts the whole union by type code in ascending order, so negative codes such as
			// -104 come before -7, which comes before 1.
			query.append("order by data_type\n");
			oracle.jdbc.@internal.OracleResultSet oracleResultSet = (oracle.jdbc.@internal.OracleResultSet) statement.executeQuery(query.toString());
			// As in getColumns, closing the returned set also closes the Statement created at the
			// top of this method.
			oracleResultSet.closeStatementOnClose();
			return oracleResultSet;
		}
		
		/// <summary>
		/// Explicit implementations of newer java.sql.DatabaseMetaData members, hidden from Java
		/// callers. Each one throws AbstractMethodError naming its member and signature, so calling
		/// it through the interface fails at run time.
		/// </summary>
		[global::IKVM.Attributes.HideFromJava]
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		global::java.sql.RowIdLifetime global::java.sql.DatabaseMetaData.getRowIdLifetime()
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleDatabaseMetaData.getRowIdLifetime()Ljava.sql.RowIdLifetime;");
		}
		
		[global::IKVM.Attributes.HideFromJava]
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		global::java.sql.ResultSet global::java.sql.DatabaseMetaData.getSchemas(string catalog, string schemaPattern)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleDatabaseMetaData.getSchemas(Ljava.lang.String;Ljava.lang.String;)Ljava.sql.ResultSet;");
		}
		
		[global::IKVM.Attributes.HideFromJava]
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		bool global::java.sql.DatabaseMetaData.supportsStoredFunctionsUsingCallSyntax()
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleDatabaseMetaData.supportsStoredFunctionsUsingCallSyntax()Z");
		}
		
		[global::IKVM.Attributes.HideFromJava]
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		bool global::java.sql.DatabaseMetaData.autoCommitFailureClosesAllResultSets()
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleDatabaseMetaData.autoCommitFailureClosesAllResultSets()Z");
		}
		
		[global::IKVM.Attributes.HideFromJava]
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		global::java.sql.ResultSet global::java.sql.DatabaseMetaData.getClientInfoProperties()
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleDatabaseMetaData.getClientInfoProperties()Ljava.sql.ResultSet;");
		}
		
		[global::IKVM.Attributes.HideFromJava]
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		global::java.sql.ResultSet global::java.sql.DatabaseMetaData.getFunctions(string catalog, string schemaPattern, string functionNamePattern)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleDatabaseMetaData.getFunctions(Ljava.lang.String;Ljava.lang.String;Ljava.lang.String;)Ljava.sql.ResultSet;");
		}
		
		[global::IKVM.Attributes.HideFromJava]
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		global::java.sql.ResultSet global::java.sql.DatabaseMetaData.getFunctionColumns(string catalog, string schemaPattern, string functionNamePattern, string columnNamePattern)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleDatabaseMetaData.getFunctionColumns(Ljava.lang.String;Ljava.lang.String;Ljava.lang.String;Ljava.lang.String;)Ljava.sql.ResultSet;");
		}
		
		[global::IKVM.Attributes.HideFromJava]
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		global::java.sql.ResultSet global::java.sql.DatabaseMetaData.getPseudoColumns(string catalog, string schemaPattern, string tableNamePattern, string columnNamePattern)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleDatabaseMetaData.getPseudoColumns(Ljava.lang.String;Ljava.lang.String;Ljava.lang.String;Ljava.lang.String;)Ljava.sql.ResultSet;");
		}
		
		[global::IKVM.Attributes.HideFromJava]
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		bool global::java.sql.DatabaseMetaData.generatedKeyAlwaysReturned()
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleDatabaseMetaData.generatedKeyAlwaysReturned()Z");
		}
		
		/// <summary>
		/// The java.sql.Wrapper members unwrap and isWrapperFor behave the same way: both throw
		/// instead of answering.
		/// </summary>
		[global::IKVM.Attributes.HideFromJava]
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		object global::java.sql.Wrapper.unwrap(global::java.lang.Class iface)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleDatabaseMetaData.unwrap(Ljava.lang.Class;)Ljava.lang.Object;");
		}
		
		[global::IKVM.Attributes.HideFromJava]
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		bool global::java.sql.Wrapper.isWrapperFor(global::java.lang.Class iface)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleDatabaseMetaData.isWrapperFor(Ljava.lang.Class;)Z");
		}
		
		/// <summary>
		/// Runs once, before the type is first used: it calls the base type's dwc and then sets the
		/// private static string field to null.
		/// </summary>
		static OracleDatabaseMetaData()
		{
			oracle.jdbc.OracleDatabaseMetaData.dwc();
			OracleDatabaseMetaData._Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		}
	}
}
