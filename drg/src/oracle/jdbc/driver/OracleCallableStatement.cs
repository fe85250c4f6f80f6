/*
 * Implements the callable-statement layer on top of the prepared statement: it registers out
 * parameters, binds inputs by position or by name, and reads out values back by position or by
 * name. Named binds go through addNamedPara, which turns each upper-cased, interned name into a
 * 1-based position and keeps the names in namedParameters; execute and executeUpdate hand that
 * list to sqlObject before the base execution runs. Two flags record which binding styles were
 * used: ordinal getters refuse a statement with any named bind, named getters require one, and
 * execution refuses both together. Registration stores accessors in currentRowBindAccessors, while
 * the getters read outBindAccessors and raise an error for a position that holds none. A
 * registered out parameter blocks addBatch, and alwaysOnClose clears the names and flags so the
 * statement can be bound again.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;

namespace oracle.jdbc.driver
{
	/// <summary>
	/// Abstract: the RowId, NClob, SQLXML, named stream and typed getObject members declared below
	/// have no body here, so a concrete subclass must supply them. Binding, out-parameter
	/// registration and retrieval over the inherited accessor arrays are implemented in this class.
	/// </summary>
	[Implements(new string[] { "oracle.jdbc.internal.OracleCallableStatement" })]
	public abstract class OracleCallableStatement : OraclePreparedStatement, java.sql.Statement, java.sql.PreparedStatement, java.sql.Wrapper, java.lang.AutoCloseable, java.sql.CallableStatement, oracle.jdbc.OracleStatement, oracle.jdbc.@internal.OracleStatement, oracle.jdbc.OraclePreparedStatement, oracle.jdbc.@internal.OraclePreparedStatement, oracle.jdbc.OracleCallableStatement, oracle.jdbc.@internal.OracleCallableStatement
	{
		// Compile-time constants fixed at false; as const fields their value is copied into any
		// code that reads them, so changing one means rebuilding the readers too.
		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		public const string BUILD_DATE = "Sat_Feb__2_11:39:36_PST_2008";

		// Does nothing when called, but because this type declares a static constructor, calling
		// any static member such as this one makes the runtime run that constructor first. The new
		// modifier hides a base member of the same name instead of overriding it.
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName]
		public static new void dws()
		{
		}
		
		
		// Abstract ordinal getter: none of the closed, mixed-binding and position checks that the
		// concrete ordinal getters run is applied here, so its checks depend entirely on the
		// subclass.
		[HideFromReflection()]
		public abstract java.sql.RowId getRowId(int p0);
		
		
		// Abstract name-based getter; it does not use the upper-case, interned lookup over
		// namedParameters that the concrete named getters share, so its name rules come from the
		// subclass.
		[HideFromReflection()]
		public abstract java.sql.RowId getRowId(string p0);
		
		
		// Unlike setInt(string, int) and the other concrete named setters, this abstract setter
		// does not call addNamedPara here, so by itself it neither records a name nor sets
		// atLeastOneNamedParameter.
		[HideFromReflection()]
		public abstract void setRowId(string p0, java.sql.RowId p1);
		
		
		[HideFromReflection()]
		public abstract void setNString(string p0, string p1);
		
		
		// The named setters that take a long length are all abstract; the int-length named
		// overloads further down resolve the name with addNamedPara and pass the int length
		// straight through.
		[HideFromReflection()]
		public abstract void setNCharacterStream(string p0, java.io.Reader p1, long p2);
		
		
		[HideFromReflection()]
		public abstract void setNClob(string p0, java.sql.NClob p1);
		
		
		[HideFromReflection()]
		public abstract void setClob(string p0, java.io.Reader p1, long p2);
		
		
		[HideFromReflection()]
		public abstract void setBlob(string p0, java.io.InputStream p1, long p2);
		
		
		[HideFromReflection()]
		public abstract void setNClob(string p0, java.io.Reader p1, long p2);
		
		
		// Abstract; getNClob(int) reads no accessor here and sets no lastIndex, unlike the
		// concrete ordinal getters in this class.
		[HideFromReflection()]
		public abstract java.sql.NClob getNClob(int p0);
		
		
		[HideFromReflection()]
		public abstract java.sql.NClob getNClob(string p0);
		
		
		[HideFromReflection()]
		public abstract void setSQLXML(string p0, java.sql.SQLXML p1);
		
		
		// Abstract in both forms, by position and by name; the class implements no SQLXML handling
		// of its own.
		[HideFromReflection()]
		public abstract java.sql.SQLXML getSQLXML(int p0);
		
		
		[HideFromReflection()]
		public abstract java.sql.SQLXML getSQLXML(string p0);
		
		
		[HideFromReflection()]
		public abstract string getNString(int p0);
		
		
		[HideFromReflection()]
		public abstract string getNString(string p0);
		
		
		[HideFromReflection()]
		public abstract java.io.Reader getNCharacterStream(int p0);
		
		
		[HideFromReflection()]
		public abstract java.io.Reader getNCharacterStream(string p0);
		
		
		// Only the ordinal getCharacterStream(int) is implemented in this class; the name form is
		// left abstract.
		[HideFromReflection()]
		public abstract java.io.Reader getCharacterStream(string p0);
		
		
		// The named Blob and Clob object setters are abstract, whereas setBytesForBlob(string,
		// ...) and setStringForClob(string, ...) below resolve the name themselves and delegate.
		[HideFromReflection()]
		public abstract void setBlob(string p0, java.sql.Blob p1);
		
		
		[HideFromReflection()]
		public abstract void setClob(string p0, java.sql.Clob p1);
		
		
		[HideFromReflection()]
		public abstract void setAsciiStream(string p0, java.io.InputStream p1, long p2);
		
		
		[HideFromReflection()]
		public abstract void setBinaryStream(string p0, java.io.InputStream p1, long p2);
		
		
		[HideFromReflection()]
		public abstract void setCharacterStream(string p0, java.io.Reader p1, long p2);
		
		
		// The stream setters without a length are abstract for names; the concrete named stream
		// setters below all take an int length.
		[HideFromReflection()]
		public abstract void setAsciiStream(string p0, java.io.InputStream p1);
		
		
		[HideFromReflection()]
		public abstract void setBinaryStream(string p0, java.io.InputStream p1);
		
		
		[HideFromReflection()]
		public abstract void setCharacterStream(string p0, java.io.Reader p1);
		
		
		[HideFromReflection()]
		public abstract void setNCharacterStream(string p0, java.io.Reader p1);
		
		
		[HideFromReflection()]
		public abstract void setClob(string p0, java.io.Reader p1);
		
		
		[HideFromReflection()]
		public abstract void setBlob(string p0, java.io.InputStream p1);
		
		
		[HideFromReflection()]
		public abstract void setNClob(string p0, java.io.Reader p1);
		
		
		// The typed getObject overloads with a Class argument are abstract, while getObject(int),
		// getObject(int, Map) and their named forms are implemented below.
		[HideFromReflection()]
		public abstract object getObject(int p0, java.lang.Class p1);
		
		
		[HideFromReflection()]
		public abstract object getObject(string p0, java.lang.Class p1);
		
		// Set to true by the ordinal setters, each before it delegates; execute and executeUpdate
		// refuse to run when this and atLeastOneNamedParameter are both true, and only
		// alwaysOnClose sets it back to false.
		internal bool atLeastOneOrdinalParameter;
		// Set only by addNamedPara, so the first named bind or named out-parameter registration
		// turns it on; from then on every concrete ordinal getter raises the mixed-binding error,
		// and the named getters stop raising it.
		internal bool atLeastOneNamedParameter;
		// Holds each distinct name at index position minus 1, upper-cased and interned; only the
		// first parameterCount slots count. Its length starts at 8 and only ever doubles, so it is
		// always 8 times a power of two.
		internal string[] namedParameters;
		// Number of distinct names recorded, which is also the next free slot in namedParameters.
		// alwaysOnClose resets it to 0 without clearing the array; the stale entries past it are
		// never read, because every scan stops at parameterCount.
		internal int parameterCount;
		internal readonly string errMsgMixedBind;
		
		
		// The batchValue argument is not forwarded: the base constructor receives the literal 1,
		// which matches resetBatch pinning batch to 1. The other arguments pass through unchanged.
		[LineNumberTable(new byte[] { 49, 241, 14, 103, 167, 172, 
			167, 235, 110, 199 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		internal OracleCallableStatement(PhysicalConnection conn, string sql, int batchValue, int rowPrefetch, int userResultSetType, int userResultSetConcurrency) : 
				base(conn, sql, 1, rowPrefetch, userResultSetType, userResultSetConcurrency)
		{
			// These assignments run after the base constructor has returned, so a new statement
			// starts with neither binding style recorded and no names.
			atLeastOneOrdinalParameter = false;
			atLeastOneNamedParameter = false;
			// The named list starts with 8 slots and doubles when it fills.
			namedParameters = new string[8];
			// With zero names recorded, the first addNamedPara call returns position 1.
			parameterCount = 0;
			errMsgMixedBind = "Ordinal binding and Named binding cannot be combined!";
			// This sets the statement type for a callable statement.
			statementType = 2;
		}

		// 1003 and 1007 are the JDBC ResultSet constants TYPE_FORWARD_ONLY and CONCUR_READ_ONLY,
		// used as the result set type and concurrency when the caller gives none.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 30, 245, 70 })]
		internal OracleCallableStatement(PhysicalConnection conn, string sql, int batchValue, int rowPrefetch) : 
				this(conn, sql, batchValue, rowPrefetch, 1003, 1007)
		{
		}
		
		// Called from both out-parameter registration paths before the accessor is stored, so any
		// batch size set earlier is overwritten with 1 at each registration.
		internal override void resetBatch()
		{
			// Callable statements always run with a batch of one.
			batch = 1;
		}
		
		
		// Shared by every ordinal and named out-parameter registration except the index-table one;
		// it validates position and type, then replaces whatever accessor the slot held. With
		// numberOfBindPositions 3, paramIndex 3 fills slot 2, while paramIndex 0 (index -1) or 4
		// raises error 3. Registering the same position twice keeps only the later accessor, and
		// nothing here sets atLeastOneOrdinalParameter.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 69, 100, 109, 134, 99, 102, 136, 102, 135, 104, 177, 255, 11, 71, 162, 195, 255, 1, 72 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void registerOutParameterInternal(int paramIndex, int sqlType, int scale, int maxLength, string sqlTypeName)
		{
			// Callers pass 1-based positions; the accessor array is 0-based.
			int index = paramIndex - 1;
			// Positions above numberOfBindPositions are rejected before the array is touched.
			if (index < 0 || paramIndex > numberOfBindPositions)
			{
				// The same error covers both a zero or negative position and one past
				// numberOfBindPositions.
				DatabaseError.throwSqlException(3);
			}
			// A sqlType of 0 is rejected before any state changes.
			if (sqlType == 0)
			{
				// The type check follows the position check, so a bad position is reported even
				// when the type is also 0.
				DatabaseError.throwSqlException(4);
			}
			// The JDBC type is mapped before any state changes, so if this call throws, batch, the
			// prepare flag and the accessor array are left as they were.
			int internalType = getInternalType(sqlType);
			// Registering an out parameter forces the batch size back to 1 through resetBatch.
			resetBatch();
			// The binds must be prepared again because the accessor set changes.
			currentRowNeedToPrepareBinds = true;
			// Created on the first registration; while it stays non-null, later registrations
			// reuse it, so slots filled earlier keep their accessors.
			if (currentRowBindAccessors == null)
			{
				// The array is created lazily and sized to every bind position; unregistered slots
				// stay null.
				currentRowBindAccessors = new Accessor[numberOfBindPositions];
			}
			// A caller's maxLength is kept only for the java.sql.Types binary and character types
			// (LONGVARBINARY, VARBINARY, LONGVARCHAR, CHAR, VARCHAR); every other type gets 0.
			if (sqlType != -4 && sqlType != -3 && sqlType != -1 && sqlType != 1 && sqlType != 12)
			{
				// Example: registering INTEGER (4) with maxLength 50 stores 0, while VARCHAR (12)
				// with maxLength 50 keeps 50.
				maxLength = 0;
			}
			// The accessor is stored at the 0-based slot but receives the 1-based position.
			currentRowBindAccessors[index] = allocateAccessor(internalType, sqlType, index + 1, maxLength, currentRowFormOfUse[index], sqlTypeName, true);
		}
		
		
		// Returns the 1-based position for a name, adding the name on first sight. Binding "a",
		// "b", then "A" returns 1, 2, 1 and leaves parameterCount at 2. Positions follow the order
		// in which names are first used, not their order in the SQL text; execute passes the list
		// and count to sqlObject.
		[LineNumberTable(new byte[] { 178, 250, 140, 139, 107, 228, 61, 230, 70, 143, 111, 117, 167, 157, 103 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		internal virtual int addNamedPara(string name)
		{
			// Names are upper-cased and interned so later lookups can compare by reference; "p_id"
			// and "P_ID" map to the same slot.
			string upperName = java.lang.String.instancehelper_intern(java.lang.String.instancehelper_toUpperCase(name));
			// A linear scan over the names recorded so far, so each lookup costs up to
			// parameterCount reference comparisons.
			for (int i = 0; i < parameterCount; i++)
			{
				// Reference comparison is valid only because both sides are interned strings.
				if ((object)upperName == (object)namedParameters[i])
				{
					// Positions are 1-based: the first distinct name gets 1, the second gets 2. A
					// repeated name returns its earlier position and adds nothing.
					return i + 1;
				}
			}
			// When full, the array doubles; from the initial 8 slots the ninth name grows it to
			// 16.
			if (parameterCount >= namedParameters.Length)
			{
				// Example: with 8 names stored, the ninth new name copies all 8 into a 16-slot
				// array and is then written at index 8.
				string[] expanded = new string[namedParameters.Length * 2];
				// Copies the whole old length, which equals parameterCount here because growth
				// happens only when the array is full.
				ByteCodeHelper.arraycopy_fast(this.namedParameters, 0, expanded, 0, this.namedParameters.Length);
				this.namedParameters = expanded;
			}
			// The name is stored before the count increments, so it lands at the old
			// parameterCount index.
			namedParameters[parameterCount++] = upperName;
			// Set for each new name; a repeated name returns earlier, when an earlier call has
			// already set it.
			atLeastOneNamedParameter = true;
			// After the increment this equals the 1-based position of the name just added.
			return parameterCount;
		}

		// Locks only the statement, through Synchronized; unlike the type-name overload it takes
		// no connection lock. It does not set atLeastOneOrdinalParameter, so registering out
		// parameters by position never counts as ordinal binding at execute.
		[LineNumberTable(new byte[] { 160, 169, 204 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual void registerOutParameter(int i1, int i2, int i3, int i4)
		{
			registerOutParameterInternal(i1, i2, i3, i4, null);
		}

		
		// The name is resolved first, so even a registration that then fails the position or type
		// check has already added the name and set atLeastOneNamedParameter.
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 160, 190, 104, 203 })]
		public virtual void registerOutParameter(string str, int i1, int i2, int i3)
		{
			// The name is converted to a position first, then the ordinal path is used.
			int i = addNamedPara(str);
			// Continues through the synchronized ordinal overload, which passes a null type name
			// to the shared method.
			registerOutParameter(i, i1, i2, i3);
		}
		
		// Requires a type name; scale and maxLength reach the shared method as 0, and a maxLength
		// of 0 stays 0 whatever the type.
		[LineNumberTable(new byte[] { 160, 69, 107, 236, 70, 141, 136, 107, 127, 31, 213 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual void registerOutParameter(int i1, int i2, string str)
		{
            // An empty or null type name is rejected before any lock is taken.
            if (str == null || str.Length == 0)
            {
                DatabaseError.throwSqlException(60, "empty Object name");
            }
                
			// The connection is locked before the statement, matching execute and executeUpdate.
			lock (connection)
			{
                lock (this)
				{
					// Both locks are held while the shared method runs, so the accessor change
					// cannot interleave with execute on another thread.
					registerOutParameterInternal(i1, i2, 0, 0, str);
				}
			}
		}

		// Besides direct callers, setStringForClob(int, ...) and setBytesForBlob(int, ...) reach
		// this method for empty values, so those calls also mark ordinal binding.
		[LineNumberTable(new byte[] { 177, 5, 103, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public override void setNull(int i1, int i2)
		{
			// Each ordinal setter marks positional binding so execute can detect mixing.
			atLeastOneOrdinalParameter = true;
			setNullInternal(i1, i2);
		}
		
		// Empty input goes through setNull, which marks ordinal binding, while non-empty input
		// goes to setStringForClobCritical under the connection lock without marking it. So "" and
		// "x" at the same position differ in whether execute later sees an ordinal bind.
		[LineNumberTable(new byte[] { 169, 105, 139, 108, 129, 141, 141, 104, 127, 31, 117 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public override void setStringForClob(int i, string str)
		{
			// A null or empty string is bound as SQL NULL of type CLOB (2005).
			if (str == null || str.Length == 0)
			{
				setNull(i, 2005);
			}
			else
			{
                lock (connection)
				{
                    lock (connection)
					{
						// The CLOB write runs while the connection's monitor is held; a monitor
						// already held by this thread can be entered again.
						setStringForClobCritical(i, str);
					}
				}
			}
		}
		
		// Mirrors setStringForClob(int, ...): a null or zero-length array becomes a BLOB-typed
		// null through setNull, and any other array is written by setBytesForBlobCritical while
		// the connection is locked.
		[LineNumberTable(new byte[] { 169, 177, 135, 108, 129, 141, 141, 104, 127, 31, 117 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public override void setBytesForBlob(int i, byte[] barr)
		{
			// A null or empty array is bound as SQL NULL of type BLOB (2004).
			if (barr == null || barr.Length == 0)
			{
				setNull(i, 2004);
			}
			else
			{
                lock (connection)
				{
                    lock (connection)
					{
						setBytesForBlobCritical(i, barr);
					}
				}
			}
		}

		
		// Resolves the name and binds through setObjectInternal with the target type and scale
		// unchanged; it never touches atLeastOneOrdinalParameter.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 170, 91, 104, 107 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setObject(string str, object obj, int i1, int i2)
		{
			int i = addNamedPara(str);
			setObjectInternal(i, obj, i1, i2);
		}

		// Factory used by registerIndexTableOutParameter; it passes this statement as the owner
		// and forwards element type, length limits and form of use unchanged. Being virtual, it
		// can be overridden to return another PlsqlIndexTableAccessor.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(4194)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		internal virtual PlsqlIndexTableAccessor allocateIndexTableAccessor(int elemSqlType, int elemInternalType, int elemMaxLen, int maxNumOfElements, short formOfUse, bool forBind)
		{
			return new PlsqlIndexTableAccessor(this, elemSqlType, elemInternalType, elemMaxLen, maxNumOfElements, formOfUse, forBind);
		}

		// Reads an index-table out parameter as an array of Datum values. Both getPlsqlIndexTable
		// overloads call it first, so its closed, mixed-binding and position checks apply to them
		// too, and it is synchronized on the statement.
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 176, 149, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		public virtual oracle.sql.Datum[] getOraclePlsqlIndexTable(int i)
		{
			// A closed statement raises error 9 before any other check.
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			// An ordinal read is refused once any name has been bound.
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			// Stays null unless the assignment inside the condition below runs, which happens only
			// after both range tests pass.
			Accessor accessor = null;
			// The index must fall in 1..numberOfBindPositions and name a registered out parameter,
			// or error 3 is raised.
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			// lastIndex records the position just read; the wasNull result comes from
			// wasNullValue.
			lastIndex = i;
			if (streamList != null)
			{
				// Streams still open on earlier positions are closed before this one is read.
				closeUsedStreams(i);
			}
			// The accessor receives currentRank, a field this method reads but never changes.
			return accessor.getOraclePlsqlIndexTable(currentRank);
		}
		
		// Same effect as registerOutParameter(int, int, int, int): scale and maxLength pass
		// through and no type name is given.
		[LineNumberTable(new byte[] { 160, 115, 204 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Obsolete]
		public virtual void registerOutParameterBytes(int i1, int i2, int i3, int i4)
		{
			registerOutParameterInternal(i1, i2, i3, i4, null);
		}
		
		// Also identical to the four-argument registerOutParameter, including the maxLength reset
		// for non-character, non-binary types.
		[LineNumberTable(new byte[] { 160, 148, 204 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[Obsolete]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public virtual void registerOutParameterChars(int i1, int i2, int i3, int i4)
		{
			registerOutParameterInternal(i1, i2, i3, i4, null);
		}
		
		// Returning false tells the inherited code not to treat this statement as using
		// Oracle-style batching.
		internal override bool isOracleBatchStyle()
		{
			// Oracle-style batching is not used here; addBatch goes through the standard path.
			return false;
		}
		
		// The requested size is ignored, so batch stays at whatever resetBatch last set.
		[MethodImpl(MethodImplOptions.Synchronized)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public override void setExecuteBatch(int i)
		{
		}
		
		// Synchronized on the statement, so it cannot run while execute holds the statement lock.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override int sendBatch()
		{
			// This returns validRows without sending anything.
			return validRows;
		}

		
		// Example: registerOutParameter(2, 12) becomes registerOutParameter(2, 12, 0, -1), and
		// because 12 is VARCHAR the -1 maxLength is kept rather than reset to 0.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 160, 255, 106 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void registerOutParameter(int i1, int i2)
		{
			// A scale of 0 and a maxLength of -1 are the defaults; -1 is reset to 0 unless the
			// type is one of the character or binary types.
			registerOutParameter(i1, i2, 0, -1);
		}
		
		// Fixes maxLength at -1 and forwards the scale; for INTEGER (4) the -1 becomes 0 in the
		// shared method.
		[LineNumberTable(new byte[] { 161, 9, 106 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void registerOutParameter(int i1, int i2, int i3)
		{
			registerOutParameter(i1, i2, i3, -1);
		}
		
		// Forwards to the inherited wasNullValue with no checks of its own, so it raises no closed
		// or binding-style error itself.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(385)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual bool wasNull()
		{
			return wasNullValue();
		}
		
		// Returns the accessor's string for the out value. Like every concrete ordinal getter
		// below, it checks in order: closed (error 9), any named bind (error 90 with the
		// mixed-binding text), then the position and its out accessor (error 3), so a closed
		// statement with named binds reports error 9.
		[LineNumberTable(new byte[] { 161, 25, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual string getString(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			// The && chain stops at the first failing test, so outBindAccessors is indexed only
			// once i is known to lie in 1..numberOfBindPositions; i = 0 or a negative i never
			// reaches the array.
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			// lastIndex is set only after all three checks pass, but before closeUsedStreams and
			// the accessor read, so it stays changed if either of those throws.
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getString(currentRank);
		}
		
		
		// Returns the accessor's getOracleObject result typed as Datum; the checks and the
		// lastIndex update match getString(int).
		[LineNumberTable(new byte[] { 161, 56, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual oracle.sql.Datum getOracleObject(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getOracleObject(currentRank);
		}
		
		
		// Typed as oracle.sql.ROWID; which accessors can produce one is decided by the accessor's
		// getROWID, not here.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 161, 87, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual oracle.sql.ROWID getROWID(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getROWID(currentRank);
		}
		
		
		// Example: on a statement whose only named bind was setInt("X", 1), getNUMBER(1) raises
		// the mixed-binding error before the position is looked at.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 161, 118, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual oracle.sql.NUMBER getNUMBER(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getNUMBER(currentRank);
		}
		
		// The range test uses numberOfBindPositions, not the count of registered out parameters:
		// with 3 bind positions and only position 1 registered, getDATE(2) passes the range test
		// and fails on the null accessor with error 3.
		[LineNumberTable(new byte[] { 161, 149, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual oracle.sql.DATE getDATE(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getDATE(currentRank);
		}
		
		
		// Same sequence as the other ordinal getters; only the final accessor call differs, so a
		// new typed getter has to carry the whole check block with a different last line.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 161, 180, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual oracle.sql.INTERVALYM getINTERVALYM(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getINTERVALYM(currentRank);
		}
		
		
		// A rejected call returns before lastIndex is assigned, so the previous lastIndex is kept.
		[LineNumberTable(new byte[] { 161, 211, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual oracle.sql.INTERVALDS getINTERVALDS(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getINTERVALDS(currentRank);
		}
		
		
		// closeUsedStreams runs only when streamList is non-null; otherwise the call goes straight
		// from lastIndex to the accessor.
		[LineNumberTable(new byte[] { 161, 242, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual oracle.sql.TIMESTAMP getTIMESTAMP(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getTIMESTAMP(currentRank);
		}
		
		
		// No Calendar is taken, so time-zone handling comes entirely from the accessor's
		// getTIMESTAMPTZ.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 162, 17, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual oracle.sql.TIMESTAMPTZ getTIMESTAMPTZ(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getTIMESTAMPTZ(currentRank);
		}
		
		// Unlike getTimestamp(int, Calendar), it takes no calendar, and the accessor receives only
		// currentRank.
		[LineNumberTable(new byte[] { 162, 48, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual oracle.sql.TIMESTAMPLTZ getTIMESTAMPLTZ(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getTIMESTAMPLTZ(currentRank);
		}
		
		// getRef(int) calls the same accessor method and returns the result typed as java.sql.Ref.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 162, 79, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual oracle.sql.REF getREF(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getREF(currentRank);
		}
		
		
		// getArray(int) reaches this same accessor call, so both return the object the accessor's
		// getARRAY builds.
		[LineNumberTable(new byte[] { 162, 110, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual oracle.sql.ARRAY getARRAY(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getARRAY(currentRank);
		}
		
		// No type map is involved, in contrast to getObject(int, Map).
		[LineNumberTable(new byte[] { 162, 141, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual oracle.sql.STRUCT getSTRUCT(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getSTRUCT(currentRank);
		}
		
		
		// Like the other concrete ordinal getters, and unlike getOraclePlsqlIndexTable, it is not
		// synchronized, so it takes no statement lock while reading lastIndex, streamList and the
		// accessor.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 162, 172, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual oracle.sql.OPAQUE getOPAQUE(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getOPAQUE(currentRank);
		}
		
		// getString(int) on the same position reads the same accessor but asks for a string
		// instead of an oracle.sql.CHAR.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 162, 203, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual oracle.sql.CHAR getCHAR(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getCHAR(currentRank);
		}
		
		
		// The Reader comes from the accessor at currentRank; when streamList is non-null,
		// closeUsedStreams(i) is called before the Reader is created.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 162, 234, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.io.Reader getCharacterStream(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getCharacterStream(currentRank);
		}
		
		// Returns oracle.sql.RAW; getBytes(int) on the same position reads the same accessor and
		// asks for a byte array.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 163, 9, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual oracle.sql.RAW getRAW(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getRAW(currentRank);
		}

		// getBlob(int) makes the same accessor call; the two differ only in their declared return
		// type.
		[LineNumberTable(new byte[] { 163, 41, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual oracle.sql.BLOB getBLOB(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getBLOB(currentRank);
		}
		
		// getClob(int) makes the same accessor call and returns the result typed as java.sql.Clob.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 163, 72, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual oracle.sql.CLOB getCLOB(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getCLOB(currentRank);
		}

		// Returns oracle.sql.BFILE; among the getters here no java.sql-typed counterpart exists
		// for it.
		[LineNumberTable(new byte[] { 163, 103, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual oracle.sql.BFILE getBFILE(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getBFILE(currentRank);
		}

		
		// A primitive bool cannot carry NULL, so after this call wasNull is the only way offered
		// here to ask whether the value was NULL.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 163, 134, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual bool getBoolean(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getBoolean(currentRank);
		}
		// The declared result is byte, which is unsigned in .NET, so every value returned lies in
		// 0..255.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 163, 165, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual byte getByte(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getByte(currentRank);
		}
		
		
		// Returns a 16-bit short read by the accessor at currentRank, after the same three checks
		// as getString(int).
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 163, 196, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual short getShort(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getShort(currentRank);
		}

		
		// Example: after registerOutParameter(1, 4) and execute, getInt(1) reads slot 0 of
		// outBindAccessors; getInt(2) with no registration at position 2 raises error 3.
		[LineNumberTable(new byte[] { 163, 227, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual int getInt(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getInt(currentRank);
		}
		
		// Returns a 64-bit long from the accessor; the position still has to be a registered out
		// parameter, or error 3 is raised.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 164, 2, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual long getLong(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getLong(currentRank);
		}

		// Returns a float from the accessor's getFloat; any rounding from a wider stored value is
		// the accessor's doing, not this method's.
		[LineNumberTable(new byte[] { 164, 33, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual float getFloat(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getFloat(currentRank);
		}
		
		
		// Same checks as getFloat(int); the accessor's getDouble supplies the value.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 164, 64, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual double getDouble(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getDouble(currentRank);
		}
		
		
		// Since the scale argument is ignored, this returns the same value as getBigDecimal(int)
		// for the same position.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 164, 95, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.math.BigDecimal getBigDecimal(int i1, int i2)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
            Accessor accessor = null;
            // i2 is not used; the value comes back at the accessor's own scale.
            if (i1 <= 0 || i1 > numberOfBindPositions || (accessor = outBindAccessors[i1 - 1]) == null)
            {
                DatabaseError.throwSqlException(3);
            }
			lastIndex = i1;
			if (streamList != null)
			{
				closeUsedStreams(i1);
			}
			return accessor.getBigDecimal(currentRank);
		}
		
		
		// Returns the accessor's getBytes result; getRAW(int) on the same position asks the same
		// accessor for an oracle.sql.RAW.
		[LineNumberTable(new byte[] { 164, 126, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual byte[] getBytes(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
    			DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getBytes(currentRank);
		}

		
		// Same checks as getBytes(int) but calls the accessor's privateGetBytes; any difference
		// between the two results comes from the accessor.
		[LineNumberTable(new byte[] { 164, 157, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual byte[] privateGetBytes(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.privateGetBytes(currentRank);
		}
		
		// Calendar-free form; getDate(int, Calendar) runs the same checks and passes its calendar
		// to the accessor.
		[LineNumberTable(new byte[] { 164, 188, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.sql.Date getDate(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getDate(currentRank);
		}

		
		// Returns java.sql.Time with no calendar; the accessor's getTime(int) decides how the
		// stored value is converted.
		[LineNumberTable(new byte[] { 164, 219, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual java.sql.Time getTime(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getTime(currentRank);
		}
		
		// Returns java.sql.Timestamp; getTIMESTAMP(int) reads the same slot as an
		// oracle.sql.TIMESTAMP.
		[LineNumberTable(new byte[] { 164, 250, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.sql.Timestamp getTimestamp(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getTimestamp(currentRank);
		}

		// Returns an InputStream from the accessor's getAsciiStream after the usual checks; like
		// the other stream getters it goes through closeUsedStreams when streamList is non-null.
		[LineNumberTable(new byte[] { 165, 25, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual java.io.InputStream getAsciiStream(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getAsciiStream(currentRank);
		}

		
		// Same checks and stream handling as getAsciiStream(int); only the accessor method called
		// differs.
		[LineNumberTable(new byte[] { 165, 56, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.io.InputStream getUnicodeStream(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getUnicodeStream(currentRank);
		}
		
		// Returns the accessor's binary stream for the position; a position with no out accessor
		// raises error 3 before any stream is touched.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 165, 87, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.io.InputStream getBinaryStream(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getBinaryStream(currentRank);
		}

		// Returns whatever the accessor's getObject produces for currentRank; the getObject(int,
		// Map) overload passes a type map as well.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 165, 118, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		public virtual object getObject(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getObject(currentRank);
		}

		
		// Returns the accessor's getAnyDataEmbeddedObject result after the usual checks; no
		// conversion is applied here.
		[LineNumberTable(new byte[] { 165, 151, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual object getAnyDataEmbeddedObject(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getAnyDataEmbeddedObject(currentRank);
		}
		
		// The factory is passed through untouched; this method does not check it for null.
		[LineNumberTable(new byte[] { 165, 182, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual object getCustomDatum(int i, oracle.sql.CustomDatumFactory cdf)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getCustomDatum(currentRank, cdf);
		}

		
		// Like getCustomDatum(int, ...), the factory goes to the accessor unchanged after the
		// usual checks.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 165, 213, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual object getORAData(int i, oracle.sql.ORADataFactory oradf)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getORAData(currentRank, oradf);
		}

		// Returns the accessor's result set for the position; the position must have an out
		// accessor, or error 3 is raised.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 165, 244, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.sql.ResultSet getCursor(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getCursor(currentRank);
		}

		
		// Only forwards to the base, adding the statement lock through Synchronized; this override
		// leaves the name list and both binding flags as they are, so a statement bound by name
		// still refuses ordinal getters afterwards.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 166, 18, 198 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void clearParameters()
		{
			base.clearParameters();
		}


		// The map is passed with currentRank to the accessor's getObject; getObject(int) is the
		// same call without a map.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 166, 38, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual object getObject(int i, java.util.Map m)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getObject(currentRank, m);
		}
		
		// Returns the accessor's getREF result typed as java.sql.Ref.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 166, 69, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.sql.Ref getRef(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getREF(currentRank);
		}
		
		// Returns the accessor's getBLOB result typed as java.sql.Blob.
		[LineNumberTable(new byte[] { 166, 100, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.sql.Blob getBlob(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getBLOB(currentRank);
		}

		
		// Returns the accessor's getCLOB result typed as java.sql.Clob.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 166, 131, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.sql.Clob getClob(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getCLOB(currentRank);
		}
		
		
		// Returns the accessor's getARRAY result typed as java.sql.Array.
		[LineNumberTable(new byte[] { 166, 162, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.sql.Array getArray(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getARRAY(currentRank);
		}
		
		// Returns the BigDecimal at the accessor's own scale, the same value as the two-argument
		// overload gives.
		[LineNumberTable(new byte[] { 166, 193, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.math.BigDecimal getBigDecimal(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getBigDecimal(currentRank);
		}

		
		// The calendar goes to the accessor together with currentRank; this method does not look
		// at it.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 166, 224, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.sql.Date getDate(int i, java.util.Calendar c)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getDate(currentRank, c);
		}

		
		// Same checks as getTime(int); only the accessor call carries the calendar.
		[LineNumberTable(new byte[] { 166, 255, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.sql.Time getTime(int i, java.util.Calendar c)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getTime(currentRank, c);
		}
		
		
		// Same checks as getTimestamp(int), with the calendar handed to the accessor.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 167, 30, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.sql.Timestamp getTimestamp(int i, java.util.Calendar c)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getTimestamp(currentRank, c);
		}
		
		// Example: after registerOutParameter(1, 4), addBatch raises error 90 with the
		// out-parameter text, even if position 1 is also bound as an input.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 167, 97, 136, 204, 102 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override void addBatch()
		{
			// Any registered out parameter leaves currentRowBindAccessors non-null, and that
			// blocks batching.
			if (currentRowBindAccessors != null)
			{
				DatabaseError.throwSqlException(90, "Stored procedure with out or inout parameters cannot be batched");
			}
			base.addBatch();
		}
		// namedParameters itself is kept; with parameterCount at 0 the old entries are ignored and
		// overwritten as new names arrive.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 167, 113, 171, 103, 103, 135, 166 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		protected internal override void alwaysOnClose()
		{
			// Clearing the named list and both binding flags lets the statement be bound again in
			// either style after close.
			sqlObject.resetNamedParameters();
			parameterCount = 0;
			atLeastOneOrdinalParameter = false;
			atLeastOneNamedParameter = false;
			base.alwaysOnClose();
		}
		
		// The name is resolved inside the four-argument named overload, so a new name is added
		// even if the shared method then rejects the type.
		[LineNumberTable(new byte[] { 167, 157, 106 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual void registerOutParameter(string str, int i)
		{
			registerOutParameter(str, i, 0, -1);
		}
		
		// Fixes maxLength at -1, so for a character or binary type the shared method keeps -1 as
		// the maxLength.
		[LineNumberTable(new byte[] { 167, 188, 106 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual void registerOutParameter(string str, int i1, int i2)
		{
			registerOutParameter(str, i1, i2, -1);
		}
		
		// The name is resolved before the type-name check, so a null or empty type name raises
		// error 60 only after the name has been added.
		[LineNumberTable(new byte[] { 167, 231, 104, 105 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual void registerOutParameter(string str1, int i, string str2)
		{
			int index = addNamedPara(str1);
			registerOutParameter(index, i, str2);
		}
		
		// Returns a java.net.URL from the accessor after the usual ordinal checks.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 168, 2, 104, 135, 136, 204, 98, 187, 134, 135, 104, 167 })]
		public virtual java.net.URL getURL(int i)
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			Accessor accessor = null;
			if (i <= 0 || i > numberOfBindPositions || (accessor = outBindAccessors[i - 1]) == null)
			{
				DatabaseError.throwSqlException(3);
			}
			lastIndex = i;
			if (streamList != null)
			{
				closeUsedStreams(i);
			}
			return accessor.getURL(currentRank);
		}
		
		// The named setters from here on share one pattern: resolve the name with addNamedPara,
		// then call an internal setter with the returned position. Setters in this pattern never
		// set atLeastOneOrdinalParameter, so a statement bound only this way passes the
		// mixed-binding check at execute.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 168, 43, 104, 104 })]
		public virtual void setURL(string str, java.net.URL url)
		{
			int index = addNamedPara(str);
			setURLInternal(index, url);
		}
		// Example: setNull("P_OUT", 12) on a fresh statement makes P_OUT position 1 and passes
		// position 1 and type 12 to setNullInternal.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 168, 62, 104, 104 })]
		public virtual void setNull(string str, int i)
		{
			int index = addNamedPara(str);
			setNullInternal(index, i);
		}
		
		
		// Example: setBoolean("a", true), setBoolean("b", false), then setBoolean("A", false)
		// target positions 1, 2 and again 1.
		[LineNumberTable(new byte[] { 157, 93, 67, 104, 104 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setBoolean(string str, bool b)
		{
			int index = addNamedPara(str);
			setBooleanInternal(index, b);
		}
		
		// The name is upper-cased before lookup, so "Code" and "CODE" bind the same position.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 157, 88, 68, 104, 104 })]
		public virtual void setByte(string str, byte b)
		{
			int index = addNamedPara(str);
			setByteInternal(index, b);
		}
		
		// A name seen earlier reuses its position, so no new slot is taken in namedParameters.
		[LineNumberTable(new byte[] { 157, 83, 67, 104, 104 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setShort(string str, short s)
		{
			int index = addNamedPara(str);
			setShortInternal(index, s);
		}
		
		// Example: with 8 names already recorded, setInt on a ninth new name doubles
		// namedParameters to 16 slots before binding at position 9.
		[LineNumberTable(new byte[] { 168, 142, 104, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual void setInt(string str, int i)
		{
			int index = addNamedPara(str);
			setIntInternal(index, i);
		}
		
		// Resolves the name, then binds the long at the returned position through setLongInternal.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 168, 162, 104, 104 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual void setLong(string str, long l)
		{
			int i = addNamedPara(str);
			setLongInternal(i, l);
		}

		// Same pattern as setInt(string, int), with the float passed to setFloatInternal.
		[LineNumberTable(new byte[] { 168, 182, 104, 105 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setFloat(string str, float f)
		{
			int index = addNamedPara(str);
			setFloatInternal(index, f);
		}
		
		// Binds a primitive float through setBinaryFloatInternal; the next overload takes an
		// oracle.sql.BINARY_FLOAT instead.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 168, 200, 104, 105 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setBinaryFloat(string str, float f)
		{
			int i = addNamedPara(str);
			setBinaryFloatInternal(i, f);
		}
		
		// Takes an oracle.sql.BINARY_FLOAT object and binds it at the resolved position.
		[LineNumberTable(new byte[] { 168, 215, 104, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual void setBinaryFloat(string str, oracle.sql.BINARY_FLOAT binaryfloat)
		{
			int i = addNamedPara(str);
			setBinaryFloatInternal(i, binaryfloat);
		}
		
		// Resolves the name and passes the double to setDoubleInternal.
		[LineNumberTable(new byte[] { 168, 235, 104, 105 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual void setDouble(string str, double d)
		{
			int index = addNamedPara(str);
			setDoubleInternal(index, d);
		}
		
		// Binds a primitive double through setBinaryDoubleInternal; the next overload takes an
		// oracle.sql.BINARY_DOUBLE object.
		[LineNumberTable(new byte[] { 168, 253, 104, 105 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual void setBinaryDouble(string str, double d)
		{
			int i = addNamedPara(str);
			setBinaryDoubleInternal(i, d);
		}
		
		// Takes an oracle.sql.BINARY_DOUBLE object and binds it at the resolved position.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 169, 13, 104, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setBinaryDouble(string str, oracle.sql.BINARY_DOUBLE binarydouble)
		{
			int i = addNamedPara(str);
			setBinaryDoubleInternal(i, binarydouble);
		}
		
		// The BigDecimal goes to setBigDecimalInternal unchanged after name resolution.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 169, 34, 104, 104 })]
		public virtual void setBigDecimal(string str, java.math.BigDecimal bd)
		{
			int i = addNamedPara(str);
			setBigDecimalInternal(i, bd);
		}

		// Resolves the first argument as the name and binds the second as the value through
		// setStringInternal.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 169, 57, 104, 104 })]
		public virtual void setString(string str1, string str2)
		{
			int i = addNamedPara(str1);
			setStringInternal(i, str2);
		}

		
		// Example: setStringForClob("DOC", "") resolves DOC and calls setNullInternal(position,
		// 2005), while setStringForClob("DOC", "text") resolves the same position and continues
		// through setStringForClob(int, string).
		[LineNumberTable(new byte[] { 169, 82, 104, 139, 108, 131, 104 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setStringForClob(string str1, string str2)
		{
			int index = addNamedPara(str1);
			// A null or empty value goes straight to setNullInternal with the position resolved
			// from the name.
			if (str2 == null || str2.Length == 0)
			{
				setNullInternal(index, 2005);
				return;
			}
			// Non-empty values reach the ordinal overload, which neither sets
			// atLeastOneOrdinalParameter nor clears it.
			setStringForClob(index, str2);
		}

		// Resolves the name and passes the array to setBytesInternal as it is.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 169, 137, 104, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setBytes(string str, byte[] barr)
		{
			int i = addNamedPara(str);
			setBytesInternal(i, barr);
		}
		
		// The null and empty checks happen in the ordinal overload after the name is resolved, so
		// the name is recorded even for an empty array.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 169, 160, 104, 104 })]
		public virtual void setBytesForBlob(string str, byte[] barr)
		{
			int index = addNamedPara(str);
			setBytesForBlob(index, barr);
		}

		// Resolves the name and binds the date through setDateInternal without a calendar.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 169, 207, 104, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setDate(string str, java.sql.Date d)
		{
			int i = addNamedPara(str);
			setDateInternal(i, d);
		}
		
		// Resolves the name and binds the time through setTimeInternal without a calendar.
		[LineNumberTable(new byte[] { 169, 227, 104, 104 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setTime(string str, java.sql.Time t)
		{
			int index = addNamedPara(str);
			setTimeInternal(index, t);
		}
		
		// Resolves the name and binds the timestamp through setTimestampInternal without a
		// calendar.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 169, 248, 104, 104 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual void setTimestamp(string str, java.sql.Timestamp t)
		{
			int i = addNamedPara(str);
			setTimestampInternal(i, t);
		}
		
		// The int length goes to setAsciiStreamInternal unchanged with the resolved position.
		[LineNumberTable(new byte[] { 170, 21, 104, 105 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setAsciiStream(string str, java.io.InputStream @is, int i)
		{
			int index = addNamedPara(str);
			setAsciiStreamInternal(index, @is, i);
		}
		
		// Same as setAsciiStream(string, ...), calling setBinaryStreamInternal instead.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 170, 49, 104, 105 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setBinaryStream(string str, java.io.InputStream @is, int i)
		{
			int i2 = addNamedPara(str);
			setBinaryStreamInternal(i2, @is, i);
		}
		
		// Chains through setObject(string, object, int, int), which does the name resolution.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 170, 113, 106 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setObject(string str, object obj, int i)
		{
			// A scale of 0 is passed when none is given.
			setObject(str, obj, i, 0);
		}
		
		// Passes only the value; no target type or scale reaches setObjectInternal.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 170, 153, 104, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setObject(string str, object obj)
		{
			int i = addNamedPara(str);
			setObjectInternal(i, obj);
		}
		
		// The Reader and its int length go to setCharacterStreamInternal with the resolved
		// position.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 170, 185, 104, 105 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setCharacterStream(string str, java.io.Reader r, int i)
		{
			int index = addNamedPara(str);
			setCharacterStreamInternal(index, r, i);
		}
		
		// Calendar form of setDate(string, ...); the calendar goes to setDateInternal with the
		// position.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 170, 212, 104, 105 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setDate(string str, java.sql.Date d, java.util.Calendar c)
		{
			int i = addNamedPara(str);
			setDateInternal(i, d, c);
		}
		
		// Calendar form of setTime(string, ...); the calendar goes to setTimeInternal with the
		// position.
		[LineNumberTable(new byte[] { 170, 239, 104, 105 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setTime(string str, java.sql.Time t, java.util.Calendar c)
		{
			int i = addNamedPara(str);
			setTimeInternal(i, t, c);
		}
		
		// Calendar form of setTimestamp(string, ...); the calendar goes to setTimestampInternal
		// with the position.
		[LineNumberTable(new byte[] { 171, 11, 104, 105 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setTimestamp(string str, java.sql.Timestamp t, java.util.Calendar c)
		{
			int index = addNamedPara(str);
			setTimestampInternal(index, t, c);
		}

		// The first string is the parameter name and the second the type name passed to
		// setNullInternal.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 171, 49, 104, 105 })]
		public virtual void setNull(string str1, int i, string str2)
		{
			int i2 = addNamedPara(str1);
			setNullInternal(i2, i, str2);
		}
		
		[LineNumberTable(new byte[] { 171, 76, 136, 204, 172, 139, 13, 230, 69, 132, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual string getString(string str)
		{
			// The named getters require at least one earlier named bind on this statement.
			if (!atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			// This must normalise the name exactly as addNamedPara does, or the reference
			// comparison below never matches.
			string name = java.lang.String.instancehelper_intern(java.lang.String.instancehelper_toUpperCase(str));
			// num counts up from 0 and the break leaves it at the first matching slot.
			int num = 0;
			while (num < parameterCount)
			{
				if ((object)name == (object)namedParameters[num])
				{
					break;
				}
				num++;
			}
			// A name that was never registered leaves num equal to parameterCount, so the position
			// tried is parameterCount + 1.
			int index = num + 1;
			Accessor accessor = null;
			// Named getters raise error 6 here where the ordinal getters raise error 3.
			if (index <= 0 || index > numberOfBindPositions || (accessor = outBindAccessors[index - 1]) == null)
			{
				DatabaseError.throwSqlException(6);
			}
			lastIndex = index;
			if (streamList != null)
			{
				closeUsedStreams(index);
			}
			return accessor.getString(currentRank);
		}

		
		// Example: with names ["IN_ID", "OUT_FLAG"] recorded, getBoolean("out_flag") normalises to
		// OUT_FLAG, stops the scan at slot 1 and reads position 2.
		[LineNumberTable(new byte[] { 171, 123, 136, 204, 172, 139, 13, 230, 69, 132, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual bool getBoolean(string str)
		{
			if (!atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			string name = java.lang.String.instancehelper_intern(java.lang.String.instancehelper_toUpperCase(str));
			int num = 0;
			while (num < parameterCount)
			{
				if ((object)name == (object)namedParameters[num])
				{
					break;
				}
				num++;
			}
			int index = num + 1;
			Accessor accessor = null;
			if (index <= 0 || index > numberOfBindPositions || (accessor = outBindAccessors[index - 1]) == null)
			{
				DatabaseError.throwSqlException(6);
			}
			lastIndex = index;
			if (streamList != null)
			{
				closeUsedStreams(index);
			}
			return accessor.getBoolean(currentRank);
		}

		
		// Lookup is by upper-cased name, so "Flag", "FLAG" and "flag" all find the same slot.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 171, 170, 136, 204, 172, 139, 13, 230, 69, 132, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual byte getByte(string str)
		{
			if (!atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			string name = java.lang.String.instancehelper_intern(java.lang.String.instancehelper_toUpperCase(str));
			int num = 0;
			while (num < parameterCount)
			{
				if ((object)name == (object)namedParameters[num])
				{
					break;
				}
				num++;
			}
			int index = num + 1;
			Accessor accessor = null;
			if (index <= 0 || index > numberOfBindPositions || (accessor = outBindAccessors[index - 1]) == null)
			{
				DatabaseError.throwSqlException(6);
			}
			lastIndex = index;
			if (streamList != null)
			{
				closeUsedStreams(index);
			}
			return accessor.getByte(currentRank);
		}

		// The flag check comes first, so on a statement bound only by position getShort("X")
		// raises the mixed-binding error without looking at the name.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 171, 217, 136, 204, 172, 139, 13, 230, 69, 132, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual short getShort(string str)
		{
			if (!atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			string name = java.lang.String.instancehelper_intern(java.lang.String.instancehelper_toUpperCase(str));
			int num = 0;
			while (num < parameterCount)
			{
				if ((object)name == (object)namedParameters[num])
				{
					break;
				}
				num++;
			}
			int index = num + 1;
			Accessor accessor = null;
			if (index <= 0 || index > numberOfBindPositions || (accessor = outBindAccessors[index - 1]) == null)
			{
				DatabaseError.throwSqlException(6);
			}
			lastIndex = index;
			if (streamList != null)
			{
				closeUsedStreams(index);
			}
			return accessor.getShort(currentRank);
		}
		
		// Example: with two names recorded and numberOfBindPositions 2, getInt("Z") for an unknown
		// name tries position 3, which is over the limit, and raises error 6.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 172, 9, 136, 204, 172, 139, 13, 230, 69, 132, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual int getInt(string str)
		{
			if (!atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			string name = java.lang.String.instancehelper_intern(java.lang.String.instancehelper_toUpperCase(str));
			int num = 0;
			while (num < parameterCount)
			{
				if ((object)name == (object)namedParameters[num])
				{
					break;
				}
				num++;
			}
			int index = num + 1;
			Accessor accessor = null;
			if (index <= 0 || index > numberOfBindPositions || (accessor = outBindAccessors[index - 1]) == null)
			{
				DatabaseError.throwSqlException(6);
			}
			lastIndex = index;
			if (streamList != null)
			{
				closeUsedStreams(index);
			}
			return accessor.getInt(currentRank);
		}
		
		// Interning the same text again yields the same reference, which is why the == test
		// against the interned entries in namedParameters can match.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 172, 57, 136, 204, 172, 139, 13, 230, 69, 132, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual long getLong(string str)
		{
			if (!atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			string name = java.lang.String.instancehelper_intern(java.lang.String.instancehelper_toUpperCase(str));
			int num = 0;
			while (num < parameterCount)
			{
				if ((object)name == (object)namedParameters[num])
				{
					break;
				}
				num++;
			}
			int index = num + 1;
			Accessor accessor = null;
			if (index <= 0 || index > numberOfBindPositions || (accessor = outBindAccessors[index - 1]) == null)
			{
				DatabaseError.throwSqlException(6);
			}
			lastIndex = index;
			if (streamList != null)
			{
				closeUsedStreams(index);
			}
			return accessor.getLong(currentRank);
		}

		// lastIndex receives the resolved position, the same field the ordinal getters set.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 172, 104, 136, 204, 172, 139, 13, 230, 69, 132, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual float getFloat(string str)
		{
			if (!atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			string name = java.lang.String.instancehelper_intern(java.lang.String.instancehelper_toUpperCase(str));
			int num = 0;
			while (num < parameterCount)
			{
				if ((object)name == (object)namedParameters[num])
				{
					break;
				}
				num++;
			}
			int index = num + 1;
			Accessor accessor = null;
			if (index <= 0 || index > numberOfBindPositions || (accessor = outBindAccessors[index - 1]) == null)
			{
				DatabaseError.throwSqlException(6);
			}
			lastIndex = index;
			if (streamList != null)
			{
				closeUsedStreams(index);
			}
			return accessor.getFloat(currentRank);
		}
		
		// Same lookup as getString(string); the accessor's getDouble supplies the value once the
		// position is found.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 172, 151, 136, 204, 172, 139, 13, 230, 69, 132, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual double getDouble(string str)
		{
			if (!atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			string name = java.lang.String.instancehelper_intern(java.lang.String.instancehelper_toUpperCase(str));
			int num = 0;
			while (num < parameterCount)
			{
				if ((object)name == (object)namedParameters[num])
				{
					break;
				}
				num++;
			}
			int index = num + 1;
			Accessor accessor = null;
			if (index <= 0 || index > numberOfBindPositions || (accessor = outBindAccessors[index - 1]) == null)
			{
				DatabaseError.throwSqlException(6);
			}
			lastIndex = index;
			if (streamList != null)
			{
				closeUsedStreams(index);
			}
			return accessor.getDouble(currentRank);
		}
		// After the name resolves, the checks and stream handling are those of the ordinal
		// getBytes(int), apart from the error number.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 172, 199, 136, 204, 172, 139, 13, 230, 69, 132, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual byte[] getBytes(string str)
		{
			if (!atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			string name = java.lang.String.instancehelper_intern(java.lang.String.instancehelper_toUpperCase(str));
			int num = 0;
			while (num < parameterCount)
			{
				if ((object)name == (object)namedParameters[num])
				{
					break;
				}
				num++;
			}
			int index = num + 1;
			Accessor accessor = null;
			if (index <= 0 || index > numberOfBindPositions || (accessor = outBindAccessors[index - 1]) == null)
			{
				DatabaseError.throwSqlException(6);
			}
			lastIndex = index;
			if (streamList != null)
			{
				closeUsedStreams(index);
			}
			return accessor.getBytes(currentRank);
		}
		
		// Same lookup as getString(string); getDate(string, Calendar) repeats it and adds the
		// calendar.
		[LineNumberTable(new byte[] { 172, 246, 136, 204, 172, 139, 13, 230, 69, 132, 98, 187, 134, 135, 104, 167 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.sql.Date getDate(string str)
		{
			if (!atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			string name = java.lang.String.instancehelper_intern(java.lang.String.instancehelper_toUpperCase(str));
			int num = 0;
			while (num < parameterCount)
			{
				if ((object)name == (object)namedParameters[num])
				{
					break;
				}
				num++;
			}
			int index = num + 1;
			Accessor accessor = null;
			if (index <= 0 || index > numberOfBindPositions || (accessor = outBindAccessors[index - 1]) == null)
			{
				DatabaseError.throwSqlException(6);
			}
			lastIndex = index;
			if (streamList != null)
			{
				closeUsedStreams(index);
			}
			return accessor.getDate(currentRank);
		}

		
		// Resolves the name, then reads java.sql.Time through the accessor's getTime.
		[LineNumberTable(new byte[] { 173, 37, 136, 204, 172, 139, 13, 230, 69, 132, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual java.sql.Time getTime(string str)
		{
			if (!atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			string name = java.lang.String.instancehelper_intern(java.lang.String.instancehelper_toUpperCase(str));
			int num = 0;
			while (num < parameterCount)
			{
				if ((object)name == (object)namedParameters[num])
				{
					break;
				}
				num++;
			}
			int index = num + 1;
			Accessor accessor = null;
			if (index <= 0 || index > numberOfBindPositions || (accessor = outBindAccessors[index - 1]) == null)
			{
				DatabaseError.throwSqlException(6);
			}
			lastIndex = index;
			if (streamList != null)
			{
				closeUsedStreams(index);
			}
			return accessor.getTime(currentRank);
		}
		
		
		// Resolves the name, then reads java.sql.Timestamp through the accessor's getTimestamp.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 173, 84, 136, 204, 172, 139, 13, 230, 69, 132, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.sql.Timestamp getTimestamp(string str)
		{
			if (!atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			string name = java.lang.String.instancehelper_intern(java.lang.String.instancehelper_toUpperCase(str));
			int num = 0;
			while (num < parameterCount)
			{
				if ((object)name == (object)namedParameters[num])
				{
					break;
				}
				num++;
			}
			int index = num + 1;
			Accessor accessor = null;
			if (index <= 0 || index > numberOfBindPositions || (accessor = outBindAccessors[index - 1]) == null)
			{
				DatabaseError.throwSqlException(6);
			}
			lastIndex = index;
			if (streamList != null)
			{
				closeUsedStreams(index);
			}
			return accessor.getTimestamp(currentRank);
		}

		
		// Resolves the name and returns the accessor's getObject result with no type map.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 173, 138, 136, 204, 172, 139, 13, 230, 69, 132, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual object getObject(string str)
		{
			if (!atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			string name = java.lang.String.instancehelper_intern(java.lang.String.instancehelper_toUpperCase(str));
			int num = 0;
			while (num < parameterCount)
			{
				if ((object)name == (object)namedParameters[num])
				{
					break;
				}
				num++;
			}
			int index = num + 1;
			Accessor accessor = null;
			if (index <= 0 || index > numberOfBindPositions || (accessor = outBindAccessors[index - 1]) == null)
			{
				DatabaseError.throwSqlException(6);
			}
			lastIndex = index;
			if (streamList != null)
			{
				closeUsedStreams(index);
			}
			return accessor.getObject(currentRank);
		}

		
		// Resolves the name and returns the accessor's BigDecimal; no scale argument exists in
		// this form.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 173, 186, 136, 204, 172, 139, 13, 230, 69, 132, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.math.BigDecimal getBigDecimal(string str)
		{
			if (!atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			string name = java.lang.String.instancehelper_intern(java.lang.String.instancehelper_toUpperCase(str));
			int num = 0;
			while (num < parameterCount)
			{
				if ((object)name == (object)namedParameters[num])
				{
					break;
				}
				num++;
			}
			int index = num + 1;
			Accessor accessor = null;
			if (index <= 0 || index > numberOfBindPositions || (accessor = outBindAccessors[index - 1]) == null)
			{
				DatabaseError.throwSqlException(6);
			}
			lastIndex = index;
			if (streamList != null)
			{
				closeUsedStreams(index);
			}
			return accessor.getBigDecimal(currentRank);
		}

		// The map is passed to the accessor only after the name lookup and position checks
		// succeed.
		[LineNumberTable(new byte[] { 173, 240, 136, 204, 172, 139, 13, 230, 69, 132, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual object getObject(string str, java.util.Map m)
		{
			if (!atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			string name = java.lang.String.instancehelper_intern(java.lang.String.instancehelper_toUpperCase(str));
			int num = 0;
			while (num < parameterCount)
			{
				if ((object)name == (object)namedParameters[num])
				{
					break;
				}
				num++;
			}
			int index = num + 1;
			Accessor accessor = null;
			if (index <= 0 || index > numberOfBindPositions || (accessor = outBindAccessors[index - 1]) == null)
			{
				DatabaseError.throwSqlException(6);
			}
			lastIndex = index;
			if (streamList != null)
			{
				closeUsedStreams(index);
			}
			return accessor.getObject(currentRank, m);
		}
		// Returns the accessor's getREF result typed as java.sql.Ref, as getRef(int) does.
		[LineNumberTable(new byte[] { 174, 32, 136, 204, 172, 139, 13, 230, 69, 132, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual java.sql.Ref getRef(string str)
		{
			if (!atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			string name = java.lang.String.instancehelper_intern(java.lang.String.instancehelper_toUpperCase(str));
			int num = 0;
			while (num < parameterCount)
			{
				if ((object)name == (object)namedParameters[num])
				{
					break;
				}
				num++;
			}
			int index = num + 1;
			Accessor accessor = null;
			if (index <= 0 || index > numberOfBindPositions || (accessor = outBindAccessors[index - 1]) == null)
			{
				DatabaseError.throwSqlException(6);
			}
			lastIndex = index;
			if (streamList != null)
			{
				closeUsedStreams(index);
			}
			return accessor.getREF(currentRank);
		}
		
		
		// Returns the accessor's getBLOB result typed as java.sql.Blob.
		[LineNumberTable(new byte[] { 174, 80, 136, 204, 172, 139, 13, 230, 69, 132, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual java.sql.Blob getBlob(string str)
		{
			if (!atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			string name = java.lang.String.instancehelper_intern(java.lang.String.instancehelper_toUpperCase(str));
			int num = 0;
			while (num < parameterCount)
			{
				if ((object)name == (object)namedParameters[num])
				{
					break;
				}
				num++;
			}
			int index = num + 1;
			Accessor accessor = null;
			if (index <= 0 || index > numberOfBindPositions || (accessor = outBindAccessors[index - 1]) == null)
			{
				DatabaseError.throwSqlException(6);
			}
			lastIndex = index;
			if (streamList != null)
			{
				closeUsedStreams(index);
			}
			return accessor.getBLOB(currentRank);
		}
		
		
		// Returns the accessor's getCLOB result typed as java.sql.Clob.
		[LineNumberTable(new byte[] { 174, 127, 136, 204, 172, 139, 13, 230, 69, 132, 98, 187, 134, 135, 104, 167 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.sql.Clob getClob(string str)
		{
			if (!atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			string name = java.lang.String.instancehelper_intern(java.lang.String.instancehelper_toUpperCase(str));
			int num = 0;
			while (num < parameterCount)
			{
				if ((object)name == (object)namedParameters[num])
				{
					break;
				}
				num++;
			}
			int index = num + 1;
			Accessor accessor = null;
			if (index <= 0 || index > numberOfBindPositions || (accessor = outBindAccessors[index - 1]) == null)
			{
				DatabaseError.throwSqlException(6);
			}
			lastIndex = index;
			if (streamList != null)
			{
				closeUsedStreams(index);
			}
			return accessor.getCLOB(currentRank);
		}

		
		// Returns the accessor's getARRAY result typed as java.sql.Array.
		[LineNumberTable(new byte[] { 174, 175, 136, 204, 172, 139, 13, 230, 69, 132, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public virtual java.sql.Array getArray(string str)
		{
			if (!atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			string name = java.lang.String.instancehelper_intern(java.lang.String.instancehelper_toUpperCase(str));
			int num = 0;
			while (num < parameterCount)
			{
				if ((object)name == (object)namedParameters[num])
				{
					break;
				}
				num++;
			}
			int index = num + 1;
			Accessor accessor = null;
			if (index <= 0 || index > numberOfBindPositions || (accessor = outBindAccessors[index - 1]) == null)
			{
				DatabaseError.throwSqlException(6);
			}
			lastIndex = index;
			if (streamList != null)
			{
				closeUsedStreams(index);
			}
			return accessor.getARRAY(currentRank);
		}
		
		
		// The calendar reaches the accessor only after the name resolves to a position holding an
		// out accessor.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 174, 231, 136, 204, 172, 139, 13, 230, 69, 132, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.sql.Date getDate(string str, java.util.Calendar c)
		{
			if (!atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			string name = java.lang.String.instancehelper_intern(java.lang.String.instancehelper_toUpperCase(str));
			int num = 0;
			while (num < parameterCount)
			{
				if ((object)name == (object)namedParameters[num])
				{
					break;
				}
				num++;
			}
			int index = num + 1;
			Accessor accessor = null;
			if (index <= 0 || index > numberOfBindPositions || (accessor = outBindAccessors[index - 1]) == null)
			{
				DatabaseError.throwSqlException(6);
			}
			lastIndex = index;
			if (streamList != null)
			{
				closeUsedStreams(index);
			}
			return accessor.getDate(currentRank, c);
		}

		
		// Named calendar form of getTime; the lookup is the same as in getString(string).
		[LineNumberTable(new byte[] { 175, 31, 136, 204, 172, 139, 13, 230, 69, 132, 98, 187, 134, 135, 104, 167 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.sql.Time getTime(string str, java.util.Calendar c)
		{
			if (!atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			string name = java.lang.String.instancehelper_intern(java.lang.String.instancehelper_toUpperCase(str));
			int num = 0;
			while (num < parameterCount)
			{
				if ((object)name == (object)namedParameters[num])
				{
					break;
				}
				num++;
			}
			int index = num + 1;
			Accessor accessor = null;
			if (index <= 0 || index > numberOfBindPositions || (accessor = outBindAccessors[index - 1]) == null)
			{
				DatabaseError.throwSqlException(6);
			}
			lastIndex = index;
			if (streamList != null)
			{
				closeUsedStreams(index);
			}
			return accessor.getTime(currentRank, c);
		}
		
		// Named calendar form of getTimestamp; the calendar goes to the accessor unchanged.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 175, 88, 136, 204, 172, 139, 13, 230, 69, 132, 98, 187, 134, 135, 104, 167 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.sql.Timestamp getTimestamp(string str, java.util.Calendar c)
		{
			if (!atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			string name = java.lang.String.instancehelper_intern(java.lang.String.instancehelper_toUpperCase(str));
			int num = 0;
			while (num < parameterCount)
			{
				if ((object)name == (object)namedParameters[num])
				{
					break;
				}
				num++;
			}
			int index = num + 1;
			Accessor accessor = null;
			if (index <= 0 || index > numberOfBindPositions || (accessor = outBindAccessors[index - 1]) == null)
			{
				DatabaseError.throwSqlException(6);
			}
			lastIndex = index;
			if (streamList != null)
			{
				closeUsedStreams(index);
			}
			return accessor.getTimestamp(currentRank, c);
		}
		
		// Resolves the name and returns the accessor's URL, after the same lookup as the other
		// named getters.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 175, 138, 136, 204, 172, 139, 13, 230, 69, 132, 98, 187, 134, 135, 104, 167 })]
		public virtual java.net.URL getURL(string str)
		{
			if (!atLeastOneNamedParameter)
			{
				DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
			}
			string name = java.lang.String.instancehelper_intern(java.lang.String.instancehelper_toUpperCase(str));
			int num = 0;
			while (num < parameterCount)
			{
				if ((object)name == (object)namedParameters[num])
				{
					break;
				}
				num++;
			}
			int index = num + 1;
			Accessor accessor = null;
			if (index <= 0 || index > numberOfBindPositions || (accessor = outBindAccessors[index - 1]) == null)
			{
				DatabaseError.throwSqlException(6);
			}
			lastIndex = index;
			if (streamList != null)
			{
				closeUsedStreams(index);
			}
			return accessor.getURL(currentRank);
		}

		
		// Example: registerIndexTableOutParameter(2, 10, 12, 20) fills slot 1 with an accessor for
		// up to 10 elements of VARCHAR with element length 20. It is synchronized on the statement
		// and takes no connection lock.
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 175, 205, 100, 109, 134, 136, 102, 135, 104, 145, 252, 72, 199 })]
		public virtual void registerIndexTableOutParameter(int i1, int i2, int i3, int i4)
		{
			// Index-table registration uses the same 1-based position check as
			// registerOutParameterInternal.
			int index = i1 - 1;
			if (index < 0 || i1 > numberOfBindPositions)
			{
				DatabaseError.throwSqlException(3);
			}
			// The element type i3, not the position, is what gets mapped to an internal type.
			int internalType = getInternalType(i3);
			resetBatch();
			currentRowNeedToPrepareBinds = true;
			if (currentRowBindAccessors == null)
			{
				currentRowBindAccessors = new Accessor[numberOfBindPositions];
			}
			// i2 is passed as the maximum number of elements and i4 as the element maximum length.
			currentRowBindAccessors[index] = allocateIndexTableAccessor(i3, internalType, i4, i2, currentRowFormOfUse[index], true);
			// This flag marks that the statement holds an index-table bind.
			hasIbtBind = true;
		}
		
		
		[LineNumberTable(new byte[] { 176, 10, 136, 176, 135, 130, 179, 104, 130, 104, 130, 203, 105, 63, 4, 232, 72 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public virtual object getPlsqlIndexTable(int i)
		{
			// Validation and the Datum array both come from getOraclePlsqlIndexTable, so a closed
			// statement, a named bind or a bad position is rejected before the cast below runs.
			oracle.sql.Datum[] datums = getOraclePlsqlIndexTable(i);
			// The cast is valid only for a position registered through
			// registerIndexTableOutParameter.
			PlsqlIndexTableAccessor plsqlIndexTableAccessor = (PlsqlIndexTableAccessor)outBindAccessors[i - 1];
			// elementInternalType comes from the accessor built at registration, so it reflects
			// the element type given to registerIndexTableOutParameter.
			int elementType = plsqlIndexTableAccessor.elementInternalType;
			object[] array = null;
			// Only element internal types 6 and 9 become BigDecimal and string arrays; any other
			// type raises "Invalid column type".
			switch (elementType)
			{
			case 6:
				// Example: three elements with the middle one null give a BigDecimal[3] whose slot
				// 1 is null.
				array = new java.math.BigDecimal[datums.Length];
				break;
			case 9:
				array = new string[datums.Length];
				break;
			default:
				DatabaseError.throwSqlException(1, "Invalid column type");
				break;
			}
			// The loop runs over array.Length, which equals datums.Length in both accepted cases.
			for (int i2 = 0; i2 < array.Length; i2++)
			{
				// Elements that are null or have zero length come back as null.
				array[i2] = ((datums[i2] != null && datums[i2].getLength() != 0L) ? datums[i2].toJdbc() : null);
			}
			// Typed as object; the caller gets a BigDecimal[] or a string[] depending on the
			// element type.
			return array;
		}


        
		// Converts the index table into a primitive array chosen by the Class token's name,
		// testing byte, char, double, float, int, long, short and boolean in that order.
		[LineNumberTable(new byte[] { 176, 58, 136, 107, 135, 135, 141, 104, 103, 52, 134, 130, 141, 105, 103, 63, 2, 166, 131, 141, 105, 103, 63, 6, 166, 131, 141, 105, 103, 63, 5, 166, 131, 141, 105, 103, 63, 1, 166, 131, 141, 105, 103, 63, 2, 166, 131, 141, 105, 103, 63, 2, 166, 131, 141, 105, 103, 63, 1, 166, 163, 135 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public virtual object getPlsqlIndexTable(int i, java.lang.Class c)
		{
			// Datums are fetched before the class is checked, so position and binding errors take
			// precedence over error 68 for a bad class.
			oracle.sql.Datum[] datums = getOraclePlsqlIndexTable(i);
			// Only primitive class tokens are accepted, such as the class for int.
			if (c == null || !c.isPrimitive())
			{
				DatabaseError.throwSqlException(68);
			}
			// For primitive class tokens getName returns the keyword itself, such as "int", which
			// is what the comparisons below match.
			string typeName = c.getName();
			if (java.lang.String.instancehelper_equals(typeName, "byte"))
			{
				// Example: a byteValue of -1 passes through (sbyte) unchanged and becomes 255 when
				// cast to byte, because the cast keeps the same 8 bits.
				byte[] bytes = new byte[datums.Length];
				for (int i2 = 0; i2 < datums.Length; i2++)
				{
					// A null element becomes 0; unlike the other branches, a zero-length element
					// is still converted.
					bytes[i2] = (byte)(sbyte)((datums[i2] != null) ? datums[i2].byteValue() : 0);
				}
				return bytes;
			}
			if (java.lang.String.instancehelper_equals(typeName, "char"))
			{
				char[] chars = new char[datums.Length];
				for (int i2 = 0; i2 < datums.Length; i2++)
				{
					// Example: an element whose intValue is 65 becomes 'A'; a value above 65535
					// keeps only its low 16 bits through the ushort cast.
					chars[i2] = (char)((datums[i2] == null || datums[i2].getLength() == 0L) ? 0 : (ushort)datums[i2].intValue());
				}
				return chars;
			}
			if (java.lang.String.instancehelper_equals(typeName, "double"))
			{
				double[] doubles = new double[datums.Length];
				for (int i2 = 0; i2 < datums.Length; i2++)
				{
					// The 0f in the conditional is widened to double, so empty elements read as
					// 0.0.
					doubles[i2] = (double)((datums[i2] == null || datums[i2].getLength() == 0L) ? 0f : datums[i2].doubleValue());
				}
				return doubles;
			}
			if (java.lang.String.instancehelper_equals(typeName, "float"))
			{
				float[] floats = new float[datums.Length];
				for (int i2 = 0; i2 < datums.Length; i2++)
				{
					// Null and zero-length elements read as 0f; other elements use the Datum's
					// floatValue.
					floats[i2] = ((datums[i2] == null || datums[i2].getLength() == 0L) ? 0f : datums[i2].floatValue());
				}
				return floats;
			}
			if (java.lang.String.instancehelper_equals(typeName, "int"))
			{
				int[] ints = new int[datums.Length];
				for (int i2 = 0; i2 < datums.Length; i2++)
				{
					// Example: elements [7, null, zero-length] give {7, 0, 0}.
					ints[i2] = ((datums[i2] == null || datums[i2].getLength() == 0L) ? 0 : datums[i2].intValue());
				}
				return ints;
			}
			if (java.lang.String.instancehelper_equals(typeName, "long"))
			{
				long[] longs = new long[datums.Length];
				for (int i2 = 0; i2 < datums.Length; i2++)
				{
					// Same rule as the int branch, using longValue and 0L for empty elements.
					longs[i2] = ((datums[i2] == null || datums[i2].getLength() == 0L) ? 0L : datums[i2].longValue());
				}
				return longs;
			}
			if (java.lang.String.instancehelper_equals(typeName, "short"))
			{
				short[] shorts = new short[datums.Length];
				for (int i2 = 0; i2 < datums.Length; i2++)
				{
					// Example: an intValue of 70000 becomes 4464 after the short cast, which keeps
					// the low 16 bits.
					shorts[i2] = ((datums[i2] == null || datums[i2].getLength() == 0L) ? (short)0 : (short)datums[i2].intValue());
				}
				return shorts;
			}
			if (java.lang.String.instancehelper_equals(typeName, "boolean"))
			{
				bool[] booleans = new bool[datums.Length];
				for (int i2 = 0; i2 < datums.Length; i2++)
				{
					// Null and zero-length elements read as false.
					booleans[i2] = (datums[i2] != null && datums[i2].getLength() != 0L && datums[i2].booleanValue());
				}
				return booleans;
			}
			// Any primitive not listed, such as void, raises an error.
			DatabaseError.throwSqlException(23);
			// C# requires a value on every path, so null follows the error call.
			return null;
		}
		
		// Takes the connection lock, then the statement lock, checks the binding style, pushes the
		// names to sqlObject, and runs the base execute inside both locks. While they are held,
		// the Synchronized methods here cannot run on another thread.
		[LineNumberTable(new byte[] { 176, 182, 109, 104, 102, 112, 140, 121, 103, 127, 39, 127, 3 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public override bool execute()
		{
			bool result;
			// The connection lock is taken before the statement lock, in the same order as
			// registerOutParameter with a type name.
			lock (connection)
			{
				bool result2;
                lock (this)
                {
                    // ensureOpen is called before the binding-style check, so its check comes
                    // first.
                    ensureOpen();
                    // Binding by both position and name is refused only here at execution, because
                    // each setter records just its own style.
                    if (atLeastOneNamedParameter && atLeastOneOrdinalParameter)
                    {
                        DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
                    }
                    // The name list is handed to the parsed SQL object before execution; a true
                    // result means the statement text has to be parsed again.
                    if (sqlObject.setNamedParameters(parameterCount, namedParameters))
                    {
                        needToParse = true;
                    }
                    // The base execute sees needToParse already updated from the named-parameter
                    // step above.
                    bool executed = base.execute();
                    result2 = executed;
                }
				result = result2;
			}
			return result;
		}
		
		// Same sequence as execute, ending in the base executeUpdate, whose count is returned
		// unchanged.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 176, 204, 109, 104, 102, 112, 140, 121, 103, 127, 39, 127, 3 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public override int executeUpdate()
		{
			int result;
			lock (connection)
            {
                int result2;
                lock (this)
                {
                    ensureOpen();
                    // The same mixed-binding check as execute.
                    if (atLeastOneNamedParameter && atLeastOneOrdinalParameter)
                    {
                        DatabaseError.throwSqlException(90, "Ordinal binding and Named binding cannot be combined!");
                    }
                    // The named parameters must be pushed before the base update runs, for the
                    // same reason as in execute.
                    if (sqlObject.setNamedParameters(parameterCount, namedParameters))
                    {
                        needToParse = true;
                    }
                    int updateCount = base.executeUpdate();
                    result2 = updateCount;
                }
                result = result2;
            }
			return result;
		}
		
		// Detaches every out accessor from its row buffers before the base releases its own;
		// doLocalInitialization attaches them again to bindBytes and bindChars.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 176, 219, 136, 136, 134, 138, 110, 238, 59, 230, 74, 102 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override void releaseBuffers()
		{
			// outBindAccessors may be null, and slots are null for positions without an out
			// accessor; both cases are skipped.
			if (outBindAccessors != null)
			{
				int count = outBindAccessors.Length;
				for (int i = 0; i < count; i++)
				{
					if (outBindAccessors[i] != null)
					{
						// Dropping the row buffers from the out accessors lets them be released
						// along with the base buffers.
						outBindAccessors[i].rowSpaceByte = null;
						outBindAccessors[i].rowSpaceChar = null;
					}
				}
			}
			base.releaseBuffers();
		}
		
		// Points every non-null out accessor at the statement's current bindBytes and bindChars.
		// It calls no base version, so only the out accessors are touched here.
		[LineNumberTable(new byte[] { 176, 239, 136, 136, 134, 138, 115, 243, 59, 230, 73 })]
		internal override void doLocalInitialization()
		{
			if (outBindAccessors != null)
			{
				int count = outBindAccessors.Length;
				for (int i = 0; i < count; i++)
				{
					if (outBindAccessors[i] != null)
					{
						// After local initialisation the out accessors share the statement's bind
						// byte and char buffers.
						outBindAccessors[i].rowSpaceByte = bindBytes;
						outBindAccessors[i].rowSpaceChar = bindChars;
					}
				}
			}
		}
		
		// Like every ordinal setter from here on, it sets atLeastOneOrdinalParameter before
		// delegating, so the flag stays true even when the internal setter throws.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 155, 47, 163, 103, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void setBoolean(int i, bool b)
		{
			atLeastOneOrdinalParameter = true;
			setBooleanInternal(i, b);
		}

		
		// Synchronized, so the flag write and the bind happen under the statement lock, the same
		// monitor execute takes with lock (this).
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 155, 45, 164, 103, 104 })]
		public override void setByte(int i, byte b)
		{
			atLeastOneOrdinalParameter = true;
			setByteInternal(i, b);
		}
		
		// Overrides the prepared-statement setter only to record the binding style; the value
		// handling is entirely in setShortInternal.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 155, 43, 163, 103, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void setShort(int i, short s)
		{
			atLeastOneOrdinalParameter = true;
			setShortInternal(i, s);
		}
		
		// Example: setInt(1, 5) followed by setInt("B", 6) leaves both flags true, so the next
		// execute raises the mixed-binding error.
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 177, 37, 103, 104 })]
		public override void setInt(int i1, int i2)
		{
			atLeastOneOrdinalParameter = true;
			setIntInternal(i1, i2);
		}
		
		// Records ordinal binding, then binds the long through setLongInternal.
		[LineNumberTable(new byte[] { 177, 45, 103, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public override void setLong(int i, long l)
		{
			atLeastOneOrdinalParameter = true;
			setLongInternal(i, l);
		}

		
		// Records ordinal binding, then binds the float through setFloatInternal.
		[LineNumberTable(new byte[] { 177, 53, 103, 105 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public override void setFloat(int i, float f)
		{
			atLeastOneOrdinalParameter = true;
			setFloatInternal(i, f);
		}
		
		// Primitive-float form; the next overload records the flag the same way for a BINARY_FLOAT
		// object.
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[] { 177, 61, 103, 105 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public override void setBinaryFloat(int i, float f)
		{
			atLeastOneOrdinalParameter = true;
			setBinaryFloatInternal(i, f);
		}
		
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 177, 69, 103, 104 })]
		public override void setBinaryFloat(int i, oracle.sql.BINARY_FLOAT binaryfloat)
		{
			atLeastOneOrdinalParameter = true;
			setBinaryFloatInternal(i, binaryfloat);
		}
		
		// Primitive-double form of setBinaryDouble; the next overload takes a BINARY_DOUBLE
		// object.
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 177, 77, 103, 105 })]
		public override void setBinaryDouble(int i, double d)
		{
			atLeastOneOrdinalParameter = true;
			setBinaryDoubleInternal(i, d);
		}
		
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[] { 177, 85, 103, 104 })]
		public override void setBinaryDouble(int i, oracle.sql.BINARY_DOUBLE binarydouble)
		{
			atLeastOneOrdinalParameter = true;
			setBinaryDoubleInternal(i, binarydouble);
		}
		
		// Records ordinal binding, then binds the double through setDoubleInternal.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[] { 177, 93, 103, 105 })]
		public override void setDouble(int i, double d)
		{
			atLeastOneOrdinalParameter = true;
			setDoubleInternal(i, d);
		}

		
		// Records ordinal binding, then binds the BigDecimal through setBigDecimalInternal.
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 177, 101, 103, 104 })]
		public override void setBigDecimal(int i, java.math.BigDecimal bd)
		{
			atLeastOneOrdinalParameter = true;
			setBigDecimalInternal(i, bd);
		}
		
		// Records ordinal binding before setStringInternal, so even a null string counts as a
		// positional bind at execute.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[] { 177, 109, 103, 104 })]
		public override void setString(int i, string str)
		{
			atLeastOneOrdinalParameter = true;
			setStringInternal(i, str);
		}
		
		// Records ordinal binding, then binds a fixed CHAR string through setFixedCHARInternal.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 177, 117, 103, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void setFixedCHAR(int i, string str)
		{
			atLeastOneOrdinalParameter = true;
			setFixedCHARInternal(i, str);
		}

		
		// Binds a result set at the position and marks ordinal binding like the other setters.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 177, 125, 103, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void setCursor(int i, java.sql.ResultSet rs)
		{
			atLeastOneOrdinalParameter = true;
			setCursorInternal(i, rs);
		}
		
		
		// Records ordinal binding, then binds the oracle.sql.ROWID through setROWIDInternal.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 177, 133, 103, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void setROWID(int i, oracle.sql.ROWID rowid)
		{
			atLeastOneOrdinalParameter = true;
			setROWIDInternal(i, rowid);
		}
		
		// Records ordinal binding, then binds the oracle.sql.RAW through setRAWInternal.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 177, 141, 103, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void setRAW(int i, oracle.sql.RAW raw)
		{
			atLeastOneOrdinalParameter = true;
			setRAWInternal(i, raw);
		}

		
		// Records ordinal binding, then binds the oracle.sql.CHAR through setCHARInternal.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 177, 149, 103, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void setCHAR(int i, oracle.sql.CHAR @char)
		{
			atLeastOneOrdinalParameter = true;
			setCHARInternal(i, @char);
		}
		
		// Records ordinal binding, then binds the oracle.sql.DATE through setDATEInternal.
		[LineNumberTable(new byte[] { 177, 157, 103, 104 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void setDATE(int i, oracle.sql.DATE date)
		{
			atLeastOneOrdinalParameter = true;
			setDATEInternal(i, date);
		}
		
		// Records ordinal binding, then binds the oracle.sql.NUMBER through setNUMBERInternal.
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[] { 177, 165, 103, 104 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public override void setNUMBER(int i, oracle.sql.NUMBER number)
		{
			atLeastOneOrdinalParameter = true;
			setNUMBERInternal(i, number);
		}
		
		// Oracle BLOB form; setBlob(int, ...) below does the same for a java.sql.Blob.
		[LineNumberTable(new byte[] { 177, 173, 103, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public override void setBLOB(int i, oracle.sql.BLOB blob)
		{
			atLeastOneOrdinalParameter = true;
			setBLOBInternal(i, blob);
		}
		
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[] { 177, 181, 103, 104 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public override void setBlob(int i, java.sql.Blob b)
		{
			atLeastOneOrdinalParameter = true;
			setBlobInternal(i, b);
		}
		
		// Oracle CLOB form; setClob(int, ...) below does the same for a java.sql.Clob.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 177, 189, 103, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void setCLOB(int i, oracle.sql.CLOB clob)
		{
			atLeastOneOrdinalParameter = true;
			setCLOBInternal(i, clob);
		}

		
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 177, 197, 103, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void setClob(int i, java.sql.Clob c)
		{
			atLeastOneOrdinalParameter = true;
			setClobInternal(i, c);
		}
		
		// setBFILE and setBfile both mark ordinal binding but call different internal setters.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[] { 177, 205, 103, 104 })]
		public override void setBFILE(int i, oracle.sql.BFILE bfile)
		{
			atLeastOneOrdinalParameter = true;
			setBFILEInternal(i, bfile);
		}
		
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 177, 213, 103, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void setBfile(int i, oracle.sql.BFILE bfile)
		{
			atLeastOneOrdinalParameter = true;
			setBfileInternal(i, bfile);
		}
		
		// Unlike setBytesForBlob(int, ...), this always sets the flag, whatever the array holds.
		[LineNumberTable(new byte[] { 177, 221, 103, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public override void setBytes(int i, byte[] barr)
		{
			atLeastOneOrdinalParameter = true;
			setBytesInternal(i, barr);
		}
		
		// The trailing int is passed unchanged to setInternalBytesInternal with the position and
		// array.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 177, 229, 103, 105 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void setInternalBytes(int i1, byte[] barr, int i2)
		{
			atLeastOneOrdinalParameter = true;
			setInternalBytesInternal(i1, barr, i2);
		}

		
		// Calendar-free date bind; the three-argument overload below adds a calendar.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 177, 237, 103, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void setDate(int i, java.sql.Date d)
		{
			atLeastOneOrdinalParameter = true;
			setDateInternal(i, d);
		}
		
		// Calendar-free time bind; the three-argument overload below adds a calendar.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 177, 245, 103, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void setTime(int i, java.sql.Time t)
		{
			atLeastOneOrdinalParameter = true;
			setTimeInternal(i, t);
		}
		
		// Calendar-free timestamp bind; the three-argument overload below adds a calendar.
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[] { 177, 253, 103, 104 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public override void setTimestamp(int i, java.sql.Timestamp t)
		{
			atLeastOneOrdinalParameter = true;
			setTimestampInternal(i, t);
		}
		
		// Records ordinal binding, then binds the oracle.sql.INTERVALYM through
		// setINTERVALYMInternal.
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[] { 178, 5, 103, 104 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public override void setINTERVALYM(int i, oracle.sql.INTERVALYM intervalym)
		{
			atLeastOneOrdinalParameter = true;
			setINTERVALYMInternal(i, intervalym);
		}
		
		// Records ordinal binding, then binds the oracle.sql.INTERVALDS through
		// setINTERVALDSInternal.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 178, 13, 103, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void setINTERVALDS(int i, oracle.sql.INTERVALDS intervalds)
		{
			atLeastOneOrdinalParameter = true;
			setINTERVALDSInternal(i, intervalds);
		}
		
		// Records ordinal binding, then binds the oracle.sql.TIMESTAMP through
		// setTIMESTAMPInternal.
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[] { 178, 21, 103, 104 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public override void setTIMESTAMP(int i, oracle.sql.TIMESTAMP timestamp)
		{
			atLeastOneOrdinalParameter = true;
			setTIMESTAMPInternal(i, timestamp);
		}
		[LineNumberTable(new byte[] { 178, 29, 103, 104 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void setTIMESTAMPTZ(int i, oracle.sql.TIMESTAMPTZ timestamptz)
		{
			atLeastOneOrdinalParameter = true;
			setTIMESTAMPTZInternal(i, timestamptz);
		}
		
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 178, 37, 103, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void setTIMESTAMPLTZ(int i, oracle.sql.TIMESTAMPLTZ timestampltz)
		{
			atLeastOneOrdinalParameter = true;
			setTIMESTAMPLTZInternal(i, timestampltz);
		}

		
		// The stream and its int length pass unchanged to setAsciiStreamInternal after the flag is
		// set.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 178, 45, 103, 105 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void setAsciiStream(int i1, java.io.InputStream @is, int i2)
		{
			atLeastOneOrdinalParameter = true;
			setAsciiStreamInternal(i1, @is, i2);
		}
		
		[LineNumberTable(new byte[] { 178, 53, 103, 105 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public override void setBinaryStream(int i1, java.io.InputStream @is, int i2)
		{
			atLeastOneOrdinalParameter = true;
			setBinaryStreamInternal(i1, @is, i2);
		}
		
		// Same pattern as the ASCII and binary stream setters, calling setUnicodeStreamInternal.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 178, 61, 103, 105 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void setUnicodeStream(int i1, java.io.InputStream @is, int i2)
		{
			atLeastOneOrdinalParameter = true;
			setUnicodeStreamInternal(i1, @is, i2);
		}
		
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 178, 69, 103, 105 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void setCharacterStream(int i1, java.io.Reader r, int i2)
		{
			atLeastOneOrdinalParameter = true;
			setCharacterStreamInternal(i1, r, i2);
		}
		
		// Records ordinal binding, then passes the date and its calendar to setDateInternal.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 178, 77, 103, 105 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void setDate(int i, java.sql.Date d, java.util.Calendar c)
		{
			atLeastOneOrdinalParameter = true;
			setDateInternal(i, d, c);
		}
		
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 178, 85, 103, 105 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void setTime(int i, java.sql.Time t, java.util.Calendar c)
		{
			atLeastOneOrdinalParameter = true;
			setTimeInternal(i, t, c);
		}
		
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 178, 93, 103, 105 })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public override void setTimestamp(int i, java.sql.Timestamp t, java.util.Calendar c)
		{
			atLeastOneOrdinalParameter = true;
			setTimestampInternal(i, t, c);
		}
		
		// Records ordinal binding, then binds the URL through setURLInternal.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[] { 178, 101, 103, 104 })]
		public override void setURL(int i, java.net.URL url)
		{
			atLeastOneOrdinalParameter = true;
			setURLInternal(i, url);
		}
		
		// Not synchronized, unlike setNull(int, int); this and the setters after it up to
		// setOracleObject take no statement lock of their own.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 178, 110, 103, 105 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override void setNull(int i1, int i2, string str)
		{
			atLeastOneOrdinalParameter = true;
			setNullInternal(i1, i2, str);
		}
		
		// setArray and setARRAY both record ordinal binding but call different internal setters
		// for the java.sql and oracle.sql array types.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 178, 118, 103, 104 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public override void setArray(int i, java.sql.Array a)
		{
			atLeastOneOrdinalParameter = true;
			setArrayInternal(i, a);
		}
		
		[LineNumberTable(new byte[] { 178, 126, 103, 104 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override void setARRAY(int i, oracle.sql.ARRAY array)
		{
			atLeastOneOrdinalParameter = true;
			setARRAYInternal(i, array);
		}
		
		[LineNumberTable(new byte[] { 178, 134, 103, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public override void setOPAQUE(int i, oracle.sql.OPAQUE opaque)
		{
			atLeastOneOrdinalParameter = true;
			setOPAQUEInternal(i, opaque);
		}
		
		// A struct descriptor is bound like a value and counts as an ordinal bind at execute.
		[LineNumberTable(new byte[] { 178, 142, 103, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public override void setStructDescriptor(int i, oracle.sql.StructDescriptor sd)
		{
			atLeastOneOrdinalParameter = true;
			setStructDescriptorInternal(i, sd);
		}

		
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 178, 150, 103, 104 })]
		public override void setSTRUCT(int i, oracle.sql.STRUCT @struct)
		{
			atLeastOneOrdinalParameter = true;
			setSTRUCTInternal(i, @struct);
		}
		
		// setCustomDatum and setORAData both record ordinal binding and hand the object to their
		// own internal setter.
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 178, 158, 103, 104 })]
		public override void setCustomDatum(int i, oracle.sql.CustomDatum cd)
		{
			atLeastOneOrdinalParameter = true;
			setCustomDatumInternal(i, cd);
		}
		
		[LineNumberTable(new byte[] { 178, 166, 103, 104 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override void setORAData(int i, oracle.sql.ORAData orad)
		{
			atLeastOneOrdinalParameter = true;
			setORADataInternal(i, orad);
		}
		
		// Target type and scale pass unchanged; the named setObject(string, object, int, int)
		// reaches the same setObjectInternal overload without setting this flag.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 178, 174, 103, 107 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public override void setObject(int i1, object obj, int i2, int i3)
		{
			atLeastOneOrdinalParameter = true;
			setObjectInternal(i1, obj, i2, i3);
		}
		
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 178, 182, 103, 105 })]
		public override void setObject(int i1, object obj, int i2)
		{
			atLeastOneOrdinalParameter = true;
			setObjectInternal(i1, obj, i2);
		}
		
		// setRefType, setRef and setREF each set the flag and call their own internal setter.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 178, 190, 103, 104 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public override void setRefType(int i, oracle.sql.REF @ref)
		{
			atLeastOneOrdinalParameter = true;
			setRefTypeInternal(i, @ref);
		}
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 178, 198, 103, 104 })]
		public override void setRef(int i, java.sql.Ref r)
		{
			atLeastOneOrdinalParameter = true;
			setRefInternal(i, r);
		}
		
		[LineNumberTable(new byte[] { 178, 206, 103, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public override void setREF(int i, oracle.sql.REF @ref)
		{
			atLeastOneOrdinalParameter = true;
			setREFInternal(i, @ref);
		}
		
		[LineNumberTable(new byte[] { 178, 214, 103, 104 })]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override void setObject(int i, object obj)
		{
			atLeastOneOrdinalParameter = true;
			setObjectInternal(i, obj);
		}
		
		// Records ordinal binding, then binds the Datum through setOracleObjectInternal.
		[LineNumberTable(new byte[] { 178, 222, 103, 104 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		public override void setOracleObject(int i, oracle.sql.Datum d)
		{
			atLeastOneOrdinalParameter = true;
			setOracleObjectInternal(i, d);
		}
		
		// Synchronized again; it records an ordinal bind like the others, and all six arguments
		// pass unchanged to setPlsqlIndexTableInternal.
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] {
			"java.sql.SQLException"})]
		[LineNumberTable(new byte[] { 178, 235, 103, 239, 70 })]
		public override void setPlsqlIndexTable(int i1, object obj, int i2, int i3, int i4, int i5)
		{
			atLeastOneOrdinalParameter = true;
			setPlsqlIndexTableInternal(i1, obj, i2, i3, i4, i5);
		}

		// Because this type declares a static constructor, the runtime runs it before the first
		// static member use or instance creation, which is what makes calling dws() enough to
		// trigger it.
		static OracleCallableStatement()
		{
			// The base static initialiser runs when this type is first used.
			OraclePreparedStatement.dwe();
		}

		// An explicit interface implementation, so it is reachable only through an IDisposable
		// reference, as a using statement uses it.
		[HideFromJava]
		void System.IDisposable.Dispose()
		{
			// Dispose closes the statement, so a using block releases it the same way as close.
			close();
		}
	}
}
