/*
 * Binds Oracle-specific values (OPAQUE, STRUCT, struct descriptors, RAW, CHAR, DATE, NUMBER, BLOB,
 * CLOB, BFILE) to the positional parameters of a prepared statement. The internal setters turn the
 * 1-based parameterIndex into a 0-based slot, check it against numberOfBindPositions, then record
 * per slot a binder object in currentRowBinders, a char length in currentRowCharLens, and usually
 * the value's bytes in parameterDatum[currentRank][index]. The parameterDatum and parameterOtype
 * arrays are allocated on first use, sized numberOfBindRowsAllocated by numberOfBindPositions, and
 * shared by every setter. Public wrappers such as setRAW and setDATE are synchronized on the
 * statement; the OPAQUE, STRUCT and descriptor paths lock the connection and then the statement
 * before their Critical step. Byte arrays longer than the limit for the statement kind go to a
 * temporary BLOB or a stream bind.
 */
#pragma warning disable 1591

namespace oracle.jdbc.driver
{
	using IKVM.Attributes;
	using IKVM.Runtime;
	using global::java.sql;
	using global::oracle.jdbc.oracore;
	using global::System.Runtime.CompilerServices;

	public abstract partial class OraclePreparedStatement : OracleStatement, java.sql.PreparedStatement, java.sql.Statement, java.sql.Wrapper, java.lang.AutoCloseable, oracle.jdbc.@internal.OracleStatement, oracle.jdbc.OracleStatement, oracle.jdbc.@internal.OraclePreparedStatement, oracle.jdbc.driver.ScrollRsetStatement, oracle.jdbc.OraclePreparedStatement
	{
		/// <summary>
		/// Overloads taking a Reader or InputStream, with or without a length, are left abstract
		/// for subclasses to implement.
		/// </summary>
		[HideFromReflection]
		public abstract void setClob(int p0, java.io.Reader p1, long p2);
		[HideFromReflection]
		public abstract void setBlob(int p0, java.io.InputStream p1, long p2);
		[HideFromReflection]
		public abstract void setClob(int p0, java.io.Reader p1);
		[HideFromReflection]
		public abstract void setBlob(int p0, java.io.InputStream p1);

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
        {
            "java.sql.SQLException"
        })]
		internal virtual void setOPAQUEInternal(int parameterIndex, oracle.sql.OPAQUE value)
		{
			// A parameterIndex of 1 maps to slot 0; an index of 0, or one above
			// numberOfBindPositions, is reported as error 3.
			int index = parameterIndex - 1;
			if (index < 0 || parameterIndex > this.numberOfBindPositions)
			{
				DatabaseError.throwSqlException(3);
			}
			// Unlike RAW or DATE, a null OPAQUE gets no null binder; it is reported as error 68.
			if (null == value)
			{
				DatabaseError.throwSqlException(68);
			}
			else
			{
				// The connection is locked before the statement, the same order
				// setBytesForBlobCritical uses; taking the two in the opposite order on another
				// path could deadlock.
				lock (this.connection)
				{
					lock (this)
					{
						this.setOPAQUECritical(index, value);
						// The char length for this slot is cleared after the Critical step; only
						// the CHAR setter stores a nonzero length.
						this.currentRowCharLens[index] = 0;
					}
				}
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
        {
            "java.sql.SQLException"
        })]
		internal virtual void setOPAQUECritical(int index, oracle.sql.OPAQUE value)
		{
			// An OPAQUE without a descriptor cannot supply its type, so it is reported as error 61
			// before any slot state changes.
			oracle.sql.OpaqueDescriptor descriptor = value.getDescriptor();
			if (null == descriptor)
			{
				DatabaseError.throwSqlException(61);
			}
			// OPAQUE, STRUCT and struct-descriptor binds all share the named-type binder; they
			// differ only in the datum and type they store.
			this.currentRowBinders[index] = this.theNamedTypeBinder;
			if (this.parameterDatum == null)
			{
				// Lazy allocation: with 4 rows allocated and 3 bind positions, this yields 4
				// arrays of 3 null byte[] slots, so later setters index into it without further
				// checks.
				this.parameterDatum = (byte[][][])ByteCodeHelper.multianewarray(typeof(byte[][][]).TypeHandle, new int[] { this.numberOfBindRowsAllocated, this.numberOfBindPositions });
			}
			// currentRank selects the row being filled, so batched rows keep separate values for
			// the same slot.
			this.parameterDatum[this.currentRank][index] = value.toBytes();
			// The pickler is cast to OracleTypeADT; the call to getTOID that follows has its
			// return value discarded.
			OracleTypeADT oracleTypeADT = (OracleTypeADT)descriptor.getPickler();
			oracleTypeADT.getTOID();
			if (this.parameterOtype == null)
			{
				this.parameterOtype = (OracleTypeADT[][])ByteCodeHelper.multianewarray(typeof(OracleTypeADT[][]).TypeHandle, new int[] { this.numberOfBindRowsAllocated, this.numberOfBindPositions });
			}
			// The type is stored beside the datum so the same row and slot carry both the bytes
			// and the type they belong to.
			this.parameterOtype[this.currentRank][index] = oracleTypeADT;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
        {
            "java.sql.SQLException"
        })]
		internal virtual void setStructDescriptorInternal(int parameterIndex, oracle.sql.StructDescriptor value)
		{
			int index = parameterIndex - 1;
			if (index < 0 || parameterIndex > this.numberOfBindPositions)
			{
				DatabaseError.throwSqlException(3);
			}
			if (null == value)
			{
				DatabaseError.throwSqlException(68);
			}
			lock (this.connection)
			{
				lock (this)
				{
					this.setStructDescriptorCritical(index, value);
					this.currentRowCharLens[index] = 0;
				}
			}
		}

		[Throws(new string[]
        {
            "java.sql.SQLException"
        })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void setStructDescriptorCritical(int index, oracle.sql.StructDescriptor value)
		{
			// Only the type is recorded for a bare descriptor: parameterDatum is allocated if
			// needed, but this method writes no bytes into it.
			this.currentRowBinders[index] = this.theNamedTypeBinder;
			if (this.parameterDatum == null)
			{
				this.parameterDatum = (byte[][][])ByteCodeHelper.multianewarray(typeof(byte[][][]).TypeHandle, new int[] { this.numberOfBindRowsAllocated, this.numberOfBindPositions });
			}
			OracleTypeADT oracleTypeADT = value.getOracleTypeADT();
			oracleTypeADT.getTOID();
			if (this.parameterOtype == null)
			{
				this.parameterOtype = (OracleTypeADT[][])ByteCodeHelper.multianewarray(typeof(OracleTypeADT[][]).TypeHandle, new int[] { this.numberOfBindRowsAllocated, this.numberOfBindPositions });
			}
			this.parameterOtype[this.currentRank][index] = oracleTypeADT;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
        {
            "java.sql.SQLException"
        })]
		internal virtual void setSTRUCTInternal(int parameterIndex, oracle.sql.STRUCT value)
		{
			int index = parameterIndex - 1;
			if (index < 0 || parameterIndex > this.numberOfBindPositions)
			{
				DatabaseError.throwSqlException(3);
			}
			if (null == value)
			{
				DatabaseError.throwSqlException(68);
			}
			else
			{
				lock (this.connection)
				{
					lock (this)
					{
						this.setSTRUCTCritical(index, value);
						this.currentRowCharLens[index] = 0;
					}
				}
			}
		}

		[Throws(new string[]
        {
            "java.sql.SQLException"
        })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void setSTRUCTCritical(int index, oracle.sql.STRUCT value)
		{
			// Same sequence as the OPAQUE path, except that the type comes from the descriptor's
			// getOracleTypeADT rather than from a pickler.
			oracle.sql.StructDescriptor descriptor = value.getDescriptor();
			if (null == descriptor)
			{
				DatabaseError.throwSqlException(61);
			}
			this.currentRowBinders[index] = this.theNamedTypeBinder;
			if (this.parameterDatum == null)
			{
				this.parameterDatum = (byte[][][])ByteCodeHelper.multianewarray(typeof(byte[][][]).TypeHandle, new int[] { this.numberOfBindRowsAllocated, this.numberOfBindPositions });
			}
			this.parameterDatum[this.currentRank][index] = value.toBytes();
			OracleTypeADT oracleTypeADT = descriptor.getOracleTypeADT();
			oracleTypeADT.getTOID();
			if (this.parameterOtype == null)
			{
				this.parameterOtype = (OracleTypeADT[][])ByteCodeHelper.multianewarray(typeof(OracleTypeADT[][]).TypeHandle, new int[] { this.numberOfBindRowsAllocated, this.numberOfBindPositions });
			}
			this.parameterOtype[this.currentRank][index] = oracleTypeADT;
		}

		[Throws(new string[]
        {
            "java.sql.SQLException"
        })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void setRAWInternal(int parameterIndex, oracle.sql.RAW value)
		{
			int index = parameterIndex - 1;
			if (index < 0 || parameterIndex > this.numberOfBindPositions)
			{
				DatabaseError.throwSqlException(3);
			}
			// The char length is cleared before branching, so both the null and non-null cases
			// leave it at 0.
			this.currentRowCharLens[index] = 0;
			if (null == value)
			{
				this.currentRowBinders[index] = this.theRawNullBinder;
			}
			else
			{
				// Non-null RAW values go through the plain byte-array path with the original
				// 1-based index, which repeats the range check.
				this.setBytesInternal(parameterIndex, value.getBytes());
			}
		}

		[Throws(new string[]
        {
            "java.sql.SQLException"
        })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void setBytesInternal(int parameterIndex, byte[] value)
		{
			int index = parameterIndex - 1;
			if (index < 0 || parameterIndex > this.numberOfBindPositions)
			{
				DatabaseError.throwSqlException(3);
			}
			// Null and empty arrays are treated alike: both become a null bind of type -2
			// (java.sql.Types.BINARY).
			int length = (null == value) ? 0 : value.Length;
			if (length == 0)
			{
				this.setNullInternal(parameterIndex, -2);
			}
			else if (this.sqlKind == 1)
			{
				if (length > this.maxRawBytesPlsql)
				{
					this.setBytesForBlobCritical(parameterIndex, value);
				}
				else
				{
					this.basicBindBytes(parameterIndex, value);
				}
			}
			else if (this.sqlKind == 4)
			{
				if (length > this.maxRawBytesPlsql)
				{
					this.setBytesForBlobCritical(parameterIndex, value);
				}
				else
				{
					this.basicBindBytes(parameterIndex, value);
				}
			}
			else if (length > this.maxRawBytesSql)
			{
				// Other statement kinds use maxRawBytesSql instead and, past it, bind the bytes as
				// a stream rather than as a BLOB.
				this.bindBytesAsStream(parameterIndex, value);
			}
			else
			{
				this.basicBindBytes(parameterIndex, value);
			}
		}

		/// <summary>
		/// MethodImplOptions.Synchronized locks the statement instance for the whole call, as in
		/// the other public wrappers here.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[]
        {
            "java.sql.SQLException"
        })]
		public virtual void setRAW(int i, oracle.sql.RAW raw)
		{
			this.setRAWInternal(i, raw);
		}

		[Throws(new string[]
        {
            "java.sql.SQLException"
        })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void setCHARInternal(int parameterIndex, oracle.sql.CHAR value)
		{
			int index = parameterIndex - 1;
			if (index < 0 || parameterIndex > this.numberOfBindPositions)
			{
				DatabaseError.throwSqlException(3);
			}
			// A null CHAR and a CHAR with zero bytes both use the CHAR null binder with a char
			// length of 1.
			if (null == value || value.shareBytes().Length == 0)
			{
				this.currentRowBinders[index] = this.theSetCHARNullBinder;
				this.currentRowCharLens[index] = 1;
			}
			else
			{
				// The id is narrowed to short before widening back to int, so any id above 32767
				// would compare as a negative value.
				int oracleId = (short)value.oracleId();
				this.currentRowBinders[index] = this.theSetCHARBinder;
				if (this.parameterDatum == null)
				{
					this.parameterDatum = (byte[][][])ByteCodeHelper.multianewarray(typeof(byte[][][]).TypeHandle, new int[] { this.numberOfBindRowsAllocated, this.numberOfBindPositions });
				}
				// A form-of-use of 2 selects the connection's national character set object; any
				// other value selects the regular one.
				oracle.sql.CharacterSet characterSet = (this.currentRowFormOfUse[index] != 2) ? this.connection.setCHARCharSetObj : this.connection.setCHARNCharSetObj;
				byte[] sourceBytes;
				byte[] boundBytes;
				// Bytes are converted only when a target character set is known and its id differs
				// from the value's; otherwise the value's own bytes are bound as they are.
				if (characterSet != null && characterSet.getOracleId() != oracleId)
				{
					sourceBytes = value.shareBytes();
					boundBytes = characterSet.convert(value.getCharacterSet(), sourceBytes, 0, sourceBytes.Length);
				}
				else
				{
					boundBytes = value.getBytes();
				}
				this.parameterDatum[this.currentRank][index] = boundBytes;
				// Char length is half the byte count rounded up, plus one: 5 bytes give (6 >> 1) +
				// 1 = 4, and 4 bytes give (5 >> 1) + 1 = 3.
				this.currentRowCharLens[index] = (boundBytes.Length + 1 >> 1) + 1;
			}
			// For statement kinds 1 and 4 the length is raised to minVcsBindSize, and this also
			// applies to the null case, which starts at 1.
			if ((this.sqlKind == 1 || this.sqlKind == 4) && this.currentRowCharLens[index] < this.minVcsBindSize)
			{
				this.currentRowCharLens[index] = this.minVcsBindSize;
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[]
        {
            "java.sql.SQLException"
        })]
		public virtual void setCHAR(int i, oracle.sql.CHAR @char)
		{
			this.setCHARInternal(i, @char);
		}

		[Throws(new string[]
        {
            "java.sql.SQLException"
        })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void setDATEInternal(int parameterIndex, oracle.sql.DATE value)
		{
			int index = parameterIndex - 1;
			if (index < 0 || parameterIndex > this.numberOfBindPositions)
			{
				DatabaseError.throwSqlException(3);
			}
			this.currentRowCharLens[index] = 0;
			if (null == value)
			{
				// A null DATE switches the slot to the date null binder and leaves any earlier
				// bytes in parameterDatum untouched.
				this.currentRowBinders[index] = this.theDateNullBinder;
			}
			else
			{
				this.currentRowBinders[index] = this.theOracleDateBinder;
				if (this.parameterDatum == null)
				{
					this.parameterDatum = (byte[][][])ByteCodeHelper.multianewarray(typeof(byte[][][]).TypeHandle, new int[] { this.numberOfBindRowsAllocated, this.numberOfBindPositions });
				}
				this.parameterDatum[this.currentRank][index] = value.getBytes();
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[]
        {
            "java.sql.SQLException"
        })]
		public virtual void setDATE(int i, oracle.sql.DATE date)
		{
			this.setDATEInternal(i, date);
		}

		[Throws(new string[]
        {
            "java.sql.SQLException"
        })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void setNUMBERInternal(int parameterIndex, oracle.sql.NUMBER value)
		{
			int index = parameterIndex - 1;
			if (index < 0 || parameterIndex > this.numberOfBindPositions)
			{
				DatabaseError.throwSqlException(3);
			}
			this.currentRowCharLens[index] = 0;
			if (null == value)
			{
				// NUMBER follows the DATE pattern: the null binder for a null value, otherwise the
				// number binder and the value's bytes.
				this.currentRowBinders[index] = this.theVarnumNullBinder;
			}
			else
			{
				this.currentRowBinders[index] = this.theOracleNumberBinder;
				if (this.parameterDatum == null)
				{
					this.parameterDatum = (byte[][][])ByteCodeHelper.multianewarray(typeof(byte[][][]).TypeHandle, new int[] { this.numberOfBindRowsAllocated, this.numberOfBindPositions });
				}
				this.parameterDatum[this.currentRank][index] = value.getBytes();
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[]
        {
            "java.sql.SQLException"
        })]
		public virtual void setNUMBER(int i, oracle.sql.NUMBER number)
		{
			this.setNUMBERInternal(i, number);
		}

		[Throws(new string[]
        {
            "java.sql.SQLException"
        })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void setBLOBInternal(int parameterIndex, oracle.sql.BLOB value)
		{
			int index = parameterIndex - 1;
			if (index < 0 || parameterIndex > this.numberOfBindPositions)
			{
				DatabaseError.throwSqlException(3);
			}
			this.currentRowCharLens[index] = 0;
			if (null == value)
			{
				// BLOB follows the same pattern, storing the bytes returned by getBytes under the
				// BLOB binder.
				this.currentRowBinders[index] = this.theBlobNullBinder;
			}
			else
			{
				this.currentRowBinders[index] = this.theBlobBinder;
				if (this.parameterDatum == null)
				{
					this.parameterDatum = (byte[][][])ByteCodeHelper.multianewarray(typeof(byte[][][]).TypeHandle, new int[] { this.numberOfBindRowsAllocated, this.numberOfBindPositions });
				}
				this.parameterDatum[this.currentRank][index] = value.getBytes();
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[]
        {
            "java.sql.SQLException"
        })]
		public virtual void setBLOB(int i, oracle.sql.BLOB blob)
		{
			this.setBLOBInternal(i, blob);
		}

		[Throws(new string[]
        {
            "java.sql.SQLException"
        })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public virtual void setBlob(int i, Blob b)
		{
			// The cast goes through object, so a Blob that is not an oracle.sql.BLOB causes a cast
			// failure; a null passes through and gets the null binder.
			this.setBLOBInternal(i, (oracle.sql.BLOB)(object)b);
		}

		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[]
        {
            "java.sql.SQLException"
        })]
		public virtual void setCLOB(int i, oracle.sql.CLOB clob)
		{
			this.setCLOBInternal(i, clob);
		}

		[Throws(new string[]
        {
            "java.sql.SQLException"
        })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public virtual void setClob(int i, Clob c)
		{
			// The Clob is cast to oracle.sql.CLOB through object in the same way as the Blob
			// overload.
			this.setCLOBInternal(i, (oracle.sql.CLOB)(object)c);
		}

		[Throws(new string[]
        {
            "java.sql.SQLException"
        })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void setBFILEInternal(int parameterIndex, oracle.sql.BFILE value)
		{
			int index = parameterIndex - 1;
			if (index < 0 || parameterIndex > this.numberOfBindPositions)
			{
				DatabaseError.throwSqlException(3);
			}
			this.currentRowCharLens[index] = 0;
			if (null == value)
			{
				// BFILE follows the same null-binder or bytes pattern as DATE, NUMBER and BLOB.
				this.currentRowBinders[index] = this.theBfileNullBinder;
			}
			else
			{
				this.currentRowBinders[index] = this.theBfileBinder;
				if (this.parameterDatum == null)
				{
					this.parameterDatum = (byte[][][])ByteCodeHelper.multianewarray(typeof(byte[][][]).TypeHandle, new int[] { this.numberOfBindRowsAllocated, this.numberOfBindPositions });
				}
				this.parameterDatum[this.currentRank][index] = value.getBytes();
			}
		}

		[Throws(new string[]
        {
            "java.sql.SQLException"
        })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public virtual void setBFILE(int i, oracle.sql.BFILE bfile)
		{
			this.setBFILEInternal(i, bfile);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
        {
            "java.sql.SQLException"
        })]
		public virtual void setBFILEAtName(string str, oracle.sql.BFILE bfile)
		{
			// Names are compared by reference, so an entry matches only if the parameter list
			// holds the same interned string instance.
			string name = string.Intern(str);
			string[] parameterList = this.sqlObject.getParameterList();
			int found = 0;
			// The loop covers at most the smaller of the parameter count and the list length,
			// which keeps it inside the array.
			int count = java.lang.Math.min(this.sqlObject.getParameterCount(), parameterList.Length);
			for (int i = 0; i < count; i++)
			{
				if (object.ReferenceEquals(parameterList[i], name))
				{
					// Every position with the same name is bound: a name appearing at entries 1
					// and 4 calls setBFILE(2) and setBFILE(5).
					this.setBFILE(i + 1, bfile);
					found = 1;
				}
			}
			if (found == 0)
			{
				// If no entry matches, error 147 is reported with the name as given by the caller.
				DatabaseError.throwSqlException(147, str);
			}
		}

		[Throws(new string[]
        {
            "java.sql.SQLException"
        })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void setBytesForBlobCritical(int parameterIndex, byte[] value)
		{
			lock (this.connection)
			{
				lock (this)
				{
					// The temporary BLOB is created with session duration, filled starting at
					// offset 1, and added to the temporary LOBs to free before being bound by
					// setBLOBInternal under the same parameterIndex.
					oracle.sql.BLOB blob = oracle.sql.BLOB.createTemporary(this.connection, true, oracle.sql.BLOB.DURATION_SESSION);
					blob.putBytes(1L, value);
					this.addToTempLobsToFree(blob);
					this.setBLOBInternal(parameterIndex, blob);
				}
			}
		}
	}
}
