/*
 * Binds stream and object parameters of a prepared statement. The public setters lock the
 * statement and hand their arguments to internal methods. Those methods check the 1-based position
 * against numberOfBindPositions, call set_execute_batch(1) and bind a null for a null stream. They
 * then pick a strategy from the declared length and sqlKind: read the stream into a byte array or
 * string, copy it into a temporary BLOB, or defer it through parameterStream. setObjectInternal
 * routes custom-datum objects directly and derives a SQL type code for everything else with
 * sqlTypeForObject.
 */
using IKVM.Attributes;
using IKVM.Runtime;
using System;
using System.Runtime.CompilerServices;
using java.io;
using java.lang;
using java.math;
using java.sql;
using oracle.jdbc;
using oracle.jdbc.@internal;
using oracle.jdbc.driver;
using oracle.sql;
using _Boolean = java.lang.Boolean;
using _Byte = java.lang.Byte;
using _Double = java.lang.Double;
using _Float = java.lang.Float;
using _Integer = java.lang.Integer;
using _Long = java.lang.Long;
using _Short = java.lang.Short;

namespace oracle.jdbc.driver
{
	[Implements(new string[]
	{
		"oracle.jdbc.internal.OraclePreparedStatement",
		"oracle.jdbc.driver.ScrollRsetStatement"
	})]
	public abstract partial class OraclePreparedStatement : OracleStatement, Statement, PreparedStatement, Wrapper, AutoCloseable, oracle.jdbc.OracleStatement, oracle.jdbc.@internal.OracleStatement, ScrollRsetStatement, oracle.jdbc.OraclePreparedStatement, oracle.jdbc.@internal.OraclePreparedStatement
	{
		// Synchronized on the statement; forwards all three arguments unchanged to
		// setAsciiStreamInternal.
		[LineNumberTable(new byte[]
		{
			191,
			132,
			105
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public virtual void setAsciiStream(int i1, InputStream @is, int i2)
		{
			this.setAsciiStreamInternal(i1, @is, i2);
		}

		// Binds a binary stream of declared length c at 1-based position a. When userRsetType is
		// not 1, a length above maxRawBytesSql fails with error 169 before anything is read.
		// Otherwise, for a sqlKind other than 1 or 4, lengths above maxRawBytesSql go to
		// basicBindBinaryStream. For sqlKind 1 or 4 the limit is maxRawBytesPlsql, and a longer
		// stream is copied into a temporary BLOB. A length within the limit is read into a byte
		// array.
		[LineNumberTable(new byte[]
		{
			208,
			32,
			81,
			132,
			109,
			198,
			135,
			99,
			109,
			114,
			108,
			148,
			137,
			203,
			235,
			69,
			137,
			203,
			169
		}), Throws(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void setBinaryStreamInternal(int a, InputStream b, int c)
		{
			// Converts to a 0-based index; a = 0 gives num = -1, and any position outside
			// 1..numberOfBindPositions raises error 3.
			int num = a - 1;
			if (num < 0 || a > this.numberOfBindPositions)
			{
				DatabaseError.throwSqlException(3);
			}
			this.set_execute_batch(1);
			bool flag = b == null;
			if (flag)
			{
				this.setRAWInternal(a, null);
			}
			else
			{
				// Because of this check, the streaming and BLOB branches for lengths above
				// maxRawBytesSql are reachable only when userRsetType is 1.
				bool flag2 = this.userRsetType != 1 && c > this.maxRawBytesSql;
				if (flag2)
				{
					DatabaseError.throwSqlException(169);
				}
				else
				{
					sbyte sqlKind = this.sqlKind;
					bool flag3 = (int)sqlKind != 1 && (int)sqlKind != 4;
					if (flag3)
					{
						bool flag4 = c > this.maxRawBytesSql;
						if (flag4)
						{
							this.basicBindBinaryStream(a, b, c);
						}
						else
						{
							this.setBinaryStreamContentsForByteArrayInternal(a, b, c);
						}
					}
					else if (c > this.maxRawBytesPlsql)
					{
						this.setBinaryStreamContentsForBlobCritical(a, b, c);
					}
					else
					{
						this.setBinaryStreamContentsForByteArrayInternal(a, b, c);
					}
				}
			}
		}

		// Copies up to c bytes into a new temporary BLOB and binds it, holding the connection lock
		// and then the statement lock for the whole copy. Example: c = 10000 with a 4096-byte
		// buffer and full reads gives two 4096-byte writes in the first loop and 1808 bytes in the
		// second.
		[LineNumberTable(new byte[]
		{
			188,
			97,
			141,
			136,
			175,
			110,
			104,
			105,
			131,
			134,
			105,
			104,
			137,
			133,
			108,
			139,
			110,
			127,
			0,
			103,
			104,
			127,
			35,
			117
		}), Throws(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void setBinaryStreamContentsForBlobCritical(int a, InputStream b, int c)
		{
			lock (this.connection)
			{
				lock (this)
				{
					BLOB blob = BLOB.createTemporary(this.connection, true, 10);
					OracleBlobOutputStream oracleBlobOutputStream = (OracleBlobOutputStream)blob.setBinaryStream(1L);
					// The scratch buffer uses the BLOB's own buffer size, so each full-buffer
					// write matches that size.
					int bufferSize = blob.getBufferSize();
					byte[] array = new byte[bufferSize];
					int i = c;
					try
					{
						while (true)
						{
							// Full-buffer reads continue only while at least one buffer's worth is
							// still wanted, so they never overshoot c.
							bool flag = i < bufferSize;
							if (flag)
							{
								break;
							}
							// Only the bytes actually returned by read are written to the BLOB.
							int num = b.read(array);
							// On end of stream before c bytes, remaining is zeroed so the tail
							// loop is skipped and the BLOB keeps only what was read.
							if (num == -1)
							{
								i = 0;
								break;
							}
							oracleBlobOutputStream.write(array, 0, num);
							i -= num;
						}
						// Reads exactly the remainder, so the stream is not consumed past c bytes.
						while (i > 0)
						{
							int num2 = b.read(array, 0, i);
							if (num2 == -1)
							{
								break;
							}
							oracleBlobOutputStream.write(array, 0, num2);
							i -= num2;
						}
						// Flushes the buffered bytes into the BLOB before it is bound.
						oracleBlobOutputStream.flush();
					}
					catch (IOException ex)
					{
						// The temporary BLOB is queued for release even when copying fails; the
						// IOException is then rethrown as a SQLException.
						this.addToTempLobsToFree(blob);
						DatabaseError.throwSqlException(ex);
					}
					// On success the BLOB is also queued for release, then bound at the position.
					this.addToTempLobsToFree(blob);
					this.setBLOBInternal(a, blob);
				}
			}
		}

		// Makes a single read of up to c bytes and binds the result as bytes, counting end of
		// stream as zero bytes. If fewer bytes arrive, the array is trimmed; c = 100 with 60 bytes
		// read binds a 60-byte array.
		[LineNumberTable(new byte[]
		{
			208,
			32,
			124,
			103,
			194,
			138,
			100,
			244,
			69,
			226,
			61,
			129,
			166,
			132,
			136,
			139,
			131,
			104
		}), Throws(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void setBinaryStreamContentsForByteArrayInternal(int a, InputStream b, int c)
		{
			byte[] array = new byte[c];
			int num = 0;
			try
			{
				num = b.read(array, 0, c);
				bool flag = num == -1;
				if (flag)
				{
					num = 0;
				}
			}
			catch (IOException ex)
			{
				DatabaseError.throwSqlException(ex);
			}
			bool flag2 = num != c;
			if (flag2)
			{
				byte[] array2 = new byte[num];
				ByteCodeHelper.arraycopy_primitive_1(array, 0, array2, 0, num);
				array = array2;
			}
			this.setBytesInternal(a, array);
		}

		// Synchronized on the statement; forwards to setBinaryStreamInternal.
		[LineNumberTable(new byte[]
		{
			208,
			32,
			75,
			105
		}), Throws(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public virtual void setBinaryStream(int i1, InputStream @is, int i2)
		{
			this.setBinaryStreamInternal(i1, @is, i2);
		}

		// Binds a stream of UCS-2 bytes as a string, with the same index check as the binary
		// setter; a null stream binds a null string, and c is compared with maxVcsCharsSql.
		[LineNumberTable(new byte[]
		{
			208,
			32,
			227,
			132,
			109,
			230,
			69,
			135,
			99,
			109,
			114,
			111,
			255,
			1,
			69,
			103,
			194,
			138,
			100,
			244,
			69,
			226,
			61,
			130,
			167,
			138,
			182,
			211,
			142,
			104,
			191,
			28,
			223,
			10,
			169
		}), Throws(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void setUnicodeStreamInternal(int a, InputStream b, int c)
		{
			int num = a - 1;
			if (num < 0 || a > this.numberOfBindPositions)
			{
				DatabaseError.throwSqlException(3);
			}
			this.set_execute_batch(1);
			bool flag = b == null;
			if (flag)
			{
				this.setStringInternal(a, null);
			}
			else
			{
				bool flag2 = this.userRsetType != 1 && c > this.maxVcsCharsSql;
				if (flag2)
				{
					DatabaseError.throwSqlException(169);
				}
				else
				{
					// For a sqlKind other than 1 or 4 with a length over the limit, the stream is
					// not read here but stored for the long-stream binder.
					bool flag3 = this.sqlKind != 1 && this.sqlKind != 4 && c > this.maxVcsCharsSql;
					if (flag3)
					{
						this.currentRowBinders[num] = this.theLongStreamBinder;
						bool flag4 = this.parameterStream == null;
						// parameterStream is allocated on first use as numberOfBindRowsAllocated
						// rows by numberOfBindPositions columns, and it is indexed by currentRank
						// then position.
						if (flag4)
						{
							int[] array = new int[2];
							array[1] = this.numberOfBindPositions;
							array[0] = this.numberOfBindRowsAllocated;
							this.parameterStream = (InputStream[][])ByteCodeHelper.multianewarray(typeof(InputStream[][]).TypeHandle, array);
						}
						// Stores the stream as wrapped by the connection's conversion and zeroes
						// the position's recorded char length.
						this.parameterStream[this.currentRank][num] = this.connection.conversion.ConvertStream(b, 4, c);
						this.currentRowCharLens[num] = 0;
					}
					else
					{
						byte[] array2 = new byte[c];
						int num2 = 0;
						try
						{
							num2 = b.read(array2, 0, c);
							bool flag5 = num2 == -1;
							if (flag5)
							{
								num2 = 0;
							}
						}
						catch (IOException ex)
						{
							DatabaseError.throwSqlException(ex);
						}
						// Two bytes per char: 7 bytes read give a 3-char array, so a trailing odd
						// byte gets no slot.
						char[] array3 = new char[num2 >> 1];
						DBConversion conversion = this.connection.conversion;
						DBConversion.ucs2BytesToJavaChars(array2, num2, array3);
						this.setStringInternal(a, new string(array3));
					}
				}
			}
		}

		// Deprecated synchronized wrapper around setUnicodeStreamInternal.
		[LineNumberTable(new byte[]
		{
			208,
			32,
			221,
			105
		}), Throws(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Obsolete]
		public virtual void setUnicodeStream(int i1, InputStream @is, int i2)
		{
			this.setUnicodeStreamInternal(i1, @is, i2);
		}

		// ORAData is tested before CustomDatum, so an object implementing both binds as ORAData.
		// Anything else goes to the four-argument overload with the code from sqlTypeForObject and
		// 0 as the last argument.
		[LineNumberTable(new byte[]
		{
			208,
			36,
			223,
			136,
			143,
			136,
			207,
			136,
			138
		}), Throws(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void setObjectInternal(int a, object b)
		{
			bool flag = b is ORAData;
			if (flag)
			{
				this.setORADataInternal(a, (ORAData)b);
			}
			else
			{
				bool flag2 = b is CustomDatum;
				if (flag2)
				{
					this.setCustomDatumInternal(a, (CustomDatum)b);
				}
				else
				{
					int num = this.sqlTypeForObject(b);
					this.setObjectInternal(a, b, num, 0);
				}
			}
		}

		// Maps a value's runtime class to an integer SQL type code by testing classes in order.
		// Null yields 0, and an unmatched class falls through to 1111. Plain Java types are tested
		// only for non-Datum objects, and driver Datum subclasses only for Datum objects.
		[LineNumberTable(new byte[]
		{
			208,
			38,
			11,
			131,
			162,
			139,
			168,
			146,
			104,
			130,
			104,
			131,
			104,
			130,
			104,
			131,
			104,
			130,
			104,
			130,
			104,
			195,
			104,
			130,
			104,
			131,
			104,
			131,
			104,
			131,
			104,
			131,
			104,
			134,
			107,
			198,
			104,
			131,
			104,
			131,
			104,
			134,
			104,
			134,
			104,
			131,
			104,
			131,
			104,
			130,
			104,
			131,
			104,
			131,
			104,
			131,
			104,
			131,
			104,
			134,
			104,
			130,
			104,
			131,
			104,
			134,
			104,
			134,
			104,
			134,
			104,
			131,
			104,
			163
		})]
		internal virtual int sqlTypeForObject(object a)
		{
			if (a == null)
			{
				return 0;
			}
			Datum datum = a as Datum;
			if (datum == null)
			{
				if (a is string)
				{
					return this.fixedString ? 999 : 12;
				}
				if (a is BigDecimal)
				{
					return 2;
				}
				if (a is _Boolean)
				{
					return -7;
				}
				if (a is _Integer)
				{
					return 4;
				}
				if (a is _Long)
				{
					return -5;
				}
				if (a is _Float)
				{
					return 6;
				}
				if (a is _Double)
				{
					return 8;
				}
				if (a is byte[])
				{
					return -3;
				}
				if (a is _Short)
				{
					return 5;
				}
				if (a is _Byte)
				{
					return -6;
				}
				if (a is java.sql.Date)
				{
					return 91;
				}
				if (a is Time)
				{
					return 92;
				}
				if (a is Timestamp)
				{
					return 93;
				}
				if (a is SQLData)
				{
					return 2002;
				}
				// SQLData and ObjectData share the code a STRUCT datum gets, 2002.
				if (a is ObjectData)
				{
					return 2002;
				}
			}
			else
			{
				if (datum is BINARY_FLOAT)
				{
					return 100;
				}
				if (datum is BINARY_DOUBLE)
				{
					return 101;
				}
				if (datum is BLOB)
				{
					return 2004;
				}
				if (datum is CLOB)
				{
					return 2005;
				}
				if (datum is BFILE)
				{
					return -13;
				}
				if (datum is ROWID)
				{
					return -8;
				}
				if (datum is NUMBER)
				{
					return 2;
				}
				// java.sql.Date and DATE share 91, just as Timestamp and TIMESTAMP share 93 and
				// BigDecimal and NUMBER share 2.
				if (datum is DATE)
				{
					return 91;
				}
				if (datum is TIMESTAMP)
				{
					return 93;
				}
				if (datum is TIMESTAMPTZ)
				{
					return -101;
				}
				if (datum is TIMESTAMPLTZ)
				{
					return -102;
				}
				if (datum is REF)
				{
					return 2006;
				}
				if (datum is CHAR)
				{
					return 1;
				}
				if (datum is RAW)
				{
					return -2;
				}
				if (datum is ARRAY)
				{
					return 2003;
				}
				if (datum is STRUCT)
				{
					return 2002;
				}
				if (datum is OPAQUE)
				{
					return 2007;
				}
				if (datum is INTERVALYM)
				{
					return -103;
				}
				if (datum is INTERVALDS)
				{
					return -104;
				}
			}
			return 1111;
		}

		// Row count used when parameterStream is allocated.
		internal int numberOfBindRowsAllocated;

		// Binder placed into currentRowBinders for unicode streams that are deferred rather than
		// read.
		internal Binder theLongStreamBinder;

		// Per-position binder for the current row, indexed from 0.
		internal Binder[] currentRowBinders;

		// Per-position char length for the current row; a deferred unicode stream records 0.
		internal int[] currentRowCharLens;

		internal const int BIND_METADATA_PER_POSITION_SIZE = 10;

		// Length limit for reading a binary stream into bytes outside sqlKind 1 and 4; beyond it
		// the statement may reject or stream the value.
		internal int maxRawBytesSql;

		// Length limit for binary streams with sqlKind 1 or 4; longer streams go into a temporary
		// BLOB.
		internal int maxRawBytesPlsql;

		// Length limit for unicode streams, compared with the declared byte count.
		internal int maxVcsCharsSql;
		// Long-length and no-length stream overloads stay abstract here and are hidden from
		// reflection.
		[HideFromReflection]
		public abstract void setAsciiStream(int p0, InputStream p1, long p2);
		[HideFromReflection]
		public abstract void setBinaryStream(int p0, InputStream p1, long p2);
		[HideFromReflection]
		public abstract void setAsciiStream(int p0, InputStream p1);
		[HideFromReflection]
		public abstract void setBinaryStream(int p0, InputStream p1);
	}
}
