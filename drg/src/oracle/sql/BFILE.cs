/*
 * Represents a server-side binary file through the locator bytes kept by the Datum base class, and
 * passes all file work to a BfileDBAccess object. The file work covers reading bytes and streams,
 * length, searching, name and directory alias, and opening and closing. Each such method calls
 * getDBAccess, which creates the access object from the internal connection if it is missing and
 * raises a SQLException when the physical connection is closed. Each call then hands this BFILE to
 * the access object. Streams are requested in chunks of MAX_CHUNK_SIZE bytes.
 */
namespace oracle.sql
{
	#region Imports
	
	using System;
	using System.Runtime.CompilerServices;
	using IKVM.Attributes;
	using IKVM.Runtime;
	using java.io;
	using java.sql;
	using oracle.jdbc.driver;
	using OracleConnection = oracle.jdbc.OracleConnection;
	#endregion
	
	[Serializable()]
	public class BFILE:DatumWithConnection
	{
		private static System.String _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		
		/// <summary>
		/// Chunk size, in bytes, that both getBinaryStream overloads pass to the access object when
		/// they create an input stream.
		/// </summary>
		public const int MAX_CHUNK_SIZE = 32512;
		
        /// <summary>
        /// The only mode open(int) accepts; open() also passes 0.
        /// </summary>
        public const int MODE_READONLY = 0;
		
        /// <summary>
        /// open(int) rejects this value before it reaches the access object, because only 0 passes
        /// its check.
        /// </summary>
        public const int MODE_READWRITE = 1;
		
		/// <summary>
		/// Created by the connection constructor, or lazily by getDBAccess when null, as after the
		/// no-argument or serialization constructors.
		/// </summary>
		internal BfileDBAccess dbaccess;
		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		public const System.String BUILD_DATE = "Sat_Feb__2_11:39:31_PST_2008";
		
		[LineNumberTable(new byte[]
		{ 38, 233, 69, 135, 209 }
		)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new System.String[]{"java.sql.SQLException"})]
		public BFILE(OracleConnection oc, byte[] barr):base((byte[]) barr)
		{
			// The connection is attached first, and the access object is then taken from this
			// datum's internal connection.
			setPhysicalConnectionOf(oc);
			dbaccess = getInternalConnection().createBfileDBAccess();
		}
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new System.String[]{"java.sql.SQLException"})]
        [LineNumberTable(537)]
		public override InputStream asciiStreamValue()
		{
			// Goes through getDBAccess so a closed connection is rejected; the file bytes are not
			// read here but by the returned conversion stream.
			BfileDBAccess access = getDBAccess();
			getInternalConnection();
			return access.newConversionInputStream(this, 2);
		}
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new System.String[]{"java.sql.SQLException"})]
        [LineNumberTable(522)]
		public override java.io.Reader characterStreamValue()
		{
			// Same path as asciiStreamValue, but the access object returns a Reader of a different
			// conversion kind.
			BfileDBAccess access = getDBAccess();
            getInternalConnection();
	        return access.newConversionReader(this, 8);
		}
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{ 160, 93, 212 }
		)]
		[Throws(new System.String[]{"java.sql.SQLException"})]
		public virtual InputStream getBinaryStream()
		{
			// Passes 0L as the stream's position argument; the getBinaryStream(long) overload
			// passes its caller's value there instead.
			InputStream is_Renamed = getDBAccess().newInputStream(this, MAX_CHUNK_SIZE, 0L);
			return is_Renamed;
		}
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new System.String[]{"java.sql.SQLException"})]
        [LineNumberTable(601)]
		public override Connection getJavaSqlConnection()
		{
			return base.getJavaSqlConnection();
		}
		
		[LineNumberTable(new byte[]
		{ 160, 76, 208 }
		)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new System.String[]{"java.sql.SQLException"})]
		public virtual int getBytes(long l, int i, byte[] barr)
		{
			// Returns the count reported by the access object, which getBytes(long, int) uses to
			// trim its buffer.
			int i2 = getDBAccess().getBytes(this, l, i, barr);
			return i2;
		}
		
		[MethodImpl(MethodImplOptions.NoInlining)]
        [LineNumberTable(111)]
		[Throws(new System.String[]{"java.sql.SQLException"})]
		public virtual long length()
		{
			return getDBAccess().length(this);
		}
		
		[LineNumberTable(372)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual byte[] getLocator()
		{
			// The locator is the datum's raw byte array held by the base class.
			return getBytes();
		}
		
		[LineNumberTable(new byte[]
		{ 161, 14, 103 }
		)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void  setLocator(byte[] barr)
		{
			// Replaces the datum bytes, so later access-object calls work on the new locator.
			setBytes(barr);
		}
		
		[LineNumberTable(new byte[]
		{ 161, 220, 104, 145, 109, 134 }
		)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new System.String[]{"java.sql.SQLException"})]
		public virtual BfileDBAccess getDBAccess()
		{
			// Creation happens before the closed check, so on a closed connection the field is
			// still filled before the error is raised.
			if (dbaccess == null)
				dbaccess = getInternalConnection().createBfileDBAccess();
			
			// Checked on every call, so no operation reaches the access object after the
			// connection has closed.
			if (((Connection) getPhysicalConnection()).isClosed())
				DatabaseError.throwSqlException(8);
			
			return dbaccess;
		}
		
		/// <summary>
		/// Leaves dbaccess null and attaches no connection; getDBAccess fills dbaccess on first
		/// use.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(64)]
		protected internal BFILE()
		{
        }
		
		/// <summary>
		/// Creates a BFILE with null locator bytes via the main constructor.
		/// </summary>
		[LineNumberTable(new byte[]
		{ 25, 200 }
		)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new System.String[]{"java.sql.SQLException"})]
		public BFILE(OracleConnection oc):this(oc, null)
		{
		}
		
		[LineNumberTable(new byte[]
		{ 77, 233, 69, 200, 130, 131, 201, 99, 135, 139, 
			133, 133, 228, 71, 136, 237, 69, 231, 70 }
		)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new System.String[]{"java.sql.SQLException"})]
		public virtual byte[] getBytes(long l, int i)
		{
			// Positions start at 1 and a negative length is rejected, so l = 0 or i = -1 raises an
			// error before any read.
			if (l < 1L || i < 0)
				DatabaseError.throwSqlException(68, (object) null);
			
			byte[] arr;
			// A zero-length request returns an empty array without contacting the database.
			if (i == 0)
			{
				arr = new byte[0];
			}
			else
			{
				byte[] barr = new byte[i];
				long l1 = getBytes(l, i, barr);
				// A count of zero or less gives an empty array.
				if (l1 > 0L)
				{
					// Example: i = 10 and 4 bytes read gives a new 4-byte array holding the first
					// 4 buffer bytes; 10 bytes read returns the buffer itself.
					if (l1 == i)
					{
						arr = barr;
					}
					else
					{
						arr = new byte[(int) l1];
						ByteCodeHelper.arraycopy_primitive_1(barr, 0, arr, 0, (int) l1);
					}
				}
				else
				{
					arr = new byte[0];
				}
			}
			return arr;
		}
		
		[LineNumberTable(new byte[]
		{ 160, 114, 207 }
		)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new System.String[]{"java.sql.SQLException"})]
		public virtual long position(byte[] barr, long l)
		{
			// Delegates the search to the access object and returns its result unchanged; the
			// BFILE overload below does the same with another file as the pattern.
			long l2 = getDBAccess().position(this, barr, l);
			return l2;
		}
		
		[LineNumberTable(new byte[]
		{ 160, 135, 207 }
		)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new System.String[]{"java.sql.SQLException"})]
		public virtual long position(BFILE bfile, long l)
		{
			long l2 = getDBAccess().position(this, bfile, l);
			return l2;
		}
		
		[LineNumberTable(new byte[]
		{ 160, 154, 205 }
		)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new System.String[]{"java.sql.SQLException"})]
		public virtual System.String getName()
		{
			System.String s = getDBAccess().getName(this);
			return s;
		}
		
		[LineNumberTable(new byte[]
		{ 160, 173, 205 }
		)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new System.String[]{"java.sql.SQLException"})]
		public virtual System.String getDirAlias()
		{
			System.String s = getDBAccess().getDirAlias(this);
			return s;
		}
		
		[LineNumberTable(new byte[]
		{ 160, 191, 108 }
		)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new System.String[]{"java.sql.SQLException"})]
		public virtual void  openFile()
		{
			getDBAccess().openFile(this);
		}
		
		[LineNumberTable(new byte[]
		{ 160, 207, 205 }
		)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new System.String[]{"java.sql.SQLException"})]
		public virtual bool isFileOpen()
		{
			bool flag = getDBAccess().isFileOpen(this);
			return flag;
		}
		
		[LineNumberTable(new byte[]
		{ 160, 228, 205 }
		)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new System.String[]{"java.sql.SQLException"})]
		public virtual bool fileExists()
		{
			bool flag = getDBAccess().fileExists(this);
			return flag;
		}
		
		[LineNumberTable(new byte[]
		{ 160, 246, 108 }
		)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new System.String[]{"java.sql.SQLException"})]
		public virtual void  closeFile()
		{
			getDBAccess().closeFile(this);
		}
		
		[MethodImpl(MethodImplOptions.NoInlining)]
        [LineNumberTable(399)]
		[Throws(new System.String[]{"java.sql.SQLException"})]
		public virtual InputStream getBinaryStream(long l)
		{
			return getDBAccess().newInputStream(this, MAX_CHUNK_SIZE, l);
		}
		
		[LineNumberTable(new byte[]
		{ 161, 42, 109 }
		)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new System.String[]{"java.sql.SQLException"})]
		public virtual void  open()
		{
			// Opens in mode 0, the MODE_READONLY value.
			getDBAccess().open(this, 0);
		}
		
		[LineNumberTable(new byte[]
		{ 161, 56, 227, 69, 167, 109 }
		)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new System.String[]{"java.sql.SQLException"})]
		public virtual void  open(int i)
		{
			// Any mode other than 0, including MODE_READWRITE, raises an error, so the access
			// object only ever sees mode 0.
			if (i != 0)
				DatabaseError.throwSqlException(102);
			
			getDBAccess().open(this, i);
		}
		
		[LineNumberTable(new byte[]
		{ 161, 76, 108 }
		)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new System.String[]{"java.sql.SQLException"})]
		public virtual void  close()
		{
			getDBAccess().close(this);
		}
		
		[MethodImpl(MethodImplOptions.NoInlining)]
        [LineNumberTable(459)]
		[Throws(new System.String[]{"java.sql.SQLException"})]
		public virtual bool isOpen()
		{
			return getDBAccess().isOpen(this);
		}
		
		[Throws(new System.String[]{"java.sql.SQLException"})]
		public override System.Object toJdbc()
		{
			return this;
		}
		
		[LineNumberTable(new byte[]
		{ 161, 130, 135, 255, 0, 69 }
		)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override bool isConvertibleTo(java.lang.Class c)
		{
			System.String s = c.getName();
			// Exact, case-sensitive class-name match, so only InputStream and Reader themselves
			// qualify, not their subclasses.
			return System.String.CompareOrdinal(s, "java.io.InputStream") == 0 || System.String.CompareOrdinal(s, "java.io.Reader") == 0;
		}
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(553)]
		[Throws(new System.String[]{"java.sql.SQLException"})]
		public override InputStream binaryStreamValue()
		{
			// Same stream as getBinaryStream(), starting at position 0.
			return getBinaryStream();
		}

		[LineNumberTable(577)]
		public override System.Object makeJdbcArray(int i)
		{
			// Returns an array of i null slots, which the caller fills.
			BFILE[] bfilearr = new BFILE[i];
			return bfilearr;
		}

        /// <summary>
        /// Restores only what the base class stores; dbaccess stays null until getDBAccess
        /// recreates it.
        /// </summary>
        [HideFromJava]
        protected BFILE(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context)
            : base(info, context)
        {
        }
	}
}
