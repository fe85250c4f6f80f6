/*
 * Builds an in-memory inner join of row sets. Each row set passed to addRowSet is turned into an
 * OracleCachedRowSet, and doInnerJoin pairs every current row with every row of the new set whose
 * match-column values are equal, then replaces this object's rows and metadata with the combined
 * result. The first row set added is simply copied in, and each later one is joined against the
 * accumulated result, so adding A, B, C yields (A joined with B) joined with C. The added row sets
 * and their table names are kept in two Vectors, filled side by side, that getRowSets,
 * getRowSetNames and getWhereClause read back. Only join type 1 is accepted, both by setJoinType
 * and by the switch in addRowSet, and most of the explicit interface members at the end throw
 * AbstractMethodError instead of doing work.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;
using java.io;
using java.lang;
using java.math;
using java.net;
using java.sql;
using java.util;
using javax.sql;
using javax.sql.rowset;
using oracle.jdbc;
using oracle.jdbc.driver;
using SerializationInfo = System.Runtime.Serialization.SerializationInfo;
using StreamingContext = System.Runtime.Serialization.StreamingContext;

namespace oracle.jdbc.rowset
{
	/// <summary>
	/// Join row set whose joined data lives in the rows, metadata and match columns inherited from
	/// the cached-row-set base, while the fields below track only which row sets were added and the
	/// chosen join type. The addRowSet overloads and getWhereClause are marked Synchronized, so
	/// calls on one instance run one at a time, but a join moves the inherited cursor and leaves it
	/// wherever the join loop ends.
	/// </summary>
	[Implements(new string[] { "javax.sql.rowset.JoinRowSet" })]
	[System.Serializable]
	public class OracleJoinRowSet : OracleWebRowSet, java.sql.ResultSet, java.sql.Wrapper, java.lang.AutoCloseable, RowSet, Joinable, CachedRowSet, WebRowSet, JoinRowSet
	{
		// Suffix for the names of left-side match columns when doInnerJoin rebuilds the metadata.
		private const string MATCH_COLUMN_SUFFIX = "#MATCH_COLUMN";

		// Indexed by the JoinRowSet join-type constants (0 cross, 1 inner, 2 left outer, 3 right
		// outer, 4 full). The static constructor sets only index 1 to true, and the supports
		// methods read this table.
		private static bool[] supportedJoins;

		// Current join type; it starts at 1 and setJoinType rejects every other value.
		private int joinType;

		// Row sets in the order they were added, stored as the caller passed them rather than as
		// the cached copies used in the join. getWhereClause casts each entry to OracleRowSet.
		private Vector addedRowSets;

		// Table name for the entry of addedRowSets at the same position, or null when that row set
		// is not an OracleRowSet.
		private Vector addedRowSetNames;

		private object lockForJoinActions;

		// Returns a cached row set that doInnerJoin can rewind and scan many times. An
		// OracleCachedRowSet is used as is, so it is the same object and the join moves its
		// cursor. An OracleJDBCRowSet is read into a new cached copy that also receives its
		// match-column indexes, and any other RowSet raises SQLException.
		[LineNumberTable(new byte[] { 162, 129, 136, 137, 136, 102, 135, 108, 169, 144 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		private OracleCachedRowSet checkAndWrapRowSet(RowSet rowSet)
		{
			OracleCachedRowSet oracleCachedRowSet;
			// Checking the cached type first takes the no-copy path for row sets that are already
			// cached.
			if (rowSet is OracleCachedRowSet)
			{
				oracleCachedRowSet = (OracleCachedRowSet)(object)rowSet;
			}
			else if (rowSet is OracleJDBCRowSet)
			{
				oracleCachedRowSet = new OracleCachedRowSet();
				oracleCachedRowSet.populate((java.sql.ResultSet)(object)rowSet);
				// Without this step the copy would have no match columns, and doInnerJoin reads
				// them from the copy, not from the original.
				int[] matchColumnIndexes = ((OracleJDBCRowSet)(object)rowSet).getMatchColumnIndexes();
				((OracleRowSet)oracleCachedRowSet).setMatchColumn(matchColumnIndexes);
			}
			else
			{
				// Any RowSet that is neither type is rejected here, before addRowSet has changed
				// any state.
				string message = "Third-party RowSet Join not yet supported";
				throw new SQLException(message);
			}
			return oracleCachedRowSet;
		}

		// Table name reported by an OracleRowSet, or null for any other row set. addRowSet stores
		// the result in addedRowSetNames.
		[LineNumberTable(new byte[] { 162, 151, 98, 136, 172 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		private string getMatchColumnTableName(RowSet rowSet)
		{
			string text = null;
			if (rowSet is OracleRowSet)
			{
				text = ((OracleRowSet)(object)rowSet).getTableName();
			}
			return text;
		}

		// Replaces this row set's contents with the inner join of its current rows and the given
		// cached row set. The first call just copies the argument in. Later calls build merged
		// metadata where the left columns keep their positions and the right columns follow
		// without the right match columns. Then every left row is compared with every right row,
		// left rows times right rows comparisons, and the pairs whose match values are all equal
		// are kept.
		[LineNumberTable(new byte[]
		{
			161, 163, 173, 113, 135, 209, 104, 136, 103, 167,
			188, 168, 191, 13, 141, 99, 137, 136, 99, 226,
			59, 232, 73, 250, 52, 235, 81, 141, 169, 106,
			137, 140, 99, 137, 136, 99, 226, 59, 232, 73,
			132, 209, 105, 232, 69, 232, 40, 235, 92, 166,
			104, 130, 144, 103, 134, 140, 135, 99, 137, 108,
			108, 139, 99, 226, 57, 232, 75, 135, 170, 141,
			17, 232, 69, 137, 138, 246, 60, 232, 73, 233,
			29, 235, 59, 235, 109, 103, 103, 113, 231, 70
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		private void doInnerJoin(OracleCachedRowSet rowSet)
		{
			// With no row set added yet there is nothing to join against, so the argument's
			// metadata, rows and match columns become this object's own. addRowSet records a row
			// set only after this method returns, so the list is empty exactly until the first
			// successful addition.
			if (addedRowSets.isEmpty())
			{
				((OracleCachedRowSet)this).setMetaData((RowSetMetaData)(object)((OracleRowSet)rowSet).getMetaData());
				((OracleCachedRowSet)this).populate((java.sql.ResultSet)(object)rowSet);
				((OracleCachedRowSet)this).setMatchColumn(((OracleRowSet)rowSet).getMatchColumnIndexes());
				// Returning early means no metadata is merged, and the match columns keep their
				// original names without the suffix.
				return;
			}
			// Joined rows collect here and replace the inherited rows only after the whole loop,
			// so an exception midway leaves the previous rows and metadata in place.
			Vector joinedRows = new Vector(100);
			OracleRowSetMetaData oracleRowSetMetaData = new OracleRowSetMetaData(10);
			// Left and right match columns are paired by position: matchColumnIndexes[n] on this
			// set is compared with matchColumnIndexes2[n] on the argument.
			int[] matchColumnIndexes = ((OracleCachedRowSet)this).getMatchColumnIndexes();
			int[] matchColumnIndexes2 = ((OracleRowSet)rowSet).getMatchColumnIndexes();
			// Right match columns are dropped because their values equal the left ones. Example: a
			// 3-column result with match column {1}, joined to a 4-column row set with match
			// column {2}, gives 3 + 4 - 1 = 6 columns.
			int totalColumnCount = ((OracleCachedRowSet)this).getMetaData().getColumnCount() + ((OracleRowSet)rowSet).getMetaData().getColumnCount() - matchColumnIndexes2.Length;
			((RowSetMetaData)oracleRowSetMetaData).setColumnCount(totalColumnCount);
			// Table name given to the left match columns: the two table names separated by '#', so
			// EMP and DEPT give EMP#DEPT.
			string joinedTableName = ((OracleCachedRowSet)this).getTableName() + "#" + ((OracleRowSet)rowSet).getTableName();
			// Left columns are copied to the same positions 1..colCount. A column listed among the
			// left match columns is flagged, so its name gets the match suffix and its table name
			// becomes joinedTableName.
			for (int i = 1; i <= colCount; i++)
			{
				int isMatchColumn = 0;
				for (int j = 0; j < matchColumnIndexes.Length; j++)
				{
					if (i == matchColumnIndexes[j])
					{
						isMatchColumn = 1;
						break;
					}
				}
				setNewColumnMetaData(i, oracleRowSetMetaData, i, (RowSetMetaData)(object)rowsetMetaData, isMatchColumn != 0, joinedTableName);
			}
			RowSetMetaData rowSetMetaData = (RowSetMetaData)(object)((OracleRowSet)rowSet).getMetaData();
			int columnCount = ((java.sql.ResultSetMetaData)rowSetMetaData).getColumnCount();
			// Right-side columns are placed after the left ones, starting at colCount + 1.
			int metaDataIndex = colCount + 1;
			// columnMap[c - 1] holds the joined position of right column c, or -1 when c is a
			// right match column. In the example above, right columns 1, 3 and 4 map to 4, 5 and
			// 6, and column 2 maps to -1.
			int[] columnMap = new int[columnCount];
			for (int column = 1; column <= columnCount; column++)
			{
				int isMatchColumn2 = 0;
				for (int k = 0; k < matchColumnIndexes2.Length; k++)
				{
					if (column == matchColumnIndexes2[k])
					{
						isMatchColumn2 = 1;
						break;
					}
				}
				if (isMatchColumn2 == 0)
				{
					// isMatchColumn2 is always false in this branch, so the kept right columns
					// carry their own names and table names.
					setNewColumnMetaData(metaDataIndex, oracleRowSetMetaData, column, rowSetMetaData, isMatchColumn2 != 0, joinedTableName);
					columnMap[column - 1] = metaDataIndex;
					metaDataIndex++;
				}
				else
				{
					// -1 marks a column that the row-copy loop below skips.
					columnMap[column - 1] = -1;
				}
			}
			((OracleCachedRowSet)this).beforeFirst();
			// The right row count is read once; the inner loop rewinds the argument and walks all
			// of its rows for every left row.
			int size = ((OracleCachedRowSet)rowSet).size();
			// The outer loop visits rowCount left rows from the rewound cursor, so the result
			// keeps left-row order and, within each left row, right-row order.
			for (int l = 1; l <= rowCount; l++)
			{
				((OracleCachedRowSet)this).next();
				((OracleCachedRowSet)rowSet).beforeFirst();
				for (int m = 1; m <= size; m++)
				{
					((OracleCachedRowSet)rowSet).next();
					// A pair matches only when every paired match column is equal by Java equals;
					// the first unequal pair ends the check.
					int rowsMatch = 1;
					for (int n = 0; n < matchColumnIndexes.Length; n++)
					{
						object leftValue = ((OracleCachedRowSet)this).getObject(matchColumnIndexes[n]);
						object rightValue = ((OracleRowSet)rowSet).getObject(matchColumnIndexes2[n]);
						if (!java.lang.Object.instancehelper_equals(leftValue, rightValue))
						{
							rowsMatch = 0;
							break;
						}
					}
					if (rowsMatch != 0)
					{
						// The new row is sized to the joined column count. Left values fill
						// 1..colCount, and right non-match values go to the positions given by
						// columnMap.
						OracleRow oracleRow = new OracleRow(totalColumnCount, true);
						for (int leftColumn = 1; leftColumn <= colCount; leftColumn++)
						{
							oracleRow.updateObject(leftColumn, ((OracleCachedRowSet)this).getObject(leftColumn));
						}
						for (int rightColumn = 1; rightColumn <= columnCount; rightColumn++)
						{
							if (columnMap[rightColumn - 1] != -1)
							{
								oracleRow.updateObject(columnMap[rightColumn - 1], ((OracleRowSet)rowSet).getObject(rightColumn));
							}
						}
						joinedRows.add((object)oracleRow);
					}
				}
			}
			// The joined rows are installed, presentRow is reset to 0 and rowCount is taken from
			// the new Vector, so an inner join with no matching pairs leaves zero rows.
			rows = joinedRows;
			presentRow = 0;
			rowCount = rows.size();
			// Metadata is swapped last, so it matches the rows just installed.
			setMetaData(oracleRowSetMetaData);
		}

		// Validates the argument, converts it to a cached row set, joins it into this result, and
		// only then records it and its table name, so a failed join records nothing. A null
		// argument, or one that is not a RowSet, raises SQLException before any work is done.
		[LineNumberTable(new byte[] { 65, 99, 144, 104, 144, 109, 141, 191, 2, 135, 109, 109, 226, 71, 144 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void addRowSet(Joinable j)
		{
			if (j == null)
			{
				string message = "Invalid empty RowSet parameter";
				throw new SQLException(message);
			}
			if (!(j is RowSet))
			{
				string message2 = "The parameter is not a RowSet instance";
				throw new SQLException(message2);
			}
			OracleCachedRowSet srcRowSet = checkAndWrapRowSet((RowSet)(object)j);
			// The table name is taken from the original argument, not from the cached copy.
			string matchColumnTableName = getMatchColumnTableName((RowSet)(object)j);
			// Case 1 is the inner join. Every other join type falls to default and throws, though
			// setJoinType already keeps joinType at 1.
			switch (joinType)
			{
			case 1:
				doInnerJoin(srcRowSet);
				addedRowSets.add((object)j);
				addedRowSetNames.add((object)matchColumnTableName);
				break;
			default:
			{
				string message3 = "Join type is not supported";
				throw new SQLException(message3);
			}
			}
		}

		// Sets match column i on the row set itself, so the change stays on the caller's object,
		// then adds the row set through addRowSet(Joinable).
		[LineNumberTable(new byte[] { 111, 236, 69, 172 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void addRowSet(RowSet rs, int i)
		{
			((OracleRowSet)(object)rs).setMatchColumn(i);
			addRowSet((Joinable)(object)rs);
		}

		// Same as the index overload, but the match column is chosen by name.
		[LineNumberTable(new byte[] { 160, 76, 236, 69, 172 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void addRowSet(RowSet rs, string str)
		{
			((OracleRowSet)(object)rs).setMatchColumn(str);
			addRowSet((Joinable)(object)rs);
		}

		// Checks that both arrays have the same length before touching any row set, then sets each
		// match column and adds each row set in array order. An exception on element k leaves the
		// elements before k already joined and recorded.
		[LineNumberTable(new byte[] { 160, 114, 102, 144, 135, 240, 69, 238, 57, 230, 75 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void addRowSet(RowSet[] rsarr, int[] iarr)
		{
			if (rsarr.Length != iarr.Length)
			{
				string message = "Number of elements in rowsets is not equal to match columns";
				throw new SQLException(message);
			}
			for (int i = 0; i < rsarr.Length; i++)
			{
				((OracleRowSet)(object)rsarr[i]).setMatchColumn(iarr[i]);
				addRowSet((Joinable)(object)rsarr[i]);
			}
		}

		// Name-based counterpart of the array overload above, with the same length check and the
		// same in-order behavior when an element fails.
		[LineNumberTable(new byte[] { 160, 159, 102, 144, 135, 240, 69, 238, 57, 230, 75 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public virtual void addRowSet(RowSet[] rsarr, string[] strarr)
		{
			if (rsarr.Length != strarr.Length)
			{
				string message = "Number of elements in rowsets is not equal to match columns";
				throw new SQLException(message);
			}
			for (int i = 0; i < rsarr.Length; i++)
			{
				((OracleRowSet)(object)rsarr[i]).setMatchColumn(strarr[i]);
				addRowSet((Joinable)(object)rsarr[i]);
			}
		}

		// Returns the Vector this class appends to, not a copy, so it reflects later additions and
		// holds the caller's row sets rather than the cached copies used in the joins.
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual Collection getRowSets()
		{
			return addedRowSets;
		}

		// Copies the stored names into a String array in the order the row sets were added; an
		// entry is null where its row set was not an OracleRowSet.
		[LineNumberTable(new byte[] { 160, 204, 108, 104, 135, 11, 198 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual string[] getRowSetNames()
		{
			object[] names = addedRowSetNames.toArray();
			string[] result = new string[names.Length];
			for (int i = 0; i < names.Length; i++)
			{
				result[i] = (string)names[i];
			}
			return result;
		}

		// Returns the result of createCopy as a CachedRowSet after replacing the copy's command
		// text. The cast requires createCopy to yield an OracleCachedRowSet.
		[LineNumberTable(new byte[] { 160, 243, 172, 139 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual CachedRowSet toCachedRowSet()
		{
			OracleCachedRowSet oracleCachedRowSet = (OracleCachedRowSet)(object)createCopy();
			oracleCachedRowSet.setCommand("");
			return oracleCachedRowSet;
		}

		public virtual int getJoinType()
		{
			return joinType;
		}

		// Each supports method reads the supportedJoins entry for its JoinRowSet constant, so only
		// supportsInnerJoin returns true.
		[LineNumberTable(387)]
		public virtual bool supportsCrossJoin()
		{
			return supportedJoins[0] != false;
		}

		[LineNumberTable(397)]
		public virtual bool supportsInnerJoin()
		{
			return supportedJoins[1] != false;
		}

		[LineNumberTable(407)]
		public virtual bool supportsLeftOuterJoin()
		{
			return supportedJoins[2] != false;
		}

		[LineNumberTable(417)]
		public virtual bool supportsRightOuterJoin()
		{
			return supportedJoins[3] != false;
		}

		[LineNumberTable(427)]
		public virtual bool supportsFullJoin()
		{
			return supportedJoins[4] != false;
		}

		// Rejects every type but 1 with SQLException before assigning, so a rejected call leaves
		// the current join type unchanged.
		[LineNumberTable(new byte[] { 161, 72, 100, 144, 103 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setJoinType(int joinType)
		{
			if (joinType != 1)
			{
				string message = "Join type is not supported";
				throw new SQLException(message);
			}
			this.joinType = joinType;
		}

		// Describes the joins as SQL-like text by chaining consecutive row sets: set k-1 is
		// compared with set k on their paired match columns, using each set's table name and the
		// column names from its metadata. Example with tables A, B and C, each matched on column
		// ID: "WHERE\n(A.ID = B.ID)\nAND\n(B.ID = C.ID);".
		[LineNumberTable(new byte[] { 161, 90, 110, 134, 102, 140, 114, 103, 103, 232, 71, 149, 133, 172, 116, 105, 105, 137, 140, 133, 172, 255, 82, 57, 235, 78, 99, 99, 99, 228, 35, 235, 96, 140 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public virtual string getWhereClause()
		{
			// With fewer than two row sets there is no pair to compare, so only the keyword is
			// returned, with no newline or semicolon.
			if (addedRowSets.size() < 2)
			{
				return "WHERE";
			}
			StringBuffer stringBuffer = new StringBuffer();
			// Header line; each condition follows on its own line.
			stringBuffer.append("WHERE\n");
			// The previous set's indexes, metadata and table name are carried forward in these
			// three variables, starting with the first added set.
			OracleRowSet oracleRowSet = (OracleRowSet)addedRowSets.get(0);
			int[] matchColumnIndexes = oracleRowSet.getMatchColumnIndexes();
			java.sql.ResultSetMetaData metaData = oracleRowSet.getMetaData();
			string tableName = oracleRowSet.getTableName();
			for (int i = 1; i < addedRowSets.size(); i++)
			{
				if (i > 1)
				{
					stringBuffer.append("\nAND\n");
				}
				OracleRowSet oracleRowSet2 = (OracleRowSet)addedRowSets.get(i);
				int[] matchColumnIndexes2 = oracleRowSet2.getMatchColumnIndexes();
				java.sql.ResultSetMetaData metaData2 = oracleRowSet2.getMetaData();
				string tableName2 = oracleRowSet2.getTableName();
				// The number of conditions per pair follows the previous set's match-column count,
				// and the columns are paired by position.
				for (int j = 0; j < matchColumnIndexes.Length; j++)
				{
					if (j > 0)
					{
						stringBuffer.append("\nAND\n");
					}
					stringBuffer.append("(" + tableName + "." + metaData.getColumnName(matchColumnIndexes[j]) + " = " + tableName2 + "." + metaData2.getColumnName(matchColumnIndexes2[j]) + ")");
				}
				// The current set becomes the previous one for the next pair. Cloning gives an
				// independent array, so changes to the set's own array cannot affect the next
				// comparison.
				matchColumnIndexes = (int[])matchColumnIndexes2.Clone();
				metaData = (java.sql.ResultSetMetaData)(object)metaData2;
				tableName = tableName2;
			}
			// The text ends with a semicolon after the last condition.
			stringBuffer.append(";");
			return stringBuffer.toString();
		}

		// Copies one column's metadata, property by property, from position fromColIdx of
		// rowsetMetaData into position intoColIdx of resultsetMetaData. For a match column, the
		// name gets the #MATCH_COLUMN suffix and the table name becomes tblName; otherwise both
		// are copied unchanged.
		[LineNumberTable(new byte[] { 158, 224, 131, 111, 111, 111, 175, 131, 255, 11, 69, 175, 142, 111, 111, 111, 111, 111, 111, 111, 111, 143, 131, 203, 143 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private void setNewColumnMetaData(int intoColIdx, RowSetMetaData resultsetMetaData, int fromColIdx, RowSetMetaData rowsetMetaData, bool isMatchingColumn, string tblName)
		{
			int matching = (isMatchingColumn ? 1 : 0);
			((RowSetMetaData)resultsetMetaData).setAutoIncrement(intoColIdx, ((java.sql.ResultSetMetaData)rowsetMetaData).isAutoIncrement(fromColIdx));
			((RowSetMetaData)resultsetMetaData).setCaseSensitive(intoColIdx, ((java.sql.ResultSetMetaData)rowsetMetaData).isCaseSensitive(fromColIdx));
			((RowSetMetaData)resultsetMetaData).setCatalogName(intoColIdx, ((java.sql.ResultSetMetaData)rowsetMetaData).getCatalogName(fromColIdx));
			((RowSetMetaData)resultsetMetaData).setColumnDisplaySize(intoColIdx, ((java.sql.ResultSetMetaData)rowsetMetaData).getColumnDisplaySize(fromColIdx));
			// The label is later copied from the target's column name, so the name must be set
			// first; a match column's label therefore carries the suffix too.
			if (matching != 0)
			{
				((RowSetMetaData)resultsetMetaData).setColumnName(intoColIdx, ((java.sql.ResultSetMetaData)rowsetMetaData).getColumnName(intoColIdx) + "#MATCH_COLUMN");
			}
			else
			{
				((RowSetMetaData)resultsetMetaData).setColumnName(intoColIdx, ((java.sql.ResultSetMetaData)rowsetMetaData).getColumnName(fromColIdx));
			}
			((RowSetMetaData)resultsetMetaData).setColumnLabel(intoColIdx, ((java.sql.ResultSetMetaData)resultsetMetaData).getColumnName(intoColIdx));
			((RowSetMetaData)resultsetMetaData).setColumnType(intoColIdx, ((java.sql.ResultSetMetaData)rowsetMetaData).getColumnType(fromColIdx));
			((RowSetMetaData)resultsetMetaData).setColumnTypeName(intoColIdx, ((java.sql.ResultSetMetaData)rowsetMetaData).getColumnTypeName(fromColIdx));
			((RowSetMetaData)resultsetMetaData).setCurrency(intoColIdx, ((java.sql.ResultSetMetaData)rowsetMetaData).isCurrency(fromColIdx));
			((RowSetMetaData)resultsetMetaData).setNullable(intoColIdx, ((java.sql.ResultSetMetaData)rowsetMetaData).isNullable(fromColIdx));
			((RowSetMetaData)resultsetMetaData).setPrecision(intoColIdx, ((java.sql.ResultSetMetaData)rowsetMetaData).getPrecision(fromColIdx));
			((RowSetMetaData)resultsetMetaData).setScale(intoColIdx, ((java.sql.ResultSetMetaData)rowsetMetaData).getScale(fromColIdx));
			((RowSetMetaData)resultsetMetaData).setSchemaName(intoColIdx, ((java.sql.ResultSetMetaData)rowsetMetaData).getSchemaName(fromColIdx));
			((RowSetMetaData)resultsetMetaData).setSearchable(intoColIdx, ((java.sql.ResultSetMetaData)rowsetMetaData).isSearchable(fromColIdx));
			((RowSetMetaData)resultsetMetaData).setSigned(intoColIdx, ((java.sql.ResultSetMetaData)rowsetMetaData).isSigned(fromColIdx));
			// tblName is the '#'-joined name built by doInnerJoin.
			if (matching != 0)
			{
				((RowSetMetaData)resultsetMetaData).setTableName(intoColIdx, tblName);
			}
			else
			{
				((RowSetMetaData)resultsetMetaData).setTableName(intoColIdx, ((java.sql.ResultSetMetaData)rowsetMetaData).getTableName(fromColIdx));
			}
		}

		// Starts with the inner join type and empty lists; the first addRowSet supplies the rows
		// and metadata.
		[LineNumberTable(new byte[] { 23, 136, 103, 107, 107 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public OracleJoinRowSet()
		{
			joinType = 1;
			addedRowSets = new Vector();
			addedRowSetNames = new Vector();
		}

		// Index 1, the inner join, is the only type marked as supported.
		[LineNumberTable(58)]
		static OracleJoinRowSet()
		{
			supportedJoins = new bool[] { false, true, false, false, false };
		}

		// This and the following explicit interface members that throw AbstractMethodError give
		// these interface methods a body here. Calling any of them through RowSet, ResultSet or
		// Wrapper raises that error with the Java method name and descriptor, and the arguments
		// are never read.
		[HideFromJava]
		void RowSet.setNull(string obj0, int obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setNull(Ljava.lang.String;I)V");
		}

		[HideFromJava]
		void RowSet.setNull(string obj0, int obj1, string obj2)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setNull(Ljava.lang.String;ILjava.lang.String;)V");
		}

		[HideFromJava]
		void RowSet.setBoolean(string obj0, bool obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setBoolean(Ljava.lang.String;Z)V");
		}

		[HideFromJava]
		void RowSet.setByte(string obj0, byte obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setByte(Ljava.lang.String;B)V");
		}

		[HideFromJava]
		void RowSet.setShort(string obj0, short obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setShort(Ljava.lang.String;S)V");
		}

		[HideFromJava]
		void RowSet.setInt(string obj0, int obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setInt(Ljava.lang.String;I)V");
		}

		[HideFromJava]
		void RowSet.setLong(string obj0, long obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setLong(Ljava.lang.String;J)V");
		}

		[HideFromJava]
		void RowSet.setFloat(string obj0, float obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setFloat(Ljava.lang.String;F)V");
		}

		[HideFromJava]
		void RowSet.setDouble(string obj0, double obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setDouble(Ljava.lang.String;D)V");
		}

		[HideFromJava]
		void RowSet.setBigDecimal(string obj0, BigDecimal obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setBigDecimal(Ljava.lang.String;Ljava.math.BigDecimal;)V");
		}

		[HideFromJava]
		void RowSet.setString(string obj0, string obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setString(Ljava.lang.String;Ljava.lang.String;)V");
		}

		[HideFromJava]
		void RowSet.setBytes(string obj0, byte[] obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setBytes(Ljava.lang.String;[B)V");
		}

		[HideFromJava]
		void RowSet.setTimestamp(string obj0, Timestamp obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setTimestamp(Ljava.lang.String;Ljava.sql.Timestamp;)V");
		}

		[HideFromJava]
		void RowSet.setAsciiStream(string obj0, InputStream obj1, int obj2)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setAsciiStream(Ljava.lang.String;Ljava.io.InputStream;I)V");
		}

		[HideFromJava]
		void RowSet.setBinaryStream(string obj0, InputStream obj1, int obj2)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setBinaryStream(Ljava.lang.String;Ljava.io.InputStream;I)V");
		}

		[HideFromJava]
		void RowSet.setCharacterStream(string obj0, Reader obj1, int obj2)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setCharacterStream(Ljava.lang.String;Ljava.io.Reader;I)V");
		}

		// The index-based stream setters in this group throw as well; the index and the stream are
		// ignored.
		[HideFromJava]
		void RowSet.setAsciiStream(int i, InputStream @is)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setAsciiStream(ILjava.io.InputStream;)V");
		}

		[HideFromJava]
		void RowSet.setAsciiStream(string obj0, InputStream obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setAsciiStream(Ljava.lang.String;Ljava.io.InputStream;)V");
		}

		[HideFromJava]
		void RowSet.setBinaryStream(int i, InputStream @is)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setBinaryStream(ILjava.io.InputStream;)V");
		}

		[HideFromJava]
		void RowSet.setBinaryStream(string obj0, InputStream obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setBinaryStream(Ljava.lang.String;Ljava.io.InputStream;)V");
		}

		[HideFromJava]
		void RowSet.setCharacterStream(int i, Reader r)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setCharacterStream(ILjava.io.Reader;)V");
		}

		[HideFromJava]
		void RowSet.setCharacterStream(string obj0, Reader obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setCharacterStream(Ljava.lang.String;Ljava.io.Reader;)V");
		}

		[HideFromJava]
		void RowSet.setNCharacterStream(int i, Reader value)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setNCharacterStream(ILjava.io.Reader;)V");
		}

		[HideFromJava]
		void RowSet.setObject(string obj0, object obj1, int obj2, int obj3)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setObject(Ljava.lang.String;Ljava.lang.Object;II)V");
		}

		[HideFromJava]
		void RowSet.setObject(string obj0, object obj1, int obj2)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setObject(Ljava.lang.String;Ljava.lang.Object;I)V");
		}

		[HideFromJava]
		void RowSet.setObject(string obj0, object obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setObject(Ljava.lang.String;Ljava.lang.Object;)V");
		}

		[HideFromJava]
		void RowSet.setBlob(int i, InputStream @is, long l)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setBlob(ILjava.io.InputStream;J)V");
		}

		[HideFromJava]
		void RowSet.setBlob(int i, InputStream @is)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setBlob(ILjava.io.InputStream;)V");
		}

		[HideFromJava]
		void RowSet.setBlob(string obj0, InputStream obj1, long obj2)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setBlob(Ljava.lang.String;Ljava.io.InputStream;J)V");
		}

		[HideFromJava]
		void RowSet.setBlob(string obj0, Blob obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setBlob(Ljava.lang.String;Ljava.sql.Blob;)V");
		}

		[HideFromJava]
		void RowSet.setBlob(string obj0, InputStream obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setBlob(Ljava.lang.String;Ljava.io.InputStream;)V");
		}

		[HideFromJava]
		void RowSet.setClob(int i, Reader r, long l)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setClob(ILjava.io.Reader;J)V");
		}

		[HideFromJava]
		void RowSet.setClob(int i, Reader r)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setClob(ILjava.io.Reader;)V");
		}

		[HideFromJava]
		void RowSet.setClob(string obj0, Reader obj1, long obj2)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setClob(Ljava.lang.String;Ljava.io.Reader;J)V");
		}

		[HideFromJava]
		void RowSet.setClob(string obj0, Clob obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setClob(Ljava.lang.String;Ljava.sql.Clob;)V");
		}

		[HideFromJava]
		void RowSet.setClob(string obj0, Reader obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setClob(Ljava.lang.String;Ljava.io.Reader;)V");
		}

		[HideFromJava]
		void RowSet.setDate(string obj0, java.sql.Date obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setDate(Ljava.lang.String;Ljava.sql.Date;)V");
		}

		[HideFromJava]
		void RowSet.setDate(string obj0, java.sql.Date obj1, Calendar obj2)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setDate(Ljava.lang.String;Ljava.sql.Date;Ljava.util.Calendar;)V");
		}

		[HideFromJava]
		void RowSet.setTime(string obj0, Time obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setTime(Ljava.lang.String;Ljava.sql.Time;)V");
		}

		[HideFromJava]
		void RowSet.setTime(string obj0, Time obj1, Calendar obj2)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setTime(Ljava.lang.String;Ljava.sql.Time;Ljava.util.Calendar;)V");
		}

		[HideFromJava]
		void RowSet.setTimestamp(string obj0, Timestamp obj1, Calendar obj2)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setTimestamp(Ljava.lang.String;Ljava.sql.Timestamp;Ljava.util.Calendar;)V");
		}

		// The SQLXML, RowId, NString and NClob setters below throw in the same way, in both their
		// index and name forms.
		[HideFromJava]
		void RowSet.setSQLXML(int i, SQLXML xmlObject)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setSQLXML(ILjava.sql.SQLXML;)V");
		}

		[HideFromJava]
		void RowSet.setSQLXML(string obj0, SQLXML obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setSQLXML(Ljava.lang.String;Ljava.sql.SQLXML;)V");
		}

		[HideFromJava]
		void RowSet.setRowId(int obj0, RowId obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setRowId(ILjava.sql.RowId;)V");
		}

		[HideFromJava]
		void RowSet.setRowId(string obj0, RowId obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setRowId(Ljava.lang.String;Ljava.sql.RowId;)V");
		}

		[HideFromJava]
		void RowSet.setNString(int i, string obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setNString(ILjava.lang.String;)V");
		}

		[HideFromJava]
		void RowSet.setNString(string obj0, string obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setNString(Ljava.lang.String;Ljava.lang.String;)V");
		}

		[HideFromJava]
		void RowSet.setNCharacterStream(int i, Reader obj1, long obj2)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setNCharacterStream(ILjava.io.Reader;J)V");
		}

		[HideFromJava]
		void RowSet.setNCharacterStream(string obj0, Reader obj1, long obj2)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setNCharacterStream(Ljava.lang.String;Ljava.io.Reader;J)V");
		}

		[HideFromJava]
		void RowSet.setNCharacterStream(string obj0, Reader obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setNCharacterStream(Ljava.lang.String;Ljava.io.Reader;)V");
		}

		[HideFromJava]
		void RowSet.setNClob(string obj0, NClob obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setNClob(Ljava.lang.String;Ljava.sql.NClob;)V");
		}

		[HideFromJava]
		void RowSet.setNClob(string obj0, Reader obj1, long obj2)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setNClob(Ljava.lang.String;Ljava.io.Reader;J)V");
		}

		[HideFromJava]
		void RowSet.setNClob(string obj0, Reader obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setNClob(Ljava.lang.String;Ljava.io.Reader;)V");
		}

		[HideFromJava]
		void RowSet.setNClob(int i, Reader r, long length)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setNClob(ILjava.io.Reader;J)V");
		}

		[HideFromJava]
		void RowSet.setNClob(int i, NClob value)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setNClob(ILjava.sql.NClob;)V");
		}

		[HideFromJava]
		void RowSet.setNClob(int i, Reader r)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setNClob(ILjava.io.Reader;)V");
		}

		[HideFromJava]
		void RowSet.setURL(int i, URL url)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.setURL(ILjava.net.URL;)V");
		}

		// From here on the members belong to java.sql.ResultSet; reads and updates of RowId,
		// NClob, SQLXML, NString and stream types throw AbstractMethodError.
		[HideFromJava]
		RowId java.sql.ResultSet.getRowId(int i)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.getRowId(I)Ljava.sql.RowId;");
		}

		[HideFromJava]
		RowId java.sql.ResultSet.getRowId(string obj0)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.getRowId(Ljava.lang.String;)Ljava.sql.RowId;");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateRowId(int obj0, RowId obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateRowId(ILjava.sql.RowId;)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateRowId(string obj0, RowId obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateRowId(Ljava.lang.String;Ljava.sql.RowId;)V");
		}

		// getHoldability and isClosed also throw, so neither can be queried through the ResultSet
		// interface.
		[HideFromJava]
		int java.sql.ResultSet.getHoldability()
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.getHoldability()I");
		}

		[HideFromJava]
		bool java.sql.ResultSet.isClosed()
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.isClosed()Z");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateNString(int obj0, string obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateNString(ILjava.lang.String;)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateNString(string obj0, string obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateNString(Ljava.lang.String;Ljava.lang.String;)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateNClob(int columnIndex, NClob obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateNClob(ILjava.sql.NClob;)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateNClob(string obj0, NClob obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateNClob(Ljava.lang.String;Ljava.sql.NClob;)V");
		}

		[HideFromJava]
		NClob java.sql.ResultSet.getNClob(int obj0)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.getNClob(I)Ljava.sql.NClob;");
		}

		[HideFromJava]
		NClob java.sql.ResultSet.getNClob(string obj0)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.getNClob(Ljava.lang.String;)Ljava.sql.NClob;");
		}

		[HideFromJava]
		SQLXML java.sql.ResultSet.getSQLXML(int columnIndex)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.getSQLXML(I)Ljava.sql.SQLXML;");
		}

		[HideFromJava]
		SQLXML java.sql.ResultSet.getSQLXML(string obj0)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.getSQLXML(Ljava.lang.String;)Ljava.sql.SQLXML;");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateSQLXML(int obj0, SQLXML obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateSQLXML(ILjava.sql.SQLXML;)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateSQLXML(string obj0, SQLXML obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateSQLXML(Ljava.lang.String;Ljava.sql.SQLXML;)V");
		}

		[HideFromJava]
		string java.sql.ResultSet.getNString(int obj0)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.getNString(I)Ljava.lang.String;");
		}

		[HideFromJava]
		string java.sql.ResultSet.getNString(string obj0)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.getNString(Ljava.lang.String;)Ljava.lang.String;");
		}

		[HideFromJava]
		Reader java.sql.ResultSet.getNCharacterStream(int obj0)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.getNCharacterStream(I)Ljava.io.Reader;");
		}

		[HideFromJava]
		Reader java.sql.ResultSet.getNCharacterStream(string obj0)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.getNCharacterStream(Ljava.lang.String;)Ljava.io.Reader;");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateNCharacterStream(int obj0, Reader obj1, long obj2)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateNCharacterStream(ILjava.io.Reader;J)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateNCharacterStream(string obj0, Reader obj1, long obj2)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateNCharacterStream(Ljava.lang.String;Ljava.io.Reader;J)V");
		}

		// The update stream overloads that take a length throw whatever the length value is.
		[HideFromJava]
		void java.sql.ResultSet.updateAsciiStream(int obj0, InputStream obj1, long obj2)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateAsciiStream(ILjava.io.InputStream;J)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateBinaryStream(int obj0, InputStream obj1, long obj2)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateBinaryStream(ILjava.io.InputStream;J)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateCharacterStream(int obj0, Reader obj1, long obj2)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateCharacterStream(ILjava.io.Reader;J)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateAsciiStream(string obj0, InputStream obj1, long obj2)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateAsciiStream(Ljava.lang.String;Ljava.io.InputStream;J)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateBinaryStream(string obj0, InputStream obj1, long obj2)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateBinaryStream(Ljava.lang.String;Ljava.io.InputStream;J)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateCharacterStream(string obj0, Reader obj1, long obj2)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateCharacterStream(Ljava.lang.String;Ljava.io.Reader;J)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateBlob(int obj0, InputStream obj1, long obj2)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateBlob(ILjava.io.InputStream;J)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateBlob(string obj0, InputStream obj1, long obj2)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateBlob(Ljava.lang.String;Ljava.io.InputStream;J)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateClob(int columnIndex, Reader obj1, long obj2)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateClob(ILjava.io.Reader;J)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateClob(string obj0, Reader obj1, long obj2)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateClob(Ljava.lang.String;Ljava.io.Reader;J)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateNClob(int obj0, Reader obj1, long obj2)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateNClob(ILjava.io.Reader;J)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateNClob(string obj0, Reader obj1, long obj2)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateNClob(Ljava.lang.String;Ljava.io.Reader;J)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateNCharacterStream(int obj0, Reader obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateNCharacterStream(ILjava.io.Reader;)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateNCharacterStream(string obj0, Reader obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateNCharacterStream(Ljava.lang.String;Ljava.io.Reader;)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateAsciiStream(int obj0, InputStream obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateAsciiStream(ILjava.io.InputStream;)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateBinaryStream(int obj0, InputStream obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateBinaryStream(ILjava.io.InputStream;)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateCharacterStream(int obj0, Reader obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateCharacterStream(ILjava.io.Reader;)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateAsciiStream(string obj0, InputStream obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateAsciiStream(Ljava.lang.String;Ljava.io.InputStream;)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateBinaryStream(string obj0, InputStream obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateBinaryStream(Ljava.lang.String;Ljava.io.InputStream;)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateCharacterStream(string obj0, Reader obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateCharacterStream(Ljava.lang.String;Ljava.io.Reader;)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateBlob(int obj0, InputStream obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateBlob(ILjava.io.InputStream;)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateBlob(string obj0, InputStream obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateBlob(Ljava.lang.String;Ljava.io.InputStream;)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateClob(int columnIndex, Reader obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateClob(ILjava.io.Reader;)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateClob(string obj0, Reader obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateClob(Ljava.lang.String;Ljava.io.Reader;)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateNClob(int obj0, Reader obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateNClob(ILjava.io.Reader;)V");
		}

		[HideFromJava]
		void java.sql.ResultSet.updateNClob(string obj0, Reader obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.updateNClob(Ljava.lang.String;Ljava.io.Reader;)V");
		}

		// The typed getObject with a Class argument throws; the untyped getObject used in
		// doInnerJoin is a different member.
		[HideFromJava]
		object java.sql.ResultSet.getObject(int columnIndex, Class type)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.getObject(ILjava.lang.Class;)Ljava.lang.Object;");
		}

		[HideFromJava]
		object java.sql.ResultSet.getObject(string obj0, Class obj1)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.getObject(Ljava.lang.String;Ljava.lang.Class;)Ljava.lang.Object;");
		}

		// unwrap and isWrapperFor both throw, so the Wrapper interface gives no access to the
		// underlying object.
		[HideFromJava]
		object java.sql.Wrapper.unwrap(Class iface)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.unwrap(Ljava.lang.Class;)Ljava.lang.Object;");
		}

		[HideFromJava]
		bool java.sql.Wrapper.isWrapperFor(Class iface)
		{
			throw new AbstractMethodError("oracle.jdbc.rowset.OracleJoinRowSet.isWrapperFor(Ljava.lang.Class;)Z");
		}

		// Lets a C# using block end the row set by calling close.
		[HideFromJava]
		void System.IDisposable.Dispose()
		{
			close();
		}

		// Deserialization constructor: it passes both arguments to the base constructor and
		// assigns nothing itself.
		[HideFromJava]
		protected OracleJoinRowSet(SerializationInfo obj0, StreamingContext obj1)
			: base(obj0, obj1)
		{
		}
	}
}
