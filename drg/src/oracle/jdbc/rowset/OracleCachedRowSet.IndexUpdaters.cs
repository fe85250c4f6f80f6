/*
 * Writes column values by index into the current cached row, moves the cursor, fills the cached
 * rows from a ResultSet, and cancels pending row changes. Nearly every typed update method wraps
 * its argument in a Java object and hands it to updateObject, which puts the value into the
 * current row. The stream updaters read their input into memory when called, so the caller's
 * stream is not kept. populate rebuilds the rows vector and its column names, reading forward or
 * backward according to the fetch direction, and stops at the maxRows/pageSize limit. The cursor
 * state is presentRow: 0 is before the first row, rowCount + 1 is after the last, and first, last
 * and relative all go through absolute.
 */
using System;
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
using oracle.sql;

#pragma warning disable 1591

namespace oracle.jdbc.rowset
{
	public partial class OracleCachedRowSet : OracleRowSet, Serializable.__Interface, ResultSet, Wrapper, AutoCloseable, Cloneable.__Interface, RowSet, Joinable, RowSetInternal, CachedRowSet
	{
		public virtual void updateCharacterStream(int i1, Reader r, int i2)
		{
			lock (this)
			{
				// The index is checked before any reading, so a bad index fails without consuming
				// the reader.
				checkColumnIndex(i1);
				try
				{
					// Exactly i2 characters are read into a buffer, and the reader is consumed now
					// rather than when the row is written. If the stream ends early, only the
					// characters read before the end are kept.
					char[] array = new char[i2];
					// num counts characters read so far, and each read asks only for the rest:
					// with i2 = 10, reads of 4 and then 6 end the loop at num = 10.
					int num = 0;
					do
					{
						int num2 = r.read(array, num, i2 - num);
						if (num2 < 0)
						{
							break;
						}
						num += num2;
					}
					while (num < i2);
					updateObject(i1, new CharArrayReader(array, 0, num));
				}
				catch (IOException ex)
				{
					// Any read failure becomes an SQLException with the I/O message appended.
					throw new SQLException(string.Format("Error while reading the Stream\n{0}", ex.getMessage()));
				}
			}
		}

		public virtual void updateTimestamp(int i, Timestamp t)
		{
			updateObject(i, t);
		}

		/// <summary>
		/// This has the same read-up-to-i2 rule as updateCharacterStream, but bytes are stored,
		/// and the column index is not checked before the stream is read.
		/// </summary>
		public virtual void updateBinaryStream(int i1, InputStream @is, int i2)
		{
			lock (this)
			{
				try
				{
					byte[] array = new byte[i2];
					int num = 0;
					do
					{
						int num2 = @is.read(array, num, i2 - num);
						if (num2 < 0)
						{
							break;
						}
						num += num2;
					}
					while (num < i2);
					updateObject(i1, new ByteArrayInputStream(array, 0, num));
				}
				catch (IOException ex)
				{
					throw new SQLException(string.Format("Error while reading the Stream\n{0}", ex.getMessage()));
				}
			}
		}

		public virtual void updateNull(int i)
		{
			updateObject(i, null);
		}

		public virtual void updateAsciiStream(int i1, InputStream @is, int i2)
		{
			lock (this)
			{
				try
				{
					// The bytes are decoded with the platform default charset, so i2 counts
					// decoded characters, not bytes.
					InputStreamReader inputStreamReader = new InputStreamReader(@is);
					char[] array = new char[i2];
					int num = 0;
					do
					{
						int num2 = inputStreamReader.read(array, num, i2 - num);
						if (num2 < 0)
						{
							break;
						}
						num += num2;
					}
					while (num < i2);
					updateObject(i1, new CharArrayReader(array, 0, num));
				}
				catch (IOException ex)
				{
					throw new SQLException(string.Format("Error while reading the Stream\n{0}", ex.getMessage()));
				}
			}
		}

		public virtual void updateBoolean(int i, bool b)
		{
			int num = (b ? 1 : 0);
			updateObject(i, new java.lang.Boolean(num != 0));
		}

		public virtual void updateByte(int i, byte b)
		{
			// Casting to sbyte and back keeps the same eight bits, so the stored Byte holds the
			// value that was passed in.
			int num = (sbyte)b;
			updateObject(i, new java.lang.Byte((byte)num));
		}

		public virtual void updateShort(int i, short s)
		{
			int num = s;
			updateObject(i, new Short((short)num));
		}

		public virtual void updateInt(int i1, int i2)
		{
			updateObject(i1, new Integer(i2));
		}

		public virtual void updateLong(int i, long l)
		{
			updateObject(i, new Long(l));
		}

		public virtual void updateFloat(int i, float f)
		{
			updateObject(i, new Float(f));
		}

		public virtual void updateDouble(int i, double d)
		{
			updateObject(i, new java.lang.Double(d));
		}

		public virtual void updateBigDecimal(int i, BigDecimal bd)
		{
			updateObject(i, bd);
		}

		public virtual void updateString(int i, string str)
		{
			updateObject(i, str);
		}

		public virtual void updateBytes(int i, byte[] barr)
		{
			updateObject(i, barr);
		}

		public virtual void updateDate(int i, java.sql.Date d)
		{
			updateObject(i, d);
		}

		public virtual void updateTime(int i, Time t)
		{
			// Only the hour, minute and second of t are carried over. The date fields and the
			// nanoseconds are passed as zero, and the column receives a Timestamp rather than the
			// Time itself.
			updateObject(i, new Timestamp(0, 0, 0, ((java.util.Date)t).getHours(), ((java.util.Date)t).getMinutes(), ((java.util.Date)t).getSeconds(), 0));
		}

		public virtual void updateObject(int i1, object obj, int i2)
		{
			// Only Number values are accepted for a scaled update.
			if (!(obj is Number))
			{
				throw new SQLException("Passed object is not Numeric type");
			}
			// The number's string form is parsed as an unscaled integer and i2 is used as the
			// scale, so Integer 1234 with i2 = 2 is stored as 12.34.
			updateObject(i1, new BigDecimal(new BigInteger(java.lang.String.valueOf(obj)), i2));
		}

		public virtual URL getURL(int i)
		{
			object obj = getObject(i);
			// A null column value returns null instead of throwing.
			if (obj == null)
			{
				return (URL)obj;
			}
			if (obj is URL)
			{
				return (URL)obj;
			}
			throw new SQLException("Invalid column type");
		}

		public virtual void updateRef(int i, Ref r)
		{
			updateObject(i, r);
		}

		public virtual void updateBlob(int i, Blob b)
		{
			updateObject(i, b);
		}

		public virtual void updateClob(int i, Clob c)
		{
			updateObject(i, c);
		}

		public virtual void updateArray(int i, java.sql.Array a)
		{
			updateObject(i, a);
		}

		public virtual bool columnUpdated(int i)
		{
			// Change tracking is read from the current row, and this is refused while the cursor
			// is on the insert row.
			if (insertRowFlag)
			{
				throw new SQLException("Trying to mark an inserted row as original");
			}
			return getCurrentRow().isColumnChanged(i);
		}

		public virtual void execute()
		{
			lock (this)
			{
				// The flag is cleared before the reader fills this rowset.
				isConnectionStayingOpenForTxnControl = false;
				getReader().readData(this);
			}
		}

		public virtual void populate(ResultSet rs)
		{
			lock (this)
			{
				// An existing rows vector is emptied and reused. Otherwise a new one is made that
				// starts at 50 slots and grows by 10.
				if (rows == null)
				{
					rows = new Vector(50, 10);
				}
				else
				{
					rows.clear();
				}
				rowsetMetaData = new OracleRowSetMetaData(rs.getMetaData());
				colCount = rowsetMetaData.getColumnCount();
				// metaData keeps the column names at 0-based positions, while the columns
				// themselves are numbered from 1.
				metaData = new string[colCount];
				int num3 = 0;
				while (num3 < colCount)
				{
					metaData[num3] = rowsetMetaData.getColumnName(num3 + 1);
					num3++;
				}
				// populateInit runs only when the source is not another OracleCachedRowSet.
				if (!(rs is OracleCachedRowSet))
				{
					populateInit(rs);
				}
				// num3 now acts as the direction flag: 1 for FETCH_FORWARD (1000) or FETCH_UNKNOWN
				// (1002), and 0 for reverse.
				num3 = 1;
				if (base.fetchDirection != 1000 && base.fetchDirection != 1002)
				{
					num3 = 0;
				}
				rowCount = 0;
				int num4;
				// A limit of zero means no limit. With maxRows 0 and pageSize 20 the cap is 20,
				// and with maxRows 100 and pageSize 20 it is also 20.
				if (base.maxRows == 0 && pageSize == 0)
				{
					num4 = int.MaxValue;
				}
				else if (base.maxRows == 0 || pageSize == 0)
				{
					num4 = java.lang.Math.max(base.maxRows, pageSize);
				}
				else
				{
					num4 = java.lang.Math.min(base.maxRows, pageSize);
				}
				// For a reverse read of a scrollable source into an empty set, the source cursor
				// is moved after the last row so that previous() walks backward from the end.
				if (rs.getType() != 1003 && rows.size() == 0 && num3 == 0)
				{
					rs.afterLast();
				}
				while (rowCount < num4)
				{
					if (num3 != 0)
					{
						if (!rs.next())
						{
							break;
						}
					}
					else if (!rs.previous())
					{
						break;
					}
					OracleRow oracleRow = new OracleRow(colCount);
					for (int i = 1; i <= colCount; i++)
					{
						object obj;
						try
						{
							// If reading with the type map throws, or the driver lacks that
							// method, the plain getObject is used instead.
							obj = rs.getObject(i, (java.util.Map)base.typeMap);
						}
						catch (java.lang.Exception)
						{
							obj = rs.getObject(i);
						}
						catch (AbstractMethodError)
						{
							obj = rs.getObject(i);
						}
						// LOB values are stored as OracleSerialClob or OracleSerialBlob wrappers
						// rather than as the objects the source returned.
						if (obj is Clob || obj is CLOB)
						{
							oracleRow.setColumnValue(i, new OracleSerialClob((Clob)obj));
						}
						else if (obj is Blob || obj is BLOB)
						{
							oracleRow.setColumnValue(i, new OracleSerialBlob((Blob)obj));
						}
						else
						{
							oracleRow.setColumnValue(i, obj);
						}
						// wasNull is checked right after the read, to record whether the original
						// value was SQL NULL.
						oracleRow.markOriginalNull(i, rs.wasNull());
					}
					if (num3 != 0)
					{
						rows.add(oracleRow);
					}
					else
					{
						// A reverse read inserts each row at the front, so source rows read as 3,
						// 2, 1 are stored as 1, 2, 3.
						rows.add(0, oracleRow);
					}
					rowCount++;
				}
				// The populate is marked done only when the source ran out of rows. Stopping at
				// the row limit leaves the flag unchanged.
				if ((num3 != 0 && rs.isAfterLast()) || (num3 == 0 && rs.isBeforeFirst()))
				{
					isPopulateDone = true;
				}
				connection = null;
				notifyRowSetChanged();
			}
		}

		public virtual void cancelRowDelete()
		{
			if (getCurrentRow().isRowDeleted())
			{
				getCurrentRow().setRowDeleted(false);
				notifyRowChanged();
				return;
			}
			throw new SQLException("The row is not deleted");
		}

		public virtual void cancelRowInsert()
		{
			if (getCurrentRow().isRowInserted())
			{
				// presentRow is 1-based, so after the decrement it is the 0-based index of the
				// inserted row. From presentRow 5, rows[4] is removed and the cursor rests on row
				// 4.
				presentRow--;
				rows.remove(presentRow);
				rowCount--;
				notifyRowChanged();
				return;
			}
			throw new SQLException("The row is not inserted");
		}

		public virtual void cancelRowUpdates()
		{
			if (getCurrentRow().isRowUpdated())
			{
				// Both the rowset-wide update flag and the row's own flag are cleared.
				updateRowFlag = false;
				getCurrentRow().setRowUpdated(false);
				notifyRowChanged();
				return;
			}
			throw new SQLException("The row is not updated.");
		}

		public virtual Connection getConnection()
		{
			return getConnectionInternal();
		}

		public virtual Statement getStatement()
		{
			if (resultSet == null)
			{
				throw new SQLException("ResultSet not open");
			}
			return resultSet.getStatement();
		}

		public override void setFetchDirection(int i)
		{
			// 1005 is TYPE_SCROLL_SENSITIVE, for which no direction can be set.
			if (base.rowsetType == 1005)
			{
				throw new SQLException("Fetch direction cannot be applied when RowSet type is TYPE_SCROLL_SENSITIVE");
			}
			switch (i)
			{
			case 1000:
			case 1002:
				// Forward or unknown direction places the cursor before the first row. Reverse
				// places it after the last row and is refused for TYPE_FORWARD_ONLY (1003).
				presentRow = 0;
				break;
			case 1001:
				if (base.rowsetType == 1003)
				{
					throw new SQLException("FETCH_REVERSE cannot be applied when RowSet type is TYPE_FORWARD_ONLY");
				}
				presentRow = rowCount + 1;
				break;
			default:
				throw new SQLException("Illegal fetch direction");
			}
			// The base setting changes only after the value has passed validation.
			base.setFetchDirection(i);
		}

		internal virtual bool isConnectionStayingOpen()
		{
			return isConnectionStayingOpenForTxnControl;
		}

		internal virtual void setOriginal()
		{
			// The index advances only when setOriginalRowInternal returns false, so a true result
			// makes the same index be checked again. The body runs at least once, even when
			// rowCount is 0.
			int num = 1;
			while (true)
			{
				int num2 = (setOriginalRowInternal(num) ? 1 : 0);
				if (num2 == 0)
				{
					num++;
				}
				if (num > rowCount)
				{
					break;
				}
			}
			// Listeners are notified first, and then the cursor is reset to before the first row.
			notifyRowSetChanged();
			presentRow = 0;
		}

		public virtual bool isFirst()
		{
			return presentRow == 1;
		}

		public virtual bool isLast()
		{
			return presentRow == rowCount;
		}

		public virtual void beforeFirst()
		{
			presentRow = 0;
		}

		public virtual void afterLast()
		{
			presentRow = rowCount + 1;
		}

		public virtual bool first()
		{
			return absolute(1);
		}

		public virtual bool last()
		{
			return absolute(-1);
		}

		public virtual bool relative(int i)
		{
			// The offset is added to the current position, so from row 3, relative(-2) calls
			// absolute(1).
			return absolute(presentRow + i);
		}

		public virtual string getCursorName()
		{
			throw new SQLException("Getting the cursor name is not supported.");
		}

		public virtual void clearParameters()
		{
			lock (this)
			{
				// The old parameter vector is dropped and replaced with an empty one.
				param = null;
				param = new Vector();
			}
		}
	}
}
