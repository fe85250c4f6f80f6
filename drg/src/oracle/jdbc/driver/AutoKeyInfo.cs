/*
 * Rewrites an INSERT statement so it also hands back values from the inserted row, by appending a
 * RETURNING ... INTO clause with one bind placeholder per returned column. It then answers
 * result-set metadata questions about those returned columns. The constructor chosen sets
 * autoKeyType: 0 returns ROWID only, 1 looks columns up by name, 2 takes 1-based column positions.
 * For types 1 and 2, allocateSpaceForDescribedData and fillDescribedData must load the table's
 * describe data before getNewSql runs, since lookups and type codes read those arrays.
 * initMetaData later takes the accessors of a returned result set and fills their descriptions
 * from the same arrays, and the column getters answer from them.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;


namespace oracle.jdbc.driver
{
	[Modifiers(Modifiers.Final)]public sealed class AutoKeyInfo : OracleResultSetMetaData
	{
		[LineNumberTable(new byte[]
		{
			56,
			178,
			146,
			113,
			172,
			140,
			118,
			137,
			143,
			248,
			57,
			230,
			74,
			140,
			142,
			12,
			230,
			69,
			140,
			108
		})]
		private string getNewSqlByColumnName()
		{
			// columnIndexes is replaced here, and getReturnParamTypeCode fills it with 1-based
			// table positions, so initMetaDataColumnIndexes can treat type 1 the same way as type
			// 2.
			this.returnTypes = new int[this.columnNames.Length];
			this.columnIndexes = new int[this.columnNames.Length];
			string text = new java.lang.StringBuffer(this.originalSql).append(" RETURNING ").toString();
			// With originalSql "INSERT INTO T VALUES (1)" and names {"id","NAME"}, the result is
			// "INSERT INTO T VALUES (1) RETURNING id, NAME INTO ?, ?". The names are written as
			// the caller gave them, not in the table's spelling.
			for (int i = 0; i < this.columnNames.Length; i++)
			{
				this.returnTypes[i] = this.getReturnParamTypeCode(i, this.columnNames[i], this.columnIndexes);
				text = new java.lang.StringBuffer().append(text).append(this.columnNames[i]).toString();
				if (i < this.columnNames.Length - 1)
				{
					text = new java.lang.StringBuffer().append(text).append(", ").toString();
				}
			}
			text = new java.lang.StringBuffer().append(text).append(" INTO ").toString();
			// Writes n-1 "?, " and then a final "?", so the placeholder count matches the column
			// count. An empty name array still produces a single "?".
			for (int i = 0; i < this.columnNames.Length - 1; i++)
			{
				text = new java.lang.StringBuffer().append(text).append("?, ").toString();
			}
			text = new java.lang.StringBuffer().append(text).append("?").toString();
			// Caching in newSql lets getNewSql return this text on later calls without appending a
			// second RETURNING clause.
			this.newSql = text;
			return this.newSql;
		}

		[LineNumberTable(new byte[]
		{
			90,
			146,
			113,
			236,
			69,
			143,
			107,
			142,
			199,
			105,
			106,
			137,
			137,
			248,
			49,
			233,
			82,
			140,
			142,
			12,
			230,
			69,
			140,
			108
		})]
		private string getNewSqlByColumnIndexes()
		{
			this.returnTypes = new int[this.columnIndexes.Length];
			string text = new java.lang.StringBuffer(this.originalSql).append(" RETURNING ").toString();
			for (int i = 0; i < this.columnIndexes.Length; i++)
			{
				// Converts a 1-based position to an array index. For example, index 3 against two
				// described columns gives 2, which is out of range and raises error 68.
				int num = this.columnIndexes[i] - 1;
				if (num < 0 || num >= this.tableColumnNames.Length)
				{
					DatabaseError.throwSqlException(68);
				}
				int num2 = this.tableColumnTypes[num];
				// Here the name comes from the describe data, so it uses the table's own spelling.
				string text2 = this.tableColumnNames[num];
				this.returnTypes[i] = num2;
				text = new java.lang.StringBuffer().append(text).append(text2).toString();
				if (i < this.columnIndexes.Length - 1)
				{
					text = new java.lang.StringBuffer().append(text).append(", ").toString();
				}
			}
			text = new java.lang.StringBuffer().append(text).append(" INTO ").toString();
			for (int i = 0; i < this.columnIndexes.Length - 1; i++)
			{
				text = new java.lang.StringBuffer().append(text).append("?, ").toString();
			}
			text = new java.lang.StringBuffer().append(text).append("?").toString();
			this.newSql = text;
			return this.newSql;
		}

		[Modifiers(Modifiers.Private | Modifiers.Final)][LineNumberTable(new byte[]
		{
			160,
			70,
			140,
			144,
			102,
			233,
			59,
			230,
			74,
			231,
			69
		})]
		private int getReturnParamTypeCode(int index, string columnName, int[] columnIndexes)
		{
			// The match ignores case and the first match wins. Its 1-based position goes into
			// columnIndexes[index], and its type code becomes the return type. If no name matches,
			// error 68 is raised.
			for (int i = 0; i < this.tableColumnNames.Length; i++)
			{
				if (java.lang.String.instancehelper_equalsIgnoreCase(columnName, this.tableColumnNames[i]))
				{
					columnIndexes[index] = i + 1;
					return this.tableColumnTypes[i];
				}
			}
			DatabaseError.throwSqlException(68);
			return -1;
		}

		[LineNumberTable(new byte[]
		{
			160,
			186,
			114,
			111,
			110,
			110,
			110,
			110,
			110
		})]
		internal void initMetaDataKeyFlag()
		{
			// For ROWID mode only the first accessor is described, with fixed values. This expects
			// returnAccessors to hold at least one entry.
			this.returnAccessors[0].columnName = "ROWID";
			this.returnAccessors[0].describeType = 104;
			this.returnAccessors[0].describeMaxLength = 4;
			this.returnAccessors[0].nullable = true;
			this.returnAccessors[0].precision = 0;
			this.returnAccessors[0].scale = 0;
			this.returnAccessors[0].formOfUse = 0;
		}

		[LineNumberTable(new byte[]
		{
			160,
			200,
			143,
			105,
			139,
			110,
			110,
			110,
			110,
			110,
			110,
			238,
			53,
			233,
			77
		})]
		internal void initMetaDataColumnIndexes()
		{
			for (int i = 0; i < this.returnAccessors.Length; i++)
			{
				// Accessor i describes table row columnIndexes[i]-1. In name mode, columnIndexes
				// holds positions only after getNewSql has run.
				this.returnAccessors[i].columnName = this.tableColumnNames[this.columnIndexes[i] - 1];
				this.returnAccessors[i].describeType = this.tableColumnTypes[this.columnIndexes[i] - 1];
				this.returnAccessors[i].describeMaxLength = this.tableMaxLengths[this.columnIndexes[i] - 1];
				this.returnAccessors[i].nullable = this.tableNullables[this.columnIndexes[i] - 1];
				this.returnAccessors[i].precision = this.tablePrecisions[this.columnIndexes[i] - 1];
				this.returnAccessors[i].scale = this.tableScales[this.columnIndexes[i] - 1];
				this.returnAccessors[i].formOfUse = this.tableFormOfUses[this.columnIndexes[i] - 1];
			}
		}

		[LineNumberTable(new byte[]
		{
			160,
			104,
			143,
			145,
			108,
			141,
			100,
			135,
			103,
			132,
			149,
			100,
			135,
			165,
			159,
			6,
			103,
			135,
			143
		})]
		internal string getTableName()
		{
			// The name is parsed once and cached.
			if (this.tableName != null)
			{
				return this.tableName;
			}
			// The search for INTO starts where INSERT was found. If INSERT is absent, indexOf
			// returns -1 and the search starts from the beginning.
			string text = java.lang.String.instancehelper_toUpperCase(java.lang.String.instancehelper_trim(this.originalSql));
			int i = java.lang.String.instancehelper_indexOf(text, "INSERT");
			i = java.lang.String.instancehelper_indexOf(text, "INTO", i);
			if (i < 0)
			{
				DatabaseError.throwSqlException(68);
			}
			int num = java.lang.String.instancehelper_length(text);
			// Skips the four letters of INTO plus one more character, then any spaces. For "INSERT
			// INTO EMP(ID) ...", INTO is at 7 and j is 12. The scan below stops at '(' at 15,
			// giving "EMP" in upper case.
			int j = i + 5;
			while (j < num && java.lang.String.instancehelper_charAt(text, j) == ' ')
			{
				j++;
			}
			if (j >= num)
			{
				DatabaseError.throwSqlException(68);
			}
			int num2;
			for (num2 = j + 1; num2 < num && java.lang.String.instancehelper_charAt(text, num2) != ' ' && java.lang.String.instancehelper_charAt(text, num2) != '('; num2++)
			{
			}
			if (j == num2 - 1)
			{
				DatabaseError.throwSqlException(68);
			}
			this.tableName = java.lang.String.instancehelper_substring(text, j, num2);
			return this.tableName;
		}

		[LineNumberTable(new byte[]
		{
			1,
			136,
			103,
			103
		})]
		internal AutoKeyInfo(string originalSql)
		{
			// ROWID mode needs nothing but the statement text.
			this.autoKeyType = 0;
			this.originalSql = originalSql;
		}

		[LineNumberTable(new byte[]
		{
			9,
			136,
			103,
			103,
			103
		})]
		internal AutoKeyInfo(string originalSql, string[] columns)
		{
			this.autoKeyType = 1;
			this.originalSql = originalSql;
			this.columnNames = columns;
		}

		[LineNumberTable(new byte[]
		{
			18,
			136,
			103,
			103,
			103
		})]
		internal AutoKeyInfo(string originalSql, int[] columns)
		{
			this.autoKeyType = 2;
			this.originalSql = originalSql;
			this.columnIndexes = columns;
		}

		[LineNumberTable(new byte[]
		{
			29,
			143,
			185,
			127,
			6,
			108,
			106,
			135,
			137,
			233,
			70,
			103
		})]
		internal new string getNewSql()
		{
			// Repeated calls return the first result, so the statement is never rewritten twice.
			if (this.newSql != null)
			{
				return this.newSql;
			}
			switch (this.autoKeyType)
			{
			case 0:
				// For example, "INSERT INTO T VALUES (1)" becomes "INSERT INTO T VALUES (1)
				// RETURNING ROWID INTO ?", with one return type.
				this.newSql = new java.lang.StringBuffer().append(this.originalSql).append(" RETURNING ROWID INTO ?").toString();
				this.returnTypes = new int[]
				{
					104
				};
				return this.newSql;
			case 1:
				return this.getNewSqlByColumnName();
			case 2:
				return this.getNewSqlByColumnIndexes();
			default:
				// Any autoKeyType other than the three constants raises error 89.
				DatabaseError.throwSqlException(89);
				return null;
			}
		}

		[LineNumberTable(new byte[]
		{
			160,
			94,
			131,
			167
		})]
		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static bool isInsertSqlStmt(string trimmedSQL)
		{
			if (trimmedSQL == null)
			{
				DatabaseError.throwSqlException(68);
			}
			// Leading whitespace and letter case are ignored, and a null argument raises error 68.
			return java.lang.String.instancehelper_startsWith(java.lang.String.instancehelper_toUpperCase(java.lang.String.instancehelper_trim(trimmedSQL)), "INSERT");
		}

		[LineNumberTable(new byte[]
		{
			160,
			137,
			135,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108
		})]
		internal void allocateSpaceForDescribedData(int size)
		{
			// Every describe array gets the same length. fillDescribedData then writes one row per
			// index in [0, size).
			this.numColumns = size;
			this.tableColumnNames = new string[size];
			this.tableColumnTypes = new int[size];
			this.tableMaxLengths = new int[size];
			this.tableNullables = new bool[size];
			this.tableFormOfUses = new short[size];
			this.tablePrecisions = new int[size];
			this.tableScales = new int[size];
			this.tableTypeNames = new string[size];
		}

		[LineNumberTable(new byte[]
		{
			159,
			75,
			70,
			105,
			105,
			106,
			105,
			105,
			106,
			106,
			106
		})]
		internal void fillDescribedData(int i, string columnName, int columnType, int maxLength, bool nullable, short formOfUse, int precision, int scale, string typeName)
		{
			this.tableColumnNames[i] = columnName;
			this.tableColumnTypes[i] = columnType;
			this.tableMaxLengths[i] = maxLength;
			this.tableNullables[i] = nullable;
			this.tableFormOfUses[i] = formOfUse;
			this.tablePrecisions[i] = precision;
			this.tableScales[i] = scale;
			this.tableTypeNames[i] = typeName;
		}

		[LineNumberTable(new byte[]
		{
			160,
			166,
			137,
			172,
			185,
			102,
			162,
			166
		})]
		internal void initMetaData(OracleReturnResultSet ors)
		{
			// Only the first call takes effect, and later calls with another result set change
			// nothing.
			if (this.returnAccessors != null)
			{
				return;
			}
			// The array reference is shared, so the description set below changes the accessors
			// that ors itself holds.
			this.returnAccessors = ors.returnAccessors;
			switch (this.autoKeyType)
			{
			case 0:
				this.initMetaDataKeyFlag();
				break;
			case 1:
			case 2:
				this.initMetaDataColumnIndexes();
				return;
			default:
				return;
			}
		}

		[LineNumberTable(new byte[]
		{
			160,
			221,
			110,
			134
		})]
		internal override int getValidColumnIndex(int index)
		{
			// Maps a 1-based JDBC column number to an array index, for example 1 to 0. Anything
			// outside 1..count raises error 3.
			if (index <= 0 || index > this.returnAccessors.Length)
			{
				DatabaseError.throwSqlException(3);
			}
			return index - 1;
		}

		[LineNumberTable(343)]
		public override int getColumnCount()
		{
			return this.returnAccessors.Length;
		}

		[LineNumberTable(new byte[]
		{
			160,
			235,
			110,
			134
		})]
		public override string getColumnName(int column)
		{
			if (column <= 0 || column > this.returnAccessors.Length)
			{
				DatabaseError.throwSqlException(3);
			}
			return this.returnAccessors[column - 1].columnName;
		}

		[LineNumberTable(new byte[]
		{
			160,
			244,
			110,
			134
		})]
		public override string getTableName(int column)
		{
			// Every valid column reports the single table name parsed from the INSERT text.
			if (column <= 0 || column > this.returnAccessors.Length)
			{
				DatabaseError.throwSqlException(3);
			}
			return this.getTableName();
		}

		internal override Accessor[] getDescription()
		{
			// Returns the shared array itself rather than a copy.
			return this.returnAccessors;
		}

		internal string originalSql;

		internal string newSql;

		internal string tableName;

		internal string[] columnNames;

		internal int[] columnIndexes;

		internal int numColumns;

		internal string[] tableColumnNames;

		internal int[] tableColumnTypes;

		internal int[] tableMaxLengths;

		internal bool[] tableNullables;

		internal short[] tableFormOfUses;

		internal int[] tablePrecisions;

		internal int[] tableScales;

		internal string[] tableTypeNames;

		/// <summary>
		/// Holds one of KEYFLAG, COLUMNAME or COLUMNINDEX, and is fixed by the constructor.
		/// </summary>
		internal int autoKeyType;

		/// <summary>
		/// Holds one type code per RETURNING placeholder, in placeholder order.
		/// </summary>
		internal new int[] returnTypes;

		internal Accessor[] returnAccessors;

		internal const int KEYFLAG = 0;

		internal const int COLUMNAME = 1;

		internal const int COLUMNINDEX = 2;
	}
}
