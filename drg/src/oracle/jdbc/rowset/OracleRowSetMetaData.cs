/*
 * Keeps a column-by-column copy of result-set metadata in parallel arrays, so a row set can answer
 * ResultSetMetaData queries and change answers through RowSetMetaData setters. One constructor
 * copies every attribute from a live ResultSetMetaData, and the other builds blank columns for a
 * given count. Both size all twenty per-column arrays to the column count. Every per-column getter
 * and setter first passes its 1-based JDBC index to validateColumnIndex, then reads or writes
 * array slot index minus one. Serialization goes through IKVM's Java serialization helpers in both
 * directions.
 */
using System;
using System.Runtime.CompilerServices;

namespace oracle.jdbc.rowset
{
	[global::System.Serializable]
	[global::IKVM.Attributes.Implements(new string[] { "javax.sql.RowSetMetaData", "java.io.Serializable" })]
	public class OracleRowSetMetaData : global::java.lang.Object, global::System.Runtime.Serialization.ISerializable, global::java.io.Serializable.__Interface, global::java.sql.Wrapper, global::java.sql.ResultSetMetaData, global::javax.sql.RowSetMetaData
	{
		// Builds a snapshot by asking the given metadata for every attribute of every column, so
		// later queries no longer touch the source. Any SQLException the source throws while
		// copying propagates out, and no object is produced.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			160, 101, 232, 85, 108, 113, 113, 113, 113, 113,
			113, 113, 113, 113, 113, 113, 113, 113, 113, 113,
			113, 113, 113, 113, 145, 142, 113, 113, 113, 113, 113,
			113, 113, 113, 113, 145, byte.MaxValue, 47, 72, 113, 211,
			105, 169, 113, 113, 113, 113, 113, 113, 113, 241,
			27, 233, 103
		})]
		internal OracleRowSetMetaData(global::java.sql.ResultSetMetaData context)
		{
			// The count is read once, and every array length and the loop bound depend on it. A
			// source that reports 0 columns yields empty arrays, and every indexed call on the
			// result then throws.
			this.columnCount = context.getColumnCount();
			this.searchable = new bool[this.columnCount];
			this.caseSensitive = new bool[this.columnCount];
			this.readOnly = new bool[this.columnCount];
			this.nullable = new int[this.columnCount];
			this.signed = new bool[this.columnCount];
			this.columnDisplaySize = new int[this.columnCount];
			this.columnType = new int[this.columnCount];
			this.columnLabel = new string[this.columnCount];
			this.columnName = new string[this.columnCount];
			this.schemaName = new string[this.columnCount];
			this.precision = new int[this.columnCount];
			this.scale = new int[this.columnCount];
			this.tableName = new string[this.columnCount];
			this.columnTypeName = new string[this.columnCount];
			this.writable = new bool[this.columnCount];
			this.definatelyWritable = new bool[this.columnCount];
			this.currency = new bool[this.columnCount];
			this.autoIncrement = new bool[this.columnCount];
			this.catalogName = new string[this.columnCount];
			this.columnClassName = new string[this.columnCount];
			// Slot num holds JDBC column num + 1, because ResultSetMetaData numbers columns from 1
			// while the arrays start at 0. For example, slot 0 is column 1.
			for (int num = 0; num < this.columnCount; num++)
			{
				this.searchable[num] = context.isSearchable(num + 1);
				this.caseSensitive[num] = context.isCaseSensitive(num + 1);
				this.readOnly[num] = context.isReadOnly(num + 1);
				this.nullable[num] = context.isNullable(num + 1);
				this.signed[num] = context.isSigned(num + 1);
				this.columnDisplaySize[num] = context.getColumnDisplaySize(num + 1);
				this.columnType[num] = context.getColumnType(num + 1);
				this.columnLabel[num] = context.getColumnLabel(num + 1);
				this.columnName[num] = context.getColumnName(num + 1);
				this.schemaName[num] = context.getSchemaName(num + 1);
				// Precision and scale are fetched from the source only when the column's type code
				// is one of the listed values. Any other code stores 0 for both. For example, a
				// column whose type code is 12 reports precision 0 and scale 0 here, whatever the
				// source would have said.
				if (this.columnType[num] == 2 || this.columnType[num] == 2 || this.columnType[num] == -5 || this.columnType[num] == 3 || this.columnType[num] == 8 || this.columnType[num] == 6 || this.columnType[num] == 4)
				{
					this.precision[num] = context.getPrecision(num + 1);
					this.scale[num] = context.getScale(num + 1);
				}
				else
				{
					this.precision[num] = 0;
					this.scale[num] = 0;
				}
				// The remaining attributes are copied without any type-based filtering, so they
				// mirror the source exactly.
				this.tableName[num] = context.getTableName(num + 1);
				this.columnTypeName[num] = context.getColumnTypeName(num + 1);
				this.writable[num] = context.isWritable(num + 1);
				this.definatelyWritable[num] = context.isDefinitelyWritable(num + 1);
				this.currency[num] = context.isCurrency(num + 1);
				this.autoIncrement[num] = context.isAutoIncrement(num + 1);
				this.catalogName[num] = context.getCatalogName(num + 1);
				this.columnClassName[num] = context.getColumnClassName(num + 1);
			}
		}

		// Builds metadata for i columns with placeholder values, for callers that fill in each
		// column through the setters. An i of 0 gives empty arrays, and a negative i makes the
		// array allocations throw.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			95, 232, 85, 103, 113, 113, 113, 113, 113, 113,
			113, 113, 113, 113, 113, 113, 113, 113, 113, 113,
			113, 113, 113, 145, 142, 105, 105, 105, 105, 105,
			105, 105, 109, 109, 109, 105, 105, 109, 109, 105,
			105, 105, 105, 109, 237, 43, 233, 87
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal OracleRowSetMetaData(int i)
		{
			this.columnCount = i;
			this.searchable = new bool[this.columnCount];
			this.caseSensitive = new bool[this.columnCount];
			this.readOnly = new bool[this.columnCount];
			this.nullable = new int[this.columnCount];
			this.signed = new bool[this.columnCount];
			this.columnDisplaySize = new int[this.columnCount];
			this.columnType = new int[this.columnCount];
			this.columnLabel = new string[this.columnCount];
			this.columnName = new string[this.columnCount];
			this.schemaName = new string[this.columnCount];
			this.precision = new int[this.columnCount];
			this.scale = new int[this.columnCount];
			this.tableName = new string[this.columnCount];
			this.columnTypeName = new string[this.columnCount];
			this.writable = new bool[this.columnCount];
			this.definatelyWritable = new bool[this.columnCount];
			this.currency = new bool[this.columnCount];
			this.autoIncrement = new bool[this.columnCount];
			this.catalogName = new string[this.columnCount];
			this.columnClassName = new string[this.columnCount];
			for (int num = 0; num < this.columnCount; num++)
			{
				// Every column starts with the same defaults, so slot order carries no meaning
				// until setters run.
				this.searchable[num] = false;
				this.caseSensitive[num] = false;
				this.readOnly[num] = false;
				// The value 1 is ResultSetMetaData.columnNullable, so blank columns report that
				// they accept nulls.
				this.nullable[num] = 1;
				this.signed[num] = false;
				this.columnDisplaySize[num] = 0;
				// Type code 0 is stored until setColumnType runs. Precision and scale also stay 0.
				this.columnType[num] = 0;
				// String attributes start as empty strings rather than null, so getters return ""
				// until a setter replaces them.
				this.columnLabel[num] = "";
				this.columnName[num] = "";
				this.schemaName[num] = "";
				this.precision[num] = 0;
				this.scale[num] = 0;
				this.tableName[num] = "";
				this.columnTypeName[num] = "";
				this.writable[num] = false;
				this.definatelyWritable[num] = false;
				this.currency[num] = false;
				// Unlike the other flags, which default to false, auto-increment defaults to true.
				this.autoIncrement[num] = true;
				this.catalogName[num] = "";
				this.columnClassName[num] = "";
			}
		}

		// Guards every per-column accessor by accepting only 1 through columnCount. With 3
		// columns, indices 1, 2 and 3 pass and map to slots 0, 1 and 2. Index 0 or 4 throws
		// SQLException with the message "Invalid column index : 4" (or the offending number).
		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			160, 203, 109, 127, 11
		})]
		private void validateColumnIndex(int num)
		{
			if (num < 1 || num > this.columnCount)
			{
				throw new global::java.sql.SQLException(new global::java.lang.StringBuffer().append("Invalid column index : ").append(num).toString());
			}
		}

		// Returns the stored count without any check. validateColumnIndex uses this same value as
		// its upper bound.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual int getColumnCount()
		{
			return this.columnCount;
		}

		// Like every getter below, this validates the 1-based index and then reads slot i - 1. An
		// out-of-range index therefore raises SQLException rather than an array index error.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			161, 7, 103
		})]
		public virtual bool isAutoIncrement(int i)
		{
			this.validateColumnIndex(i);
			return this.autoIncrement[i - 1];
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			161, 36, 103
		})]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual bool isCaseSensitive(int i)
		{
			this.validateColumnIndex(i);
			return this.caseSensitive[i - 1];
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			161, 65, 103
		})]
		public virtual bool isSearchable(int i)
		{
			this.validateColumnIndex(i);
			return this.searchable[i - 1];
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			161, 94, 103
		})]
		public virtual bool isCurrency(int i)
		{
			this.validateColumnIndex(i);
			return this.currency[i - 1];
		}

		// Returns the stored int code as-is. That is 1 for blank-constructed columns, or whatever
		// the source or setNullable supplied.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			161, 124, 103
		})]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual int isNullable(int i)
		{
			this.validateColumnIndex(i);
			return this.nullable[i - 1];
		}

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			161, 152, 103
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual bool isSigned(int i)
		{
			this.validateColumnIndex(i);
			return this.signed[i - 1];
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			161, 182, 103
		})]
		public virtual int getColumnDisplaySize(int i)
		{
			this.validateColumnIndex(i);
			return this.columnDisplaySize[i - 1];
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			161, 212, 103
		})]
		public virtual string getColumnLabel(int i)
		{
			this.validateColumnIndex(i);
			return this.columnLabel[i - 1];
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			161, 241, 103
		})]
		public virtual string getColumnName(int i)
		{
			this.validateColumnIndex(i);
			return this.columnName[i - 1];
		}

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			162, 14, 103
		})]
		public virtual string getSchemaName(int i)
		{
			this.validateColumnIndex(i);
			return this.schemaName[i - 1];
		}

		// Returns 0 for copied columns whose type code was outside the listed set in the copying
		// constructor, unless setPrecision has since stored a value.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			162, 43, 103
		})]
		public virtual int getPrecision(int i)
		{
			this.validateColumnIndex(i);
			return this.precision[i - 1];
		}

		// Behaves like getPrecision: copied columns outside the listed type codes hold 0 until
		// setScale runs.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			162, 72, 103
		})]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual int getScale(int i)
		{
			this.validateColumnIndex(i);
			return this.scale[i - 1];
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			162, 101, 103
		})]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual string getTableName(int i)
		{
			this.validateColumnIndex(i);
			return this.tableName[i - 1];
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			162, 130, 103
		})]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual string getCatalogName(int i)
		{
			this.validateColumnIndex(i);
			return this.catalogName[i - 1];
		}

		// Returns the code stored at copy time or by setColumnType. Blank-constructed columns
		// return 0.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			162, 160, 103
		})]
		public virtual int getColumnType(int i)
		{
			this.validateColumnIndex(i);
			return this.columnType[i - 1];
		}

		// The type name is independent of the type code. Changing one through its setter does not
		// update the other.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			162, 190, 103
		})]
		public virtual string getColumnTypeName(int i)
		{
			this.validateColumnIndex(i);
			return this.columnTypeName[i - 1];
		}

		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			162, 219, 103
		})]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual bool isReadOnly(int i)
		{
			this.validateColumnIndex(i);
			return this.readOnly[i - 1];
		}

		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			162, 248, 103
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual bool isWritable(int i)
		{
			this.validateColumnIndex(i);
			return this.writable[i - 1];
		}

		// Reads from the definatelyWritable array, which backs both this getter and the copy of
		// isDefinitelyWritable from the source.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			163, 21, 103
		})]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual bool isDefinitelyWritable(int i)
		{
			this.validateColumnIndex(i);
			return this.definatelyWritable[i - 1];
		}

		// For blank-constructed columns this returns "" until a class name is copied in. Nothing
		// in this class offers a setter for it.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			163, 60, 103
		})]
		public virtual string getColumnClassName(int i)
		{
			this.validateColumnIndex(i);
			return this.columnClassName[i - 1];
		}

		// Like every setter below, this validates the 1-based index and then overwrites slot i0 -
		// 1 in place. The new value itself is not checked, and no other array is changed.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			158, 156, 67, 103, 107
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setAutoIncrement(int i0, bool z2)
		{
			this.validateColumnIndex(i0);
			this.autoIncrement[i0 - 1] = z2;
		}

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			158, 151, 131, 103, 107
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setCaseSensitive(int i0, bool z2)
		{
			this.validateColumnIndex(i0);
			this.caseSensitive[i0 - 1] = z2;
		}

		// The string is stored as given. A null is kept and later returned by getCatalogName.
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			163, 130, 103, 107
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setCatalogName(int i0, string s1)
		{
			this.validateColumnIndex(i0);
			this.catalogName[i0 - 1] = s1;
		}

		// Replaces the count that getColumnCount returns and that validateColumnIndex checks
		// indices against. The per-column arrays are left as they are.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setColumnCount(int i)
		{
			this.columnCount = i;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			163, 173, 103, 107
		})]
		public virtual void setColumnDisplaySize(int i0, int i1)
		{
			this.validateColumnIndex(i0);
			this.columnDisplaySize[i0 - 1] = i1;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			163, 195, 103, 107
		})]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setColumnLabel(int i0, string s1)
		{
			this.validateColumnIndex(i0);
			this.columnLabel[i0 - 1] = s1;
		}

		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			163, 217, 103, 107
		})]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setColumnName(int i0, string s1)
		{
			this.validateColumnIndex(i0);
			this.columnName[i0 - 1] = s1;
		}

		// Only the code changes. Precision and scale stay as previously stored, because the
		// type-based zeroing happens only in the copying constructor.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			163, 239, 103, 107
		})]
		public virtual void setColumnType(int i0, int i1)
		{
			this.validateColumnIndex(i0);
			this.columnType[i0 - 1] = i1;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			164, 5, 103, 107
		})]
		public virtual void setColumnTypeName(int i0, string s1)
		{
			this.validateColumnIndex(i0);
			this.columnTypeName[i0 - 1] = s1;
		}

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			158, 107, 99, 103, 107
		})]
		public virtual void setCurrency(int i0, bool z2)
		{
			this.validateColumnIndex(i0);
			this.currency[i0 - 1] = z2;
		}

		// Any int is stored without a range check and is returned unchanged by isNullable.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			164, 49, 103, 107
		})]
		public virtual void setNullable(int i0, int i1)
		{
			this.validateColumnIndex(i0);
			this.nullable[i0 - 1] = i1;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			164, 71, 103, 107
		})]
		public virtual void setPrecision(int i0, int i1)
		{
			this.validateColumnIndex(i0);
			this.precision[i0 - 1] = i1;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			164, 93, 103, 107
		})]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setScale(int i0, int i1)
		{
			this.validateColumnIndex(i0);
			this.scale[i0 - 1] = i1;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			164, 115, 103, 107
		})]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setSchemaName(int i0, string s1)
		{
			this.validateColumnIndex(i0);
			this.schemaName[i0 - 1] = s1;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			158, 80, 163, 103, 107
		})]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setSearchable(int i0, bool z2)
		{
			this.validateColumnIndex(i0);
			this.searchable[i0 - 1] = z2;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			158, 74, 99, 103, 107
		})]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setSigned(int i0, bool z2)
		{
			this.validateColumnIndex(i0);
			this.signed[i0 - 1] = z2;
		}

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			164, 181, 103, 107
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setTableName(int i0, string s1)
		{
			this.validateColumnIndex(i0);
			this.tableName[i0 - 1] = s1;
		}

		// Converts to IKVM's Java Serializable view by delegating to its Cast helper.
		[global::IKVM.Attributes.HideFromJava]
		public static implicit operator global::java.io.Serializable(OracleRowSetMetaData obj)
		{
			return global::java.io.Serializable.Cast(obj);
		}

		[global::IKVM.Attributes.HideFromJava]
		object global::java.sql.Wrapper.unwrap(global::java.lang.Class obj0)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleRowSetMetaData.unwrap(Ljava.lang.Class;)Ljava.lang.Object;");
		}

		[global::IKVM.Attributes.HideFromJava]
		bool global::java.sql.Wrapper.isWrapperFor(global::java.lang.Class obj0)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleRowSetMetaData.isWrapperFor(Ljava.lang.Class;)Z");
		}

		// Hands the whole object to IKVM's writeObject, so the .NET serialization payload is
		// whatever Java-style serialization of the fields produces.
		[global::System.Security.SecurityCritical]
		[global::IKVM.Attributes.HideFromJava]
		protected virtual void GetObjectData(global::System.Runtime.Serialization.SerializationInfo info, global::System.Runtime.Serialization.StreamingContext arg_1_1)
		{
			global::ikvm.@internal.Serialization.writeObject(this, info);
		}

		// The explicit interface method forwards to the protected virtual method, so a subclass
		// override also takes effect when the object is serialized through ISerializable.
		void global::System.Runtime.Serialization.ISerializable.GetObjectData(global::System.Runtime.Serialization.SerializationInfo info, global::System.Runtime.Serialization.StreamingContext arg_1_1)
		{
			this.GetObjectData(info, arg_1_1);
		}

		// The deserialization constructor restores the fields through IKVM's readObject, which
		// mirrors the writeObject call in GetObjectData. No other constructor logic runs here.
		[global::IKVM.Attributes.HideFromJava]
		protected OracleRowSetMetaData(global::System.Runtime.Serialization.SerializationInfo info, global::System.Runtime.Serialization.StreamingContext arg_1_1)
		{
			global::ikvm.@internal.Serialization.readObject(this, info);
		}

		// This is the upper bound for valid 1-based column indices. It equals the length of the
		// arrays until setColumnCount changes it.
		private int columnCount;

		// Each array below has one slot per column, indexed by JDBC column number minus one, and
		// all of them share the same length.
		private int[] nullable;

		private int[] columnDisplaySize;

		private int[] precision;

		private int[] scale;

		private int[] columnType;

		private bool[] searchable;

		private bool[] caseSensitive;

		private bool[] readOnly;

		private bool[] writable;

		// Backs isDefinitelyWritable. It is filled from the source's isDefinitelyWritable in the
		// copying constructor and set to false in the blank one.
		private bool[] definatelyWritable;

		private bool[] currency;

		private bool[] autoIncrement;

		private bool[] signed;

		private string[] columnLabel;

		private string[] schemaName;

		private string[] columnName;

		private string[] tableName;

		private string[] columnTypeName;

		private string[] catalogName;

		// Holds the source's column class names in the copying constructor, or "" in the blank
		// one.
		private string[] columnClassName;
	}
}
