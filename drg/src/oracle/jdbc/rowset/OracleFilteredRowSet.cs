/*
 * Filters an in-memory web row set through a javax.sql.rowset.Predicate kept in a single field.
 * next(), previous() and absolute() move the base class's presentRow cursor over rows 1 to
 * rowCount. They ask the predicate about each candidate row and stop only on one it accepts.
 * checkAndFilterObject applies the same predicate to a single column value instead of a whole row.
 * absolute() is built on next(): it rewinds presentRow to 0, the spot before the first row, and
 * steps forward, so the two share one counting rule. setFilter may be called at any time, because
 * each move reads the field when it runs.
 */
using System;

namespace oracle.jdbc.rowset
{
	/// <summary>
	/// This is an in-memory row set whose cursor moves skip rows the predicate rejects. It also
	/// rejects stored values that fail the predicate. Backward moves and direct moves throw for
	/// forward-only sets.
	/// </summary>
	[global::IKVM.Attributes.ImplementsAttribute(new string[] {
		"javax.sql.rowset.FilteredRowSet"})]
	[global::System.Serializable()]
	public class OracleFilteredRowSet : OracleWebRowSet, global::java.sql.ResultSet, global::java.sql.Wrapper, global::java.lang.AutoCloseable, global::javax.sql.RowSet, global::javax.sql.rowset.Joinable, global::javax.sql.rowset.CachedRowSet, global::javax.sql.rowset.WebRowSet, global::javax.sql.rowset.FilteredRowSet
	{
		// This is the filter rule used by next(), previous(), absolute() and the value check. When
		// it is null, no rows are skipped and no values are rejected.
		private global::javax.sql.rowset.Predicate predicate;

		// Moves forward to the next row the filter accepts and returns true only when it finds
		// one. Rows it passes over are neither reported nor restored. absolute() calls this method
		// once per step. Any change to where it leaves presentRow, or to when it notifies
		// listeners, therefore changes absolute() as well.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.sql.SQLException"})]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			91, 105, 130, 110, 130, 194, 142, 190, 98, 162, 142, 131, 
			102, 194})]
		public override bool next()
		{
			// An empty row set never moves the cursor.
			if (rowCount <= 0)
				return false;
			// When the cursor is already at or past the last row, there is nothing left to scan.
			// The method returns false without moving the cursor or notifying anyone.
			if (presentRow >= rowCount)
				return false;
			// iflag works as a found flag: 0 means no accepted row has been reached, and 1 means
			// the loop stopped on one. After the loop, the code reads only this flag to choose
			// between true and false.
			int iflag = 0;
			// The loop moves forward one physical row at a time until the predicate accepts the
			// current row. The predicate looks at the row set itself, so presentRow must be
			// advanced before evaluate is called. With a null predicate, the first step is
			// accepted, and the method behaves as an ordinary forward move.
			do
			{
				// Incrementing before the test means the row the cursor started on is not tested
				// again; the scan begins with the row after it. From presentRow 0, which is before
				// the first row, the first candidate is row 1.
				presentRow++;
				// evaluate receives the row set itself, so the predicate reads the candidate row
				// through the usual getters at the current presentRow. If evaluate throws, the
				// exception leaves next() with presentRow already on the candidate row and with no
				// listener call made.
				if (predicate == null || ((predicate != null) && predicate.evaluate((global::javax.sql.RowSet)this)))
				{
					// For example, take rowCount 5, presentRow 1 and a predicate that accepts only
					// row 4. The loop tests rows 2 and 3 and rejects both. It then accepts row 4
					// and reaches this line with presentRow 4.
					iflag = 1;
					// The break keeps presentRow on the accepted row. Without it, the do-while
					// would keep stepping while presentRow < rowCount and move off the match.
					break;
				}
			}
			while (presentRow < rowCount);
			// The listeners are told only when a matching row was found. When none matches, the
			// method returns false, and presentRow is left on the last row it checked.
			if (iflag != 0)
			{
				// notifyCursorMoved runs once per successful call, after the scan has ended.
				// Listeners therefore see only the final position and never the rejected rows in
				// between.
				notifyCursorMoved();
				return true;
			}
			// On this path presentRow equals rowCount, because the loop stops early only on a
			// match. With rowCount 5, presentRow 1 and no accepted rows, rows 2 to 5 are tested,
			// and the cursor ends on row 5 even though row 5 failed the filter.
			return false;
		}

		// Builds an empty set through the base constructor, which may throw SQLException.
		// predicate starts null, so until setFilter is called the three moves behave as plain
		// moves and every stored value passes checkAndFilterObject.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			9, 102})]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.sql.SQLException"})]
		public OracleFilteredRowSet() : 
				base()
		{
		}

		// Replaces the rule used by later moves and value checks. The cursor is not moved here, so
		// the current row may fail the new predicate until the next call to next(), previous() or
		// absolute().
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.sql.SQLException"})]
		public virtual void setFilter(global::javax.sql.rowset.Predicate p)
		{
			// Only the reference is stored. The set uses the caller's Predicate object itself, so
			// any later change to that object's state affects the moves that follow.
			predicate = p;
		}

		// Returns the same reference that setFilter last stored, or null when no filter has been
		// set since construction.
		public virtual global::javax.sql.rowset.Predicate getFilter()
		{
			return predicate;
		}

		// Moves back to the nearest earlier row the filter accepts, scanning down toward row 1,
		// and returns true only when one is found. It works on the same presentRow as next(), so
		// alternating the two walks the accepted rows in both directions.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.sql.SQLException"})]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			160, 82, 109, 144, 105, 130, 105, 130, 194, 142, 190, 98, 
			162, 137, 131, 102, 194})]
		public override bool previous()
		{
			// 1003 is the JDBC value for TYPE_FORWARD_ONLY. Backward moves are refused with an
			// SQLException instead of returning false, so the caller can tell "not allowed" apart
			// from "no earlier matching row".
			if (rowsetType == 1003)
			{
				// The type check runs before the empty-set and position checks. A forward-only set
				// with no rows therefore throws here instead of returning false.
				string sq_msg = "The RowSet type is TYPE_FORWARD_ONLY";
				// The SQLException is built from this reason string alone, so its getSQLState()
				// returns null. Callers can tell this refusal apart from other SQL errors only by
				// its message.
				throw new global::java.sql.SQLException(sq_msg);
			}
			// This line is reached only for sets that are not forward-only. Such a set with no
			// rows returns false without touching presentRow.
			if (rowCount <= 0)
				return false;
			// From row 1 or from before the first row, there is no earlier row to move to, so the
			// method returns false with the cursor unchanged.
			if (presentRow <= 1)
				return false;
			// This is the same found flag as in next(): 0 while scanning, and 1 once an accepted
			// row is reached.
			int iflag = 0;
			// This mirrors next(), stepping back one physical row at a time until the predicate
			// accepts the current row. presentRow is lowered before evaluate is called, so the
			// predicate sees the candidate row.
			do
			{
				// Decrementing first means the starting row is skipped. Row 1 is still tested:
				// from presentRow 2 the first candidate is row 1, and the loop ends there whether
				// or not row 1 passes.
				presentRow--;
				// For example, from presentRow 6 with a predicate that accepts only row 2, rows 5,
				// 4 and 3 are rejected. Row 2 is then accepted, leaving presentRow 2.
				if (predicate == null || ((predicate != null) && predicate.evaluate((global::javax.sql.RowSet)this)))
				{
					iflag = 1;
					// This break stops on the accepted row. Without it, the loop would continue
					// down to row 1 and discard the match.
					break;
				}
			}
			while (presentRow > 1);
			if (iflag != 0)
			{
				// As in next(), listeners are told once, after the scan, about the final position
				// only.
				notifyCursorMoved();
				return true;
			}
			// When no earlier row is accepted, the loop runs down to row 1. The cursor is left on
			// row 1 even if row 1 failed the filter, and the position held before the call is not
			// restored.
			return false;
		}

		// Places the cursor on the i-th row that passes the filter, counting from the front. A
		// negative i is first turned into a count from the front. The method rewinds to before the
		// first row and calls next() j times, so its cost grows with j and with the number of
		// rejected rows passed over on the way.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.sql.SQLException"})]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			160, 140, 109, 144, 113, 162, 146, 98, 167, 146, 104, 134, 
			162, 132, 102, 162})]
		public override bool absolute(int i)
		{
			// Direct positioning is refused for forward-only sets in the same way as previous().
			// The check comes before any use of the index, so even an out-of-range index throws in
			// that case.
			if (rowsetType == 1003)
			{
				// This is the same refusal as in previous(). It comes before the index is checked
				// or the cursor is touched.
				string sq_msg = "The RowSet type is TYPE_FORWARD_ONLY";
				// The exception leaves presentRow unchanged, because nothing has been reset yet.
				throw new global::java.sql.SQLException(sq_msg);
			}
			// Row 0 is never a valid target, and neither is any index whose size is larger than
			// the unfiltered row count. Both return false before the cursor moves, so the current
			// position is kept.
			if (i == 0 || global::java.lang.Math.abs(i) > rowCount)
				return false;
			// A negative index counts back from the end, so it becomes a forward count from the
			// first row. With rowCount 10, absolute(-1) gives j = 10 + (-1) + 1 = 10 and
			// absolute(-3) gives j = 8. A positive index is used as it is.
			int j = i >= 0 ? i : rowCount + i + 1;
			// k is declared outside the for statement so that its final value is still available
			// to the k == j test after the loop.
			int k;
			// Worked example: take rowCount 10 and a filter that accepts only even rows.
			// absolute(3) calls next() three times, landing on rows 2, 4 and 6, and ends with
			// presentRow 6. absolute(-1) gives j = 10, but only five next() calls succeed, and the
			// sixth returns false.
			presentRow = 0;
			// j counts rows that pass the filter, not physical rows. Each next() call skips rows
			// the predicate rejects, so with a filter set, absolute(3) stops on the third matching
			// row, which may be a later physical row. presentRow is reset to 0 first so that
			// counting always starts before the first row, whatever the current position is.
			for (k = 0; (k < j) && (presentRow <= rowCount); k++)
				if (!next())
					return false;
			// k reaches j only when all j steps landed on a matching row; a next() that finds no
			// further matching row returns false at once, and next() no longer moves past rowCount.
			if (k == j)
			{
				// Each successful next() inside the loop has already notified listeners. A call
				// that reaches this line therefore produces j + 1 notifications in all: one per
				// step plus this one.
				notifyCursorMoved();
				return true;
			}
			// The early return inside the loop also gives false. In both cases presentRow keeps
			// whatever value the steps gave it, because the position held before the call is not
			// saved.
			return false;
		}

		// This is the store-time hook. The column index arrives first here, but it is passed
		// second to evaluate(obj, i). That is the Predicate overload that tests a single column
		// value rather than the whole row set.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.sql.SQLException"})]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			160, 174, 119, 112})]
		protected internal override void checkAndFilterObject(int i, object obj)
		{
			// This check runs when a value is about to be stored in column i. With no filter,
			// every value is accepted. Otherwise, a value the predicate rejects raises an
			// SQLException, so values that fail the filter cannot be put into the set.
			if (predicate != null && !predicate.evaluate(obj, i))
			{
				// The method stores nothing itself. Returning normally signals acceptance, and
				// this exception signals rejection.
				string sq_msg = "The object does not satisfy filtering criterion";
				throw new global::java.sql.SQLException(sq_msg);
			}
		}

		// This member and the interface members that follow it, up to Dispose, always throw
		// AbstractMethodError when they are called through the interface. This class gives them no
		// body of its own.
		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setNull(string a, int b)
		{
			// The class lists these interfaces again in its own base list, so C# maps their
			// members afresh for this class. An explicit member such as this one therefore takes
			// precedence over anything inherited from OracleWebRowSet for calls made through the
			// interface. A class-typed reference cannot reach it at all.
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setNull(Ljava.lang.String;I)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setNull(string a, int b, string c)
		{
			// HideFromJava is the IKVM attribute that keeps a member out of the Java-side view of
			// the class. Only .NET callers holding the interface type end up here.
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setNull(Ljava.lang.String;ILjava.lang.String;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setBoolean(string a, bool b)
		{
			// Each message holds the Java class name and the method name followed by its JVM type
			// descriptor. Here (Ljava.lang.String;Z)V means a String and a boolean returning void,
			// so the error names the exact overload that was called.
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setBoolean(Ljava.lang.String;Z)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setByte(string a, byte b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setByte(Ljava.lang.String;B)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setShort(string a, short b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setShort(Ljava.lang.String;S)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setInt(string a, int b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setInt(Ljava.lang.String;I)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setLong(string a, long b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setLong(Ljava.lang.String;J)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setFloat(string a, float b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setFloat(Ljava.lang.String;F)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setDouble(string a, double b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setDouble(Ljava.lang.String;D)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setBigDecimal(string a, global::java.math.BigDecimal b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setBigDecimal(Ljava.lang.String;Ljava.math.BigDecimal;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setString(string a, string b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setString(Ljava.lang.String;Ljava.lang.String;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setBytes(string a, byte[] b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setBytes(Ljava.lang.String;[B)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setTimestamp(string a, global::java.sql.Timestamp b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setTimestamp(Ljava.lang.String;Ljava.sql.Timestamp;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setAsciiStream(string a, global::java.io.InputStream b, int c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setAsciiStream(Ljava.lang.String;Ljava.io.InputStream;I)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setBinaryStream(string a, global::java.io.InputStream b, int c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setBinaryStream(Ljava.lang.String;Ljava.io.InputStream;I)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setCharacterStream(string a, global::java.io.Reader b, int c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setCharacterStream(Ljava.lang.String;Ljava.io.Reader;I)V");
		}

		// Each overload is a separate explicit member. One overload throwing says nothing about a
		// sibling with the same name, and each one has to be given a body on its own.
		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setAsciiStream(int a, global::java.io.InputStream b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setAsciiStream(ILjava.io.InputStream;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setAsciiStream(string a, global::java.io.InputStream b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setAsciiStream(Ljava.lang.String;Ljava.io.InputStream;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setBinaryStream(int a, global::java.io.InputStream b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setBinaryStream(ILjava.io.InputStream;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setBinaryStream(string a, global::java.io.InputStream b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setBinaryStream(Ljava.lang.String;Ljava.io.InputStream;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setCharacterStream(int a, global::java.io.Reader b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setCharacterStream(ILjava.io.Reader;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setCharacterStream(string a, global::java.io.Reader b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setCharacterStream(Ljava.lang.String;Ljava.io.Reader;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setNCharacterStream(int a, global::java.io.Reader b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setNCharacterStream(ILjava.io.Reader;)V");
		}

		// Adding a public method with the same signature would not change interface calls, because
		// an explicit implementation wins over an implicit one. Only removing or replacing this
		// member makes calls through RowSet reach new code.
		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setObject(string a, object b, int c, int d)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setObject(Ljava.lang.String;Ljava.lang.Object;II)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setObject(string a, object b, int c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setObject(Ljava.lang.String;Ljava.lang.Object;I)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setObject(string a, object b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setObject(Ljava.lang.String;Ljava.lang.Object;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setBlob(int a, global::java.io.InputStream b, long c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setBlob(ILjava.io.InputStream;J)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setBlob(int a, global::java.io.InputStream b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setBlob(ILjava.io.InputStream;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setBlob(string a, global::java.io.InputStream b, long c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setBlob(Ljava.lang.String;Ljava.io.InputStream;J)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setBlob(string a, global::java.sql.Blob b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setBlob(Ljava.lang.String;Ljava.sql.Blob;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setBlob(string a, global::java.io.InputStream b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setBlob(Ljava.lang.String;Ljava.io.InputStream;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setClob(int a, global::java.io.Reader b, long c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setClob(ILjava.io.Reader;J)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setClob(int a, global::java.io.Reader b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setClob(ILjava.io.Reader;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setClob(string a, global::java.io.Reader b, long c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setClob(Ljava.lang.String;Ljava.io.Reader;J)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setClob(string a, global::java.sql.Clob b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setClob(Ljava.lang.String;Ljava.sql.Clob;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setClob(string a, global::java.io.Reader b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setClob(Ljava.lang.String;Ljava.io.Reader;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setDate(string a, global::java.sql.Date b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setDate(Ljava.lang.String;Ljava.sql.Date;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setDate(string a, global::java.sql.Date b, global::java.util.Calendar c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setDate(Ljava.lang.String;Ljava.sql.Date;Ljava.util.Calendar;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setTime(string a, global::java.sql.Time b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setTime(Ljava.lang.String;Ljava.sql.Time;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setTime(string a, global::java.sql.Time b, global::java.util.Calendar c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setTime(Ljava.lang.String;Ljava.sql.Time;Ljava.util.Calendar;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setTimestamp(string a, global::java.sql.Timestamp b, global::java.util.Calendar c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setTimestamp(Ljava.lang.String;Ljava.sql.Timestamp;Ljava.util.Calendar;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setSQLXML(int a, global::java.sql.SQLXML b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setSQLXML(ILjava.sql.SQLXML;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setSQLXML(string a, global::java.sql.SQLXML b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setSQLXML(Ljava.lang.String;Ljava.sql.SQLXML;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setRowId(int a, global::java.sql.RowId b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setRowId(ILjava.sql.RowId;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setRowId(string a, global::java.sql.RowId b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setRowId(Ljava.lang.String;Ljava.sql.RowId;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setNString(int a, string b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setNString(ILjava.lang.String;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setNString(string a, string b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setNString(Ljava.lang.String;Ljava.lang.String;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setNCharacterStream(int a, global::java.io.Reader b, long c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setNCharacterStream(ILjava.io.Reader;J)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setNCharacterStream(string a, global::java.io.Reader b, long c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setNCharacterStream(Ljava.lang.String;Ljava.io.Reader;J)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setNCharacterStream(string a, global::java.io.Reader b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setNCharacterStream(Ljava.lang.String;Ljava.io.Reader;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setNClob(string a, global::java.sql.NClob b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setNClob(Ljava.lang.String;Ljava.sql.NClob;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setNClob(string a, global::java.io.Reader b, long c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setNClob(Ljava.lang.String;Ljava.io.Reader;J)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setNClob(string a, global::java.io.Reader b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setNClob(Ljava.lang.String;Ljava.io.Reader;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setNClob(int a, global::java.io.Reader b, long c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setNClob(ILjava.io.Reader;J)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setNClob(int a, global::java.sql.NClob b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setNClob(ILjava.sql.NClob;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setNClob(int a, global::java.io.Reader b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setNClob(ILjava.io.Reader;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::javax.sql.RowSet.setURL(int a, global::java.net.URL b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.setURL(ILjava.net.URL;)V");
		}

		// The members from here on belong to java.sql.ResultSet. The overrides of next(),
		// previous() and absolute() are public and stay reachable on the class type, while these
		// can be reached only through a ResultSet-typed reference.
		[global::IKVM.Attributes.HideFromJavaAttribute()]
		global::java.sql.RowId global::java.sql.ResultSet.getRowId(int a)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.getRowId(I)Ljava.sql.RowId;");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		global::java.sql.RowId global::java.sql.ResultSet.getRowId(string a)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.getRowId(Ljava.lang.String;)Ljava.sql.RowId;");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateRowId(int a, global::java.sql.RowId b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateRowId(ILjava.sql.RowId;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateRowId(string a, global::java.sql.RowId b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateRowId(Ljava.lang.String;Ljava.sql.RowId;)V");
		}

		// getHoldability returns no value here. Code that queries it through ResultSet gets the
		// error instead of a holdability constant.
		[global::IKVM.Attributes.HideFromJavaAttribute()]
		int global::java.sql.ResultSet.getHoldability()
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.getHoldability()I");
		}

		// isClosed does not report the open or closed state through this interface. A caller that
		// checks it before reading gets the error instead of true or false.
		[global::IKVM.Attributes.HideFromJavaAttribute()]
		bool global::java.sql.ResultSet.isClosed()
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.isClosed()Z");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateNString(int a, string b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateNString(ILjava.lang.String;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateNString(string a, string b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateNString(Ljava.lang.String;Ljava.lang.String;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateNClob(int a, global::java.sql.NClob b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateNClob(ILjava.sql.NClob;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateNClob(string a, global::java.sql.NClob b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateNClob(Ljava.lang.String;Ljava.sql.NClob;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		global::java.sql.NClob global::java.sql.ResultSet.getNClob(int a)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.getNClob(I)Ljava.sql.NClob;");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		global::java.sql.NClob global::java.sql.ResultSet.getNClob(string a)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.getNClob(Ljava.lang.String;)Ljava.sql.NClob;");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		global::java.sql.SQLXML global::java.sql.ResultSet.getSQLXML(int a)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.getSQLXML(I)Ljava.sql.SQLXML;");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		global::java.sql.SQLXML global::java.sql.ResultSet.getSQLXML(string a)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.getSQLXML(Ljava.lang.String;)Ljava.sql.SQLXML;");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateSQLXML(int a, global::java.sql.SQLXML b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateSQLXML(ILjava.sql.SQLXML;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateSQLXML(string a, global::java.sql.SQLXML b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateSQLXML(Ljava.lang.String;Ljava.sql.SQLXML;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		string global::java.sql.ResultSet.getNString(int a)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.getNString(I)Ljava.lang.String;");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		string global::java.sql.ResultSet.getNString(string a)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.getNString(Ljava.lang.String;)Ljava.lang.String;");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		global::java.io.Reader global::java.sql.ResultSet.getNCharacterStream(int a)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.getNCharacterStream(I)Ljava.io.Reader;");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		global::java.io.Reader global::java.sql.ResultSet.getNCharacterStream(string a)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.getNCharacterStream(Ljava.lang.String;)Ljava.io.Reader;");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateNCharacterStream(int a, global::java.io.Reader b, long c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateNCharacterStream(ILjava.io.Reader;J)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateNCharacterStream(string a, global::java.io.Reader b, long c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateNCharacterStream(Ljava.lang.String;Ljava.io.Reader;J)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateAsciiStream(int a, global::java.io.InputStream b, long c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateAsciiStream(ILjava.io.InputStream;J)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateBinaryStream(int a, global::java.io.InputStream b, long c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateBinaryStream(ILjava.io.InputStream;J)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateCharacterStream(int a, global::java.io.Reader b, long c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateCharacterStream(ILjava.io.Reader;J)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateAsciiStream(string a, global::java.io.InputStream b, long c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateAsciiStream(Ljava.lang.String;Ljava.io.InputStream;J)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateBinaryStream(string a, global::java.io.InputStream b, long c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateBinaryStream(Ljava.lang.String;Ljava.io.InputStream;J)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateCharacterStream(string a, global::java.io.Reader b, long c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateCharacterStream(Ljava.lang.String;Ljava.io.Reader;J)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateBlob(int a, global::java.io.InputStream b, long c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateBlob(ILjava.io.InputStream;J)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateBlob(string a, global::java.io.InputStream b, long c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateBlob(Ljava.lang.String;Ljava.io.InputStream;J)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateClob(int a, global::java.io.Reader b, long c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateClob(ILjava.io.Reader;J)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateClob(string a, global::java.io.Reader b, long c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateClob(Ljava.lang.String;Ljava.io.Reader;J)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateNClob(int a, global::java.io.Reader b, long c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateNClob(ILjava.io.Reader;J)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateNClob(string a, global::java.io.Reader b, long c)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateNClob(Ljava.lang.String;Ljava.io.Reader;J)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateNCharacterStream(int a, global::java.io.Reader b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateNCharacterStream(ILjava.io.Reader;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateNCharacterStream(string a, global::java.io.Reader b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateNCharacterStream(Ljava.lang.String;Ljava.io.Reader;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateAsciiStream(int a, global::java.io.InputStream b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateAsciiStream(ILjava.io.InputStream;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateBinaryStream(int a, global::java.io.InputStream b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateBinaryStream(ILjava.io.InputStream;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateCharacterStream(int a, global::java.io.Reader b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateCharacterStream(ILjava.io.Reader;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateAsciiStream(string a, global::java.io.InputStream b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateAsciiStream(Ljava.lang.String;Ljava.io.InputStream;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateBinaryStream(string a, global::java.io.InputStream b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateBinaryStream(Ljava.lang.String;Ljava.io.InputStream;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateCharacterStream(string a, global::java.io.Reader b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateCharacterStream(Ljava.lang.String;Ljava.io.Reader;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateBlob(int a, global::java.io.InputStream b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateBlob(ILjava.io.InputStream;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateBlob(string a, global::java.io.InputStream b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateBlob(Ljava.lang.String;Ljava.io.InputStream;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateClob(int a, global::java.io.Reader b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateClob(ILjava.io.Reader;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateClob(string a, global::java.io.Reader b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateClob(Ljava.lang.String;Ljava.io.Reader;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateNClob(int a, global::java.io.Reader b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateNClob(ILjava.io.Reader;)V");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::java.sql.ResultSet.updateNClob(string a, global::java.io.Reader b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.updateNClob(Ljava.lang.String;Ljava.io.Reader;)V");
		}

		// Only the Class-taking forms of getObject appear among these explicit members. The
		// interface's other getObject overloads are mapped to whatever members the inheritance
		// chain supplies.
		[global::IKVM.Attributes.HideFromJavaAttribute()]
		object global::java.sql.ResultSet.getObject(int a, global::java.lang.Class b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.getObject(ILjava.lang.Class;)Ljava.lang.Object;");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		object global::java.sql.ResultSet.getObject(string a, global::java.lang.Class b)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.getObject(Ljava.lang.String;Ljava.lang.Class;)Ljava.lang.Object;");
		}

		// unwrap and isWrapperFor come from java.sql.Wrapper. Code that probes the set for another
		// type through Wrapper gets the error instead of an object or false.
		[global::IKVM.Attributes.HideFromJavaAttribute()]
		object global::java.sql.Wrapper.unwrap(global::java.lang.Class a)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.unwrap(Ljava.lang.Class;)Ljava.lang.Object;");
		}

		[global::IKVM.Attributes.HideFromJavaAttribute()]
		bool global::java.sql.Wrapper.isWrapperFor(global::java.lang.Class a)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleFilteredRowSet.isWrapperFor(Ljava.lang.Class;)Z");
		}

		// Dispose calls close(), so a using block releases the row set the same way an explicit
		// close() call would.
		[global::IKVM.Attributes.HideFromJavaAttribute()]
		void global::System.IDisposable.Dispose()
		{
			// Nothing here catches exceptions, so any exception thrown by close() passes straight
			// out of Dispose to the end of the using block.
			close();
		}

		// This constructor rebuilds the row set from .NET serialization data. It adds no state of
		// its own, so the predicate field is restored only as far as the base class and the
		// runtime's field serialization handle it.
		[global::IKVM.Attributes.HideFromJavaAttribute()]
		protected OracleFilteredRowSet(global::System.Runtime.Serialization.SerializationInfo a, global::System.Runtime.Serialization.StreamingContext b) : 
				base(a, b)
		{
		}
	}
}
