/*
 * Represents a database binary large object as a connection-bound locator, and forwards its
 * content operations (reading, writing, searching, trimming, opening, closing and temporary-lob
 * handling) to a BlobDBAccess taken from that connection. Most instance methods go through
 * getDBAccess, which creates the accessor lazily, refuses to create one for an empty locator, and
 * checks on every call that the physical connection is still open. Stream methods size their
 * buffers with getBufferSize, which relies on the chunk size that getChunkSize caches. Static
 * helpers create temporary or empty instances and accept null where noted.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization;
using IKVM.Attributes;
using IKVM.Runtime;

#pragma warning disable 1212
namespace oracle.sql
{
	
	/// <summary>
	/// Each instance keeps its locator in the base datum's bytes and caches two per-instance
	/// values, the accessor and the chunk size, which later calls reuse.
	/// </summary>
	[Implements(new string[]{"java.sql.Blob"})]
	[Serializable]
	public class BLOB : DatumWithConnection, java.sql.Blob
	{
		[HideFromJava]
		void java.sql.Blob.free()
		{
			throw new java.lang.AbstractMethodError("oracle.sql.BLOB.free()V");
		}
		
		[HideFromJava]
		java.io.InputStream java.sql.Blob.getBinaryStream(long pos, long length)
		{
			throw new java.lang.AbstractMethodError("oracle.sql.BLOB.getBinaryStream(JJ)Ljava.io.InputStream;");
		}
		
		[ModifiersAttribute(IKVM.Attributes.Modifiers.Private | IKVM.Attributes.Modifiers.Static | IKVM.Attributes.Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = (string) null;
		
		// Upper bound for stream buffers; getBufferSize never returns more than this.
		public const int MAX_CHUNK_SIZE = 32768;
		
		// Together with DURATION_CALL, the only durations createTemporary accepts after mapping.
		public const int DURATION_SESSION = 10;
		
		public const int DURATION_CALL = 12;
		
		// createTemporary maps this value to DURATION_SESSION and OLD_WRONG_DURATION_CALL to
		// DURATION_CALL before validating.
		internal const int OLD_WRONG_DURATION_SESSION = 1;
		
		internal const int OLD_WRONG_DURATION_CALL = 2;
		
		public const int MODE_READONLY = 0;
		
		public const int MODE_READWRITE = 1;
		
		// Set eagerly by the connection constructor, and filled lazily by getDBAccess for
		// instances built with the protected constructor.
		internal BlobDBAccess dbaccess;
		
		// A value of zero or less means the chunk size has not been fetched yet.
		internal int dbChunkSize;
		
		public const bool TRACE = false;
		
		public const bool PRIVATE_TRACE = false;
		
		public const string BUILD_DATE = "Sat_Feb__2_11:39:32_PST_2008";
		
		[LineNumberTable(new byte[]{ 159, 0, 131, 130, 100, 131, 100, 131, 237, 70, 167, 172})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]{"java.sql.SQLException"})]
		public static BLOB createTemporary(java.sql.Connection c, bool b, int i)
		{
			// The flag is held as 0 or 1 here and turned back into a bool for the accessor call.
			int j = b?1:0;
			// Example: i = 1 becomes k = 10, i = 12 stays 12, and i = 5 stays 5 and fails the
			// check below.
			int k = i;
			if (i == 1)
				k = 10;
			if (i == 2)
				k = 12;
			// A null connection or a duration outside the two accepted values raises error 68
			// before any cast is attempted.
			if (c == null || !(k == 10 || k == 12))
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(68);
			}
			// The connection must be an oracle.jdbc.OracleConnection, otherwise the cast throws
			// InvalidCastException; the temporary lob is created on the physical connection.
			oracle.jdbc.@internal.OracleConnection connection = ((oracle.jdbc.OracleConnection) c).physicalConnectionWithin();
			return BLOB.getDBAccess((java.sql.Connection) connection).createTemporaryBlob(connection, j != 0, k);
		}
		
		[LineNumberTable(new byte[]{ 80, 201, 102, 135, 113, 103})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]{"java.sql.SQLException"})]
		public BLOB(oracle.jdbc.OracleConnection oc, byte[] barr):base(barr)
		{
			DatumWithConnection.assertNotNull((java.sql.Connection) oc);
			this.setPhysicalConnectionOf(oc);
			this.dbaccess = this.getPhysicalConnection().createBlobDBAccess();
			// Marks the chunk size as unfetched so the first getChunkSize call asks the accessor.
			this.dbChunkSize = - 1;
		}
		
		[LineNumberTable(889)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]{"java.sql.SQLException"})]
		public override java.io.InputStream asciiStreamValue()
		{
			BlobDBAccess access = this.getDBAccess();
			BLOB blob = this;
			this.getInternalConnection();
			return access.newConversionInputStream(blob, 2);
		}
		
		[LineNumberTable(873)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]{"java.sql.SQLException"})]
		public override java.io.Reader characterStreamValue()
		{
			BlobDBAccess access = this.getDBAccess();
			BLOB blob = this;
			this.getInternalConnection();
			return access.newConversionReader(blob, 8);
		}
		
		[LineNumberTable(new byte[]{ 161, 40, 103, 130, 140, 200, 242, 69})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]{"java.sql.SQLException"})]
		public virtual int getBufferSize()
		{
			int chunkSize = this.getChunkSize();
			int bufferSize;
			// A chunk size of zero or less, or one at least as large as the bound, falls back to
			// the fixed 32768-byte buffer.
			if (chunkSize >= MAX_CHUNK_SIZE || chunkSize <= 0)
			{
				bufferSize = MAX_CHUNK_SIZE;
			}
			else
			{
				// Integer division rounds down to whole chunks: a chunk of 8132 gives 32768 / 8132
				// = 4, so the buffer is 4 * 8132 = 32528 bytes.
				bufferSize = MAX_CHUNK_SIZE / chunkSize * chunkSize;
			}
			return bufferSize;
		}
		
		[LineNumberTable(229)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]{"java.sql.SQLException"})]
		public virtual java.io.InputStream getBinaryStream()
		{
			// Reads from offset 0L using a buffer that is a whole number of chunks.
			return this.getDBAccess().newInputStream(this, this.getBufferSize(), 0L);
		}
		
		[LineNumberTable(659)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]{"java.sql.SQLException"})]
		public virtual bool isTemporary()
		{
			return this.getDBAccess().isTemporary(this);
		}
		
		[LineNumberTable(977)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]{"java.sql.SQLException"})]
		public override java.sql.Connection getJavaSqlConnection()
		{
			return base.getJavaSqlConnection();
		}
		
		[LineNumberTable(288)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]{"java.sql.SQLException"})]
		public virtual int getBytes(long start, int count, byte[] barr)
		{
			// Fills barr starting at start and returns the count the accessor reports.
			return this.getDBAccess().getBytes(this, start, count, barr);
		}
		
		[LineNumberTable(155)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]{"java.sql.SQLException"})]
		public virtual long length()
		{
			return this.getDBAccess().length(this);
		}

		[Obsolete]
		[LineNumberTable(308)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]{"java.sql.SQLException"})]
		public virtual int putBytes(long l, byte[] barr)
		{
			// Kept only as an alias that writes the whole array through setBytes.
			return this.setBytes(l, barr);
		}

		[LineNumberTable(new byte[] { 162, 17, 108 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual void freeTemporary()
		{
			this.getDBAccess().freeTemporary(this);
		}

		[LineNumberTable(781)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual java.io.OutputStream setBinaryStream(long l)
		{
			return this.getDBAccess().newOutputStream(this, this.getBufferSize(), l);
		}

		[LineNumberTable(360)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual byte[] getLocator()
		{
			return this.getBytes();
		}

		[LineNumberTable(new byte[] { 161, 2, 103 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setLocator(byte[] barr)
		{
			this.setBytes(barr);
		}

		[LineNumberTable(new byte[] { 65, 200 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public BLOB(oracle.jdbc.OracleConnection oc)
			: 
			this(oc, (byte[])null)
		{
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[] { 163, 59, 136, 232, 69, 167, 177, 109, 198 })]
		public virtual BlobDBAccess getDBAccess()
		{
			// Lazy path, used by instances whose accessor was not set at construction.
			if (this.dbaccess == null)
			{
				// The empty check comes first so that an empty locator, such as the one
				// getEmptyBLOB builds, never gets an accessor.
				if (this.isEmptyLob())
				{
					oracle.jdbc.driver.DatabaseError.throwSqlException(98);
				}
				this.dbaccess = this.getInternalConnection().createBlobDBAccess();
			}
			// Checked on every call, even when the accessor is cached, so operations after the
			// connection closes fail here.
			if (((java.sql.Connection) this.getPhysicalConnection()).isClosed())
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(8);
			}
			return this.dbaccess;
		}
		
		[LineNumberTable(725)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]{"java.sql.SQLException"})]
		public virtual int setBytes(long l, byte[] barr)
		{
			// A null array is passed with length 0 rather than being dereferenced.
			return this.getDBAccess().putBytes(this, l, barr, 0, barr == null?0:barr.Length);
		}

		[LineNumberTable(757)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]{"java.sql.SQLException"})]
		public virtual int setBytes(long l, byte[] barr, int offset, int len)
		{
			return this.getDBAccess().putBytes(this, l, barr, offset, len);
		}

		[LineNumberTable(new byte[] { 161, 17, 137, 242, 69 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual int getChunkSize()
		{
			// Fetched once and cached; a zero or negative answer is not kept, so the next call
			// asks again.
			if (this.dbChunkSize <= 0)
			{
				this.dbChunkSize = this.getDBAccess().getChunkSize(this);
			}
			return this.dbChunkSize;
		}

        [LineNumberTable(new byte[] { 161, 101, 136, 101, 133, 134, 199 })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        [ThrowsAttribute(new string[] { "java.sql.SQLException" })]
        public static BLOB getEmptyBLOB()
		{
			// The 86-byte array has byte 5 set to 24, whose 16 bit is the one isEmptyLob tests, so
			// the result reports itself as empty.
			byte[] array = new byte[86];
			array[1] = 84;
			array[5] = 24;
			// The protected constructor sets no connection or accessor, so content calls on this
			// instance reach getDBAccess's empty check.
			BLOB lob = new BLOB();
			lob.setShareBytes(array);
			return lob;
		}
		
		[LineNumberTable(104)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		protected internal BLOB()
		{
		}
		
		[LineNumberTable(new byte[]{ 162, 175, 229, 69, 167, 109})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]{"java.sql.SQLException"})]
		public virtual void truncate(long l)
		{
			// A negative length is rejected before the accessor is reached.
			if (l < 0L)
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(68);
			}
			this.getDBAccess().trim(this, l);
		}
		
		[LineNumberTable(972)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]{"java.sql.SQLException"})]
		public static BlobDBAccess getDBAccess(java.sql.Connection c)
		{
			// Creates a new accessor on every call; nothing is cached here.
			return ((oracle.jdbc.OracleConnection) c).physicalConnectionWithin().createBlobDBAccess();
		}
		
		[LineNumberTable(new byte[]{ 161, 128, 210})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]{"java.sql.SQLException"})]
		public virtual bool isEmptyLob()
		{
			// Tests bit 16 of byte 5 of the locator bytes.
			int emptyFlag = ((sbyte) this.shareBytes()[5] & 16) == 0?0:1;
			return emptyFlag != 0;
		}
		
		[LineNumberTable(new byte[]{ 124, 233, 69, 204, 130, 99, 169, 99, 135, 139, 133, 133, 228, 71, 136, 235, 71})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]{"java.sql.SQLException"})]
		public virtual byte[] getBytes(long l, int i)
		{
			// Positions start at 1: a start below 1 or a negative count is rejected.
			if (i < 0 || l < 1L)
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(68, (object) "getBytes()");
			}
			byte[] result = null;
			// A zero count returns an empty array without contacting the database.
			if (i != 0)
			{
				byte[] buffer = new byte[i];
				long read = this.getBytes(l, i, buffer);
				// When nothing is read, result stays null and null is returned.
				if (read > 0L)
				{
					// A short read is trimmed: asking for 100 bytes and reading 40 returns a new
					// 40-byte copy.
					if (read != (long)i)
					{
						byte[] trimmed = new byte[unchecked((int) (read))];
						ByteCodeHelper.arraycopy_primitive_1((System.Array) buffer, 0, (System.Array) trimmed, 0, unchecked((int) (read)));
						result = trimmed;
					}
					else
					{
						result = buffer;
					}
				}
			}
			else
			{
				result = new byte[0];
			}
			return result;
		}

		[LineNumberTable(248)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]{"java.sql.SQLException"})]
		public virtual long position(byte[] barr, long l)
		{
			return this.getDBAccess().position(this, barr, l);
		}

		[LineNumberTable(267)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]{"java.sql.SQLException"})]
		public virtual long position(java.sql.Blob b, long l)
		{
			// b must be a BLOB; other java.sql.Blob implementations fail the cast.
			return this.getDBAccess().position(this, (BLOB) b, l);
		}

		[Obsolete]
		[LineNumberTable(331)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]{"java.sql.SQLException"})]
		public virtual int putBytes(long l, byte[] barr, int i)
		{
			// Writes the first i bytes of barr at position l.
			return this.setBytes(l, barr, 0, i);
		}

		[Obsolete]
		[LineNumberTable(348)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]{"java.sql.SQLException"})]
		public virtual java.io.OutputStream getBinaryOutputStream()
		{
			// Opens the output stream at offset 0L.
			return this.setBinaryStream(0L);
		}

		[Obsolete]
		[LineNumberTable(439)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]{"java.sql.SQLException"})]
		public static BLOB empty_lob()
		{
			return BLOB.getEmptyBLOB();
		}

		[Obsolete]
		[LineNumberTable(520)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]{"java.sql.SQLException"})]
		public virtual java.io.OutputStream getBinaryOutputStream(long l)
		{
			return this.setBinaryStream(l);
		}

		protected BLOB(SerializationInfo info, StreamingContext context)
			: base(info, context)
		{
		}

		[LineNumberTable(new byte[] { 162, 229, 135 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override bool isConvertibleTo(java.lang.Class c)
		{
			string text = c.getName();
			// Only an exact name match counts; no subclass or interface check is made.
			return java.lang.String.instancehelper_compareTo(text, "java.io.InputStream") == 0 || java.lang.String.instancehelper_compareTo(text, "java.io.Reader") == 0;
		}

		[LineNumberTable(905)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public override java.io.InputStream binaryStreamValue()
		{
			return this.getBinaryStream();
		}

		[LineNumberTable(535)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual java.io.InputStream getBinaryStream(long l)
		{
			return this.getDBAccess().newInputStream(this, this.getBufferSize(), l);
		}

		[Obsolete]
		[LineNumberTable(new byte[] { 161, 182, 103 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual void trim(long l)
		{
			this.truncate(l);
		}

		[LineNumberTable(new byte[] { 162, 46, 109 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual void open(int i)
		{
			this.getDBAccess().open(this, i);
		}

		[LineNumberTable(new byte[] { 162, 58, 108 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual void close()
		{
			this.getDBAccess().close(this);
		}

		[LineNumberTable(697)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual bool isOpen()
		{
			return this.getDBAccess().isOpen(this);
		}

		[LineNumberTable(new byte[] { 161, 235, 99, 129, 102 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public static void freeTemporary(BLOB blob)
		{
			// A null argument is ignored instead of raising.
			if (blob == null)
			{
				return;
			}
			blob.freeTemporary();
		}

		[LineNumberTable(new byte[] { 161, 255, 99, 130 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public static bool isTemporary(BLOB blob)
		{
			// A null argument reports false without touching the database.
			if (blob == null)
			{
				return false;
			}
			return blob.isTemporary();
		}

		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public override object toJdbc()
		{
			// The object is already its JDBC form, so it returns itself.
			return this;
		}

		[LineNumberTable(928)]
		public override object makeJdbcArray(int i)
		{
			// The new array's elements are all null.
			return new BLOB[i];
		}
	}
}
