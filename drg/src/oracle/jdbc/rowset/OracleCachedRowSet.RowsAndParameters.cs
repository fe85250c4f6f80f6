/*
 * Implements the cursor, row-change and statement-parameter members of a cached row set that keeps
 * its data in memory. Row edits share the rows list and the rowCount, presentRow and colCount
 * counters. moveToInsertRow builds a staging row and records where it will go, and insertRow
 * checks it and splices it in. updateRow and deleteRow only flag the current row, and
 * restoreOriginal clears those flags and drops inserted rows. getOriginal and getOriginalRow build
 * detached row sets from each row's original values. Each parameter setter checks the 1-based
 * index and stores the value, or an array bundling it with its extra arguments, in param at index
 * minus one; getParams hands them back.
 */
using System;

namespace oracle.jdbc.rowset
{
	public partial class OracleCachedRowSet : global::oracle.jdbc.rowset.OracleRowSet, java.io.Serializable.__Interface, java.sql.ResultSet, java.sql.Wrapper, java.lang.AutoCloseable, java.lang.Cloneable.__Interface, javax.sql.RowSet, javax.sql.rowset.Joinable, javax.sql.RowSetInternal, javax.sql.rowset.CachedRowSet
	{
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual bool wasNull()
		{
			// Returns the stored flag as it is; nothing in this method recomputes it, so it
			// reflects whatever last assigned it.
			return @previousColumnWasNull;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 167, 227, 102 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void close()
		{
			// Closing is delegated entirely to release(); no other state is reset here.
			release();
		}

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual global::java.sql.SQLWarning getWarnings()
		{
			// Returns the single stored warning object, which is null after clearWarnings until
			// something assigns a new one.
			return @sqlWarning;
		}

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void clearWarnings()
		{
			@sqlWarning = null;
		}

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public override global::java.sql.ResultSetMetaData getMetaData()
		{
			// Returns the stored metadata reference itself, so callers share the object that
			// setMetaData or the population step assigned.
			return rowsetMetaData;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(2223)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public override int findColumn(string str)
		{
			// Name lookup is delegated to getColumnIndex, so the result and any failure for an
			// unknown name come from there.
			return getColumnIndex(str);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(2243)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual object[] getParams()
		{
			// Converts the param list to an array, holding one entry per stored slot in index
			// order, so slot 0 holds the value set for parameter 1.
			return (object[])param.toArray();
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 168, 101, 199, 131, 140 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setMetaData(global::javax.sql.RowSetMetaData rsmd)
		{
			// The reference is stored even when null; only colCount depends on the null check.
			rowsetMetaData = rsmd;
			if (rsmd != null)
			{
				// colCount is refreshed from the new metadata so later row creation (for example
				// moveToInsertRow) uses the right width; with null metadata the previous colCount
				// stays.
				colCount = rsmd.getColumnCount();
			}
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 168, 206, 199, 103, 166 })]
		[global::IKVM.Attributes.Throws(new string[] { "javax.sql.rowset.spi.SyncProviderException" })]
		public virtual void acceptChanges(global::java.sql.Connection c)
		{
			// The connection and the flag are assigned before delegating so they are already in
			// place when the parameterless acceptChanges runs.
			@connection = c;
			@isConnectionStayingOpenForTxnControl = true;
			acceptChanges();
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 168, 235, 124, 129 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.lang.CloneNotSupportedException" })]
		public override object clone()
		{
			try
			{
				// The copy comes from createCopy; its SQLException is turned into
				// CloneNotSupportedException because clone may only declare that exception.
				return createCopy();
			}
			catch (global::java.sql.SQLException ex)
			{
				// The message is the fixed prefix plus a newline followed by the SQL error text,
				// so the original message is still readable.
				throw new global::java.lang.CloneNotSupportedException(new global::java.lang.StringBuffer().append("SQL Error occured while cloning,\n").append(ex.getMessage()).toString());
			}
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			169, 182, 98, 142, 114, 136, 109, 238, 69, 100,
			132, 136, 103, 132, 136, 103, 226, 42, 233, 105,
			99, 176, 166, 103
		})]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void restoreOriginal()
		{
			// Acts as a boolean: set to 1 when any row is reverted, so an untouched row set can be
			// reported with an exception.
			int num = 0;
			// rowCount is re-read on every pass because removing an inserted row shrinks it inside
			// the loop.
			for (int i = 0; i < rowCount; i++)
			{
				global::oracle.jdbc.rowset.OracleRow oracleRow = (global::oracle.jdbc.rowset.OracleRow)rows.elementAt(i);
				// The checks are exclusive and ordered: an inserted row is removed whatever its
				// other flags, and a row both updated and deleted only has its updated flag
				// cleared on this pass.
				if (oracleRow.isRowInserted())
				{
					rows.remove(i);
					rowCount--;
					// Stepping i back makes the next pass look at the element that slid into slot
					// i. Example: rows A, B (inserted), C with i at 1: B is removed, rowCount goes
					// from 3 to 2, i becomes 0, the loop increments it to 1 and C is examined.
					i--;
					num = 1;
				}
				else if (oracleRow.isRowUpdated())
				{
					oracleRow.setRowUpdated(false);
					num = 1;
				}
				else if (oracleRow.isRowDeleted())
				{
					oracleRow.setRowDeleted(false);
					num = 1;
				}
			}
			// When no row was inserted, updated or deleted, the call fails instead of silently
			// doing nothing, and listeners are not notified.
			if (num == 0)
			{
				throw new global::java.sql.SQLException("None of the rows are changed");
			}
			// Listeners are told after every row has been processed, then the cursor is reset to
			// position 0 since inserted rows may have vanished from under it.
			notifyRowSetChanged();
			presentRow = 0;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			169, 252, 203, 139, 31, 4, 249, 77, 226, 57,
			225, 69, 98, 240, 84
		})]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual global::java.util.Collection toCollection()
		{
			// A TreeMap keyed by the row index keeps entries in ascending index order, so values()
			// yields the rows' collections in row order.
			global::java.util.Map map = global::java.util.Collections.synchronizedMap(new global::java.util.TreeMap());
			try
			{
				// Each entry holds the collection that the row itself builds, not the row object.
				for (int i = 0; i < rowCount; i++)
				{
					map.put(new global::java.lang.Integer(i), ((global::oracle.jdbc.rowset.OracleRow)rows.elementAt(i)).toCollection());
				}
			}
			catch (global::System.Exception ex)
			{
				// Only Java exceptions are converted into the generic SQLException; any other
				// exception is rethrown unchanged.
				if (global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.lang.Exception>(ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.Unused) == null)
				{
					throw;
				}
				throw new global::java.sql.SQLException("Map operation failed in toCollection()");
			}
			// values() is a view of the map rather than a separate list.
			return map.values();
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(2760)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual global::java.util.Collection toCollection(string str)
		{
			// The name is resolved to a column index first, and the work is done by the
			// index-based overload.
			return toCollection(getColumnIndex(str));
		}

		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual int getRow()
		{
			// Positions past the end are clamped to the row count. Example: with 5 rows and
			// presentRow at 6, the method reports 5; any position up to rowCount is returned as
			// is.
			if (presentRow > rowCount)
			{
				return rowCount;
			}
			return presentRow;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			170, 236, 104, 144, 109, 208, 107, 121, 103, 110,
			102
		})]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void insertRow()
		{
			// insertRowFlag is set only by moveToInsertRow and cleared here and in
			// moveToCurrentRow, so an insert without first moving to the insert row fails.
			if (!insertRowFlag)
			{
				throw new global::java.sql.SQLException("Current row not inserted/updated.");
			}
			// The staging row must have every column set before it can enter the row list; a
			// partly filled row is rejected and stays pending.
			if (!eeu.isRowFullyPopulated())
			{
				throw new global::java.sql.SQLException("All the columns of the row are not set");
			}
			eeu.insertRow();
			// insertRowPosition is 1-based, hence the minus one. Example: presentRow 2 and not
			// after last gives insertRowPosition 3, so the row goes to list index 2, right behind
			// the first two rows.
			rows.insertElementAt(eeu, insertRowPosition - 1);
			// Clearing the flag makes a second insertRow without a new moveToInsertRow fail, so
			// the same staging row cannot be added twice.
			insertRowFlag = false;
			// rowCount is bumped after the list insert so the two stay equal before listeners are
			// notified.
			rowCount++;
			notifyRowChanged();
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			171, 18, 136, 103, 108, 168, 112
		})]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void updateRow()
		{
			// updateRowFlag is not set anywhere in this file, so calling updateRow without a
			// pending column update on the current row throws.
			if (updateRowFlag)
			{
				updateRowFlag = false;
				// Only the flag on the current row is set here; the new column values are assumed
				// to be held by the row already.
				getCurrentRow().setRowUpdated(true);
				notifyRowChanged();
				return;
			}
			throw new global::java.sql.SQLException("Current row not updated");
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 171, 45, 108, 102 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void deleteRow()
		{
			// Deletion only flags the row: it stays in the list and in rowCount, and
			// restoreOriginal can clear the flag again.
			getCurrentRow().setRowDeleted(true);
			notifyRowChanged();
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 171, 66, 103, 104, 230, 79 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void refreshRow()
		{
			global::oracle.jdbc.rowset.OracleRow currentRow = getCurrentRow();
			// Only rows flagged as updated are reverted; for other rows the method does nothing
			// and the row is not re-read.
			if (currentRow.isRowUpdated())
			{
				currentRow.cancelRowUpdates();
			}
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			171, 102, 114, 135, 104, 142, 238, 80
		})]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void moveToInsertRow()
		{
			// Creates a fresh staging row with the current colCount on every call, so values put
			// into an earlier staging row are dropped.
			eeu = new global::oracle.jdbc.rowset.OracleRow(colCount, true);
			insertRowFlag = true;
			// The staging row's target position depends on the cursor. After the last row it is
			// presentRow itself, and otherwise it is the slot after the current row; insertRow
			// converts this 1-based value to a list index.
			if (isAfterLast())
			{
				insertRowPosition = presentRow;
			}
			else
			{
				insertRowPosition = presentRow + 1;
			}
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 171, 147, 103, 103, 109 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void moveToCurrentRow()
		{
			// Both pending flags are cleared, so a staged insert or a pending update can no longer
			// be committed by insertRow or updateRow.
			insertRowFlag = false;
			updateRowFlag = false;
			// Re-positions the cursor on presentRow so the current row is loaded again through
			// absolute.
			absolute(presentRow);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(3099)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual bool rowUpdated()
		{
			// The three status queries below read a flag from the current row, so they fail the
			// same way getCurrentRow does when no row is current.
			return getCurrentRow().isRowUpdated();
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(3119)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual bool rowInserted()
		{
			return getCurrentRow().isRowInserted();
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(3139)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual bool rowDeleted()
		{
			return getCurrentRow().isRowDeleted();
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			171, 232, 102, 108, 103, 108, 103, 103, 103, 188,
			237, 81
		})]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual global::java.sql.ResultSet getOriginalRow()
		{
			// Builds a detached single-row row set: it shares this object's metadata reference and
			// has no reader or writer, so it cannot reload or write back.
			global::oracle.jdbc.rowset.OracleCachedRowSet oracleCachedRowSet = new global::oracle.jdbc.rowset.OracleCachedRowSet();
			oracleCachedRowSet.rowsetMetaData = rowsetMetaData;
			oracleCachedRowSet.rowCount = 1;
			oracleCachedRowSet.colCount = colCount;
			// The cursor starts at 0, so callers must move to the row before reading it.
			oracleCachedRowSet.presentRow = 0;
			oracleCachedRowSet.setReader(null);
			oracleCachedRowSet.setWriter(null);
			// The new row is sized from the metadata's column count and filled from the current
			// row's original values, so pending edits on that row are not visible in the copy.
			global::oracle.jdbc.rowset.OracleRow oracleRow = new global::oracle.jdbc.rowset.OracleRow(rowsetMetaData.getColumnCount(), getCurrentRow().getOriginalRow());
			oracleCachedRowSet.rows.add(oracleRow);
			return oracleCachedRowSet;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			172, 26, 102, 108, 108, 172, 167, 107, 139, 103,
			103, 108, 130, 108, 136, 55, 239, 82
		})]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual global::java.sql.ResultSet getOriginal()
		{
			// Builds a detached copy of the whole row set using original values. It shares the
			// metadata reference and has no reader or writer, and its type and concurrency are set
			// to fixed codes.
			global::oracle.jdbc.rowset.OracleCachedRowSet oracleCachedRowSet = new global::oracle.jdbc.rowset.OracleCachedRowSet();
			oracleCachedRowSet.rowsetMetaData = rowsetMetaData;
			// rowCount is copied, while the loop below copies every element of rows, so rows
			// flagged as deleted are still present in the copy.
			oracleCachedRowSet.rowCount = rowCount;
			oracleCachedRowSet.colCount = colCount;
			oracleCachedRowSet.presentRow = 0;
			oracleCachedRowSet.setType(1004);
			oracleCachedRowSet.setConcurrency(1008);
			oracleCachedRowSet.setReader(null);
			oracleCachedRowSet.setWriter(null);
			// The column count is read once from metadata and used as the width of every copied
			// row.
			int columnCount = rowsetMetaData.getColumnCount();
			global::java.util.Iterator iterator = rows.iterator();
			while (iterator.hasNext())
			{
				// Each copy is built from the source row's original values, so pending updates are
				// not carried over.
				global::oracle.jdbc.rowset.OracleRow oracleRow = new global::oracle.jdbc.rowset.OracleRow(columnCount, ((global::oracle.jdbc.rowset.OracleRow)iterator.next()).getOriginalRow());
				oracleCachedRowSet.rows.add(oracleRow);
			}
			return oracleCachedRowSet;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 172, 94, 103, 111 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setNull(int i1, int i2)
		{
			// The checkParamIndex call, done first in every setter, rejects a bad index before
			// anything is stored.
			checkParamIndex(i1);
			// The SQL type argument is not kept; only null is stored for this parameter.
			param.add(i1 - 1, null);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 172, 121, 103, 116, 111 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setNull(int i1, int i2, string str)
		{
			checkParamIndex(i1);
			// Stores a two-element array: the type code boxed as Integer, then the type name as
			// given.
			object[] array = new object[2]
			{
				new global::java.lang.Integer(i2),
				str
			};
			param.add(i1 - 1, array);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 156, 77, 163, 103, 116 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setBoolean(int i, bool b)
		{
			// The bool goes through an int and back, so the stored Boolean equals the argument.
			int num = (b ? 1 : 0);
			checkParamIndex(i);
			param.add(i - 1, new global::java.lang.Boolean(num != 0));
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 156, 70, 132, 103, 116 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setByte(int i, byte b)
		{
			// Reinterpreting as sbyte and back keeps the same bits. Example: 200 becomes -56 as
			// sbyte and is stored as byte 200 again.
			int num = (sbyte)b;
			checkParamIndex(i);
			param.add(i - 1, new global::java.lang.Byte((byte)num));
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 156, 63, 99, 103, 116 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setShort(int i, short s)
		{
			// Widening to int and narrowing back leaves the value unchanged.
			int num = s;
			checkParamIndex(i);
			param.add(i - 1, new global::java.lang.Short((short)num));
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 172, 230, 103, 116 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setInt(int i1, int i2)
		{
			checkParamIndex(i1);
			// Primitive arguments in these setters are boxed into Java wrapper objects before
			// being stored in param.
			param.add(i1 - 1, new global::java.lang.Integer(i2));
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 173, 1, 103, 116 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setLong(int i, long l)
		{
			checkParamIndex(i);
			param.add(i - 1, new global::java.lang.Long(l));
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 173, 28, 103, 117 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setFloat(int i, float f)
		{
			checkParamIndex(i);
			param.add(i - 1, new global::java.lang.Float(f));
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 173, 55, 103, 117 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setDouble(int i, double d)
		{
			checkParamIndex(i);
			param.add(i - 1, new global::java.lang.Double(d));
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 173, 82, 103, 111 })]
		public virtual void setBigDecimal(int i, global::java.math.BigDecimal bd)
		{
			checkParamIndex(i);
			// Object arguments here and in the following simple setters are stored by reference
			// without conversion, null included.
			param.add(i - 1, bd);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 173, 109, 103, 111 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setString(int i, string str)
		{
			checkParamIndex(i);
			param.add(i - 1, str);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 173, 136, 103, 111 })]
		public virtual void setBytes(int i, byte[] barr)
		{
			checkParamIndex(i);
			param.add(i - 1, barr);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 173, 163, 103, 111 })]
		public virtual void setDate(int i, global::java.sql.Date d)
		{
			checkParamIndex(i);
			param.add(i - 1, d);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 173, 190, 103, 111 })]
		public virtual void setTime(int i, global::java.sql.Time t)
		{
			checkParamIndex(i);
			param.add(i - 1, t);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 173, 217, 103, 111 })]
		public virtual void setObject(int i, object obj)
		{
			checkParamIndex(i);
			param.add(i - 1, obj);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 173, 244, 103, 111 })]
		public virtual void setRef(int i, global::java.sql.Ref r)
		{
			checkParamIndex(i);
			param.add(i - 1, r);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 174, 15, 103, 111 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setBlob(int i, global::java.sql.Blob b)
		{
			checkParamIndex(i);
			param.add(i - 1, b);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 174, 42, 103, 111 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setClob(int i, global::java.sql.Clob c)
		{
			checkParamIndex(i);
			param.add(i - 1, c);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 174, 69, 103, 111 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setArray(int i, global::java.sql.Array a)
		{
			checkParamIndex(i);
			param.add(i - 1, a);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 174, 98, 103, 159, 2, 111 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setBinaryStream(int i1, global::java.io.InputStream @is, int i2)
		{
			checkParamIndex(i1);
			// Stream setters store a three-element array: the stream, its length boxed as Integer,
			// and a fixed Integer code as third element.
			object[] array = new object[3]
			{
				@is,
				new global::java.lang.Integer(i2),
				new global::java.lang.Integer(546)
			};
			param.add(i1 - 1, array);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 174, 128, 103, 111, 111 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setTime(int i, global::java.sql.Time t, global::java.util.Calendar c)
		{
			checkParamIndex(i);
			// The time and the calendar are kept together as a two-element array rather than
			// converting the time here.
			object[] array = new object[2] { t, c };
			param.add(i - 1, array);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 174, 157, 103, 111, 111 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setTimestamp(int i, global::java.sql.Timestamp t, global::java.util.Calendar c)
		{
			checkParamIndex(i);
			// Same layout as the calendar form of setTime: the timestamp first, the calendar
			// second.
			object[] array = new object[2] { t, c };
			param.add(i - 1, array);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 174, 185, 103, 111 })]
		public virtual void setTimestamp(int i, global::java.sql.Timestamp t)
		{
			checkParamIndex(i);
			// Without a calendar the timestamp is stored directly, not wrapped in an array.
			param.add(i - 1, t);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 174, 213, 103, 159, 2, 111 })]
		public virtual void setAsciiStream(int i1, global::java.io.InputStream @is, int i2)
		{
			checkParamIndex(i1);
			// Same three-element layout as setBinaryStream, with a different fixed code in the
			// third slot.
			object[] array = new object[3]
			{
				@is,
				new global::java.lang.Integer(i2),
				new global::java.lang.Integer(819)
			};
			param.add(i1 - 1, array);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 174, 243, 103, 159, 2, 111 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setUnicodeStream(int i1, global::java.io.InputStream @is, int i2)
		{
			checkParamIndex(i1);
			// Same three-element layout again, with its own fixed code in the third slot.
			object[] array = new object[3]
			{
				@is,
				new global::java.lang.Integer(i2),
				new global::java.lang.Integer(273)
			};
			param.add(i1 - 1, array);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 175, 18, 103, 116, 111 })]
		public virtual void setCharacterStream(int i1, global::java.io.Reader r, int i2)
		{
			checkParamIndex(i1);
			// The reader form has only two elements, the reader and its length, with no code slot.
			object[] array = new object[2]
			{
				r,
				new global::java.lang.Integer(i2)
			};
			param.add(i1 - 1, array);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 175, 50, 103, 126, 111 })]
		public virtual void setObject(int i1, object obj, int i2, int i3)
		{
			checkParamIndex(i1);
			// Stores the value followed by both integer arguments as boxed Integers, in argument
			// order.
			object[] array = new object[3]
			{
				obj,
				new global::java.lang.Integer(i2),
				new global::java.lang.Integer(i3)
			};
			param.add(i1 - 1, array);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 175, 79, 103, 116, 111 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setObject(int i1, object obj, int i2)
		{
			checkParamIndex(i1);
			// Two-element form: the value followed by the integer argument boxed as Integer.
			object[] array = new object[2]
			{
				obj,
				new global::java.lang.Integer(i2)
			};
			param.add(i1 - 1, array);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 175, 108, 103, 111, 111 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setDate(int i, global::java.sql.Date d, global::java.util.Calendar c)
		{
			checkParamIndex(i);
			// The date and calendar are bundled as a two-element array, matching the calendar
			// forms of setTime and setTimestamp.
			object[] array = new object[2] { d, c };
			param.add(i - 1, array);
		}
	}
}
