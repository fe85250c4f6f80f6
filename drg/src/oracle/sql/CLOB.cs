/*
 * Represents a character large object by its locator bytes and passes each read, write, search,
 * length, trim, open/close and temporary-lob request on to a ClobDBAccess object obtained from the
 * connection. Every instance method that reaches the database goes through getDBAccess, which
 * creates that access object lazily, refuses an empty lob that has none and checks on each call
 * that the physical connection is still open. Stream, reader and writer factories size their
 * buffers with getBufferSize, which fits the chunk size cached in dbChunkSize into 32 KB. The
 * national-character flag lives in csform and comes either from the locator bytes or from the
 * caller when a temporary lob is created.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
namespace oracle.sql {
	[System.Serializable]
	[ImplementsAttribute(new string[] {
		"java.sql.Clob"
	})]
	public class CLOB : DatumWithConnection, java.sql.Clob {
		// Upper bound, 32768 characters, for the buffer size handed to every stream and writer;
		// getBufferSize rounds the chunk size down to a multiple that fits in it.
		public const int MAX_CHUNK_SIZE = 32 * 1024;
		// createTemporary accepts only this value and DURATION_CALL, after it maps the older
		// values 1 and 2 onto them.
		public const int DURATION_SESSION = 10;
		public const int DURATION_CALL = 12;
		internal const int OLD_WRONG_DURATION_SESSION = 1;
		internal const int OLD_WRONG_DURATION_CALL = 2;
		public const int MODE_READONLY = 0;
		public const int MODE_READWRITE = 1;
		// Set by the connection-taking constructor and created on demand by getDBAccess when
		// missing, for example after getEmptyCLOB or deserialization.
		internal ClobDBAccess dbaccess;
		// Starts at -1 so the first getChunkSize call asks the database; any value of zero or less
		// is fetched again on the next call.
		private int dbChunkSize;
		[ModifiersAttribute(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		// A value of 2 makes isNCLOB true; the locator constructor stores 1 or 2, createTemporary
		// stores its argument, and the parameterless constructor leaves 0.
		private short csform;
		public const bool TRACE = 0 != 0;
		public const bool PRIVATE_TRACE = 0 != 0;
		public const string BUILD_DATE = "Sat_Feb__2_11:39:32_PST_2008";
		// Builds from a locator as the two-argument constructor does, then overrides the form it
		// read from the locator with the caller's value.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] {
			159, 100, 67, 202, 103
		}), Throws(new string[] {
			"java.sql.SQLException"
		})]
		public CLOB(oracle.jdbc.OracleConnection oc, byte[] barr, short s) : this(oc, barr) {
			this.csform = s;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(295)]
		public virtual java.io.InputStream getAsciiStream() {
			return this.getDBAccess().newInputStream(this, this.getBufferSize(), (long)(0));
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(278), Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual java.io.Reader getCharacterStream() {
			return this.getDBAccess().newReader(this, this.getBufferSize(), (long)(0));
		}
		// Returns 32768 when the chunk size is zero or less, or at least 32768; otherwise returns
		// the largest multiple of the chunk size that fits, e.g. chunk 8132 gives 32768 / 8132 = 4
		// and 4 * 8132 = 32528, so buffers stay aligned to whole chunks.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(new byte[] {
			161, 164, 103, 130, 140, 200, 242, 69
		})]
		public virtual int getBufferSize() {
			var chunkSize = this.getChunkSize();
			return (chunkSize >= MAX_CHUNK_SIZE || chunkSize <= 0) ? MAX_CHUNK_SIZE : (MAX_CHUNK_SIZE / (chunkSize)) * (chunkSize);
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(831)]
		public virtual bool isTemporary() {
			return this.getDBAccess().isTemporary(this);
		}
		// Takes the form from bits 6 and 7 of the locator byte at index 5: exactly 01 gives 2 and
		// any other pattern gives 1; with a null locator csform is left untouched.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(new byte[] {
			91, 169, 131, 109, 137, 231, 69, 102, 135, 145, 
			199
		})]
		public CLOB(oracle.jdbc.OracleConnection oc, byte[] barr) : base(barr) {
			if(barr != null) {
				if(((sbyte)(barr[5]) & 0xC0) == 0x40) {
					this.csform = 2;
				}
				else {
					this.csform = 1;
				}
			}
			// The connection is checked and recorded before createClobDBAccess is called on it, so
			// a null connection fails here rather than at the cast.
			global::oracle.sql.DatumWithConnection.assertNotNull(oc);
			this.setPhysicalConnectionOf(oc);
			this.dbaccess = ((oracle.jdbc.@internal.OracleConnection)oc).createClobDBAccess();
			this.dbChunkSize = -(1);
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] {
			162, 189, 108
		}), Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual void freeTemporary() {
			this.getDBAccess().freeTemporary(this);
		}
		// Maps the older duration values 1 and 2 onto DURATION_SESSION and DURATION_CALL; a null
		// connection or any other duration reports error 68. The lob is created through the
		// physical connection, and the caller's form is then stored in csform, so passing 2 makes
		// isNCLOB true.
		[Throws(new string[] {
			"java.sql.SQLException"
		}), MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] {
			158, 214, 102, 130, 100, 131, 100, 131, 237, 70, 
			167, 172, 177, 136
		})]
		public static CLOB createTemporary(java.sql.Connection c, bool b, int i, short s) {
			int duration = i;
			if(i == OLD_WRONG_DURATION_SESSION) {
				duration = DURATION_SESSION;
			}
			if(i == OLD_WRONG_DURATION_CALL) {
				duration = DURATION_CALL;
			}
			if(c == null || (duration != DURATION_SESSION && duration != DURATION_CALL)) {
				global::oracle.jdbc.driver.DatabaseError.throwSqlException((int)(68));
			}
			var connection = ((oracle.jdbc.OracleConnection)c).physicalConnectionWithin();
			var clob = getDBAccess((java.sql.Connection)connection).createTemporaryClob(connection, b, duration, s);
			clob.csform = s;
			return clob;
		}
		// Positions are 1-based, so anything below 1 reports error 68; a null or empty string
		// writes nothing and returns 0 without reaching the database.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] {
			163, 16, 229, 69, 204, 130, 107, 238, 69
		}), Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual int setString(long l, string str) {
			if(l < (long)(1)) {
				global::oracle.jdbc.driver.DatabaseError.throwSqlException((int)(68), (object)("setString()"));
			}
			var written = 0;
			if(str != null && java.lang.String.instancehelper_length(str) != 0) {
				written = this.putChars(l, java.lang.String.instancehelper_toCharArray(str));
			}
			return written;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(1026), Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual java.io.Writer setCharacterStream(long l) {
			return this.getDBAccess().newWriter(this, this.getBufferSize(), l);
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(1219), Throws(new string[] {
			"java.sql.SQLException"
		})]
		public override java.sql.Connection getJavaSqlConnection() {
			return base.getJavaSqlConnection();
		}
		// Reads up to i characters, starting at 1-based position l, into charr and returns the
		// count the access object reports.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(354), Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual int getChars(long l, int i, char[] charr) {
			return this.getDBAccess().getChars(this, l, i, charr);
		}
		[Throws(new string[] {
			"java.sql.SQLException"
		}), MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(205)]
		public virtual long length() {
			return this.getDBAccess().length(this);
		}
		// A null array passes a count of 0, and the whole array is written starting at position l.
		[LineNumberTable(new byte[] {
			161, 63, 248, 69
		}), MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual int putChars(long l, char[] charr) {
			var written = this.getDBAccess().putChars(this, l, charr, (int)(0), (charr == null) ? 0 : charr.Length);
			return written;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(401)]
		public virtual byte[] getLocator() {
			return this.getBytes();
		}
		public virtual bool isNCLOB() {
			return ((((int)(this.csform) == (int)(2)) ? 1 : 0) != 0);
		}
		[LineNumberTable(new byte[] {
			161, 43, 103
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setLocator(byte[] barr) {
			this.setBytes(barr);
		}
		[Throws(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(new byte[] {
			79, 200
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public CLOB(oracle.jdbc.OracleConnection oc) : this(oc, (byte[])null) {
		}
		// A negative length or a position below 1 reports error 68. A length of 0 returns an empty
		// string without a database call; otherwise only the j characters actually read are kept,
		// e.g. asking for 100 when 40 remain yields a 40-character string, and zero or fewer read
		// yields an empty one.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] {
			160, 116, 233, 69, 204, 130, 99, 168, 135, 138, 
			132, 203, 230, 70
		}), Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual string getSubString(long l, int i) {
			if(i < 0 || l < (long)(1)) {
				global::oracle.jdbc.driver.DatabaseError.throwSqlException((int)(68), (object)("getSubString"));
			}
			string str_;
			if(i == 0) {
				str_ = java.lang.String.newhelper();
			}
			else {
				var chars = new char[i];
				var j = this.getChars(l, i, chars);
				if(j > 0) {
					str_ = java.lang.String.newhelper(chars, (int)(0), j);
				}
				else {
					str_ = java.lang.String.newhelper();
				}
			}
			return str_;
		}
		// When no access object exists yet, an empty lob reports error 98 instead of creating one;
		// otherwise one is created from the internal connection and kept. The closed-connection
		// check (error 8) runs on every call, even when the access object is cached.
		[Throws(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(new byte[] {
			164, 44, 136, 232, 69, 167, 177, 109, 198
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual ClobDBAccess getDBAccess() {
			if(this.dbaccess == null) {
				if(this.isEmptyLob()) {
					global::oracle.jdbc.driver.DatabaseError.throwSqlException((int)(98));
				}
				this.dbaccess = this.getInternalConnection().createClobDBAccess();
			}
			if(((java.sql.Connection)this.getPhysicalConnection()).isClosed()) {
				global::oracle.jdbc.driver.DatabaseError.throwSqlException((int)(8));
			}
			return this.dbaccess;
		}
		[Throws(new string[] {
			"java.sql.SQLException"
		}), MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(1003)]
		public virtual java.io.OutputStream setAsciiStream(long l) {
			return this.getDBAccess().newOutputStream(this, this.getBufferSize(), l);
		}
		// Caches the database chunk size after the first positive answer; getBufferSize depends on
		// it.
		[Throws(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(new byte[] {
			161, 144, 137, 178
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual int getChunkSize() {
			if(this.dbChunkSize <= 0) {
				this.dbChunkSize = this.getDBAccess().getChunkSize(this);
			}
			return this.dbChunkSize;
		}
		// Builds an 86-byte locator with only indexes 1 and 5 set and shares it rather than
		// copying; the value at index 5 has bit 4 set, so isEmptyLob reports true. No connection
		// or access object is attached, and csform stays 0.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] {
			161, 224, 136, 101, 133, 134, 135
		}), Throws(new string[] {
			"java.sql.SQLException"
		})]
		public static CLOB getEmptyCLOB() {
			var barr = new byte[86];
			barr[1] = 84;
			barr[5] = 24;
			var clob = new CLOB();
			clob.setShareBytes(barr);
			return clob;
		}
		[LineNumberTable(118), MethodImpl(MethodImplOptions.NoInlining)]
		protected internal CLOB() {
		}
		// A negative length reports error 68; 0 is passed through to trim.
		[LineNumberTable(new byte[] {
			163, 165, 229, 69, 167, 109
		}), MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual void truncate(long l) {
			if(l < (long)(0)) {
				global::oracle.jdbc.driver.DatabaseError.throwSqlException((int)(68));
			}
			this.getDBAccess().trim(this, l);
		}
		// Creates a fresh access object from the physical connection behind c, without touching
		// any CLOB instance.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(1213)]
		public static ClobDBAccess getDBAccess(java.sql.Connection c) {
			return ((oracle.jdbc.OracleConnection)c).physicalConnectionWithin().createClobDBAccess();
		}
		// Writes i2 characters from charr starting at offset i1, at 1-based lob position l.
		[Throws(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(481), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual int putChars(long l, char[] charr, int i1, int i2) {
			var written = this.getDBAccess().putChars(this, l, charr, i1, i2);
			return written;
		}
		// Reads bit 4 (value 16) of the locator byte at index 5; getDBAccess uses it to refuse
		// empty lobs that have no access object.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(617)]
		public virtual bool isEmptyLob() {
			return ((((int)(this.shareBytes()[5]) & 1 << 4) == 0) ? 0 : 1) != 0;
		}
		[Throws(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(314), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual long position(string str, long l) {
			return this.getDBAccess().position(this, str, l);
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(333)]
		public virtual long position(java.sql.Clob c, long l) {
			return this.getDBAccess().position(this, (oracle.sql.CLOB)c, l);
		}
		[Throws(new string[] {
			"java.sql.SQLException"
		}), MethodImpl(MethodImplOptions.NoInlining), System.Obsolete]
		[LineNumberTable(372)]
		public virtual java.io.Writer getCharacterOutputStream() {
			return this.setCharacterStream((long)(0));
		}
		[System.Obsolete, MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(389)]
		public virtual java.io.OutputStream getAsciiOutputStream() {
			return this.setAsciiStream((long)(0));
		}
		// Writes the first i characters of charr.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(460)]
		public virtual int putChars(long l, char[] charr, int i) {
			var written = this.getDBAccess().putChars(this, l, charr, (int)(0), i);
			return written;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		[System.Obsolete]
		[Throws(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(499)]
		public virtual int putString(long l, string str) {
			return this.setString(l, str);
		}
		[LineNumberTable(563), MethodImpl(MethodImplOptions.NoInlining), Throws(new string[] {
			"java.sql.SQLException"
		}), System.Obsolete]
		public static CLOB empty_lob() {
			return getEmptyCLOB();
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		[System.Obsolete]
		[LineNumberTable(634), Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual java.io.OutputStream getAsciiOutputStream(long l) {
			return this.setAsciiStream(l);
		}
		[System.Obsolete]
		[LineNumberTable(651), Throws(new string[] {
			"java.sql.SQLException"
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.io.Writer getCharacterOutputStream(long l) {
			return this.setCharacterStream(l);
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(666)]
		public virtual java.io.InputStream getAsciiStream(long l) {
			return this.getDBAccess().newInputStream(this, this.getBufferSize(), l);
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(681), Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual java.io.Reader getCharacterStream(long l) {
			return this.getDBAccess().newReader(this, this.getBufferSize(), l);
		}
		[LineNumberTable(new byte[] {
			162, 72, 103
		}), Throws(new string[] {
			"java.sql.SQLException"
		}), System.Obsolete, MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void trim(long l) {
			this.truncate(l);
		}
		// Uses form 1, so the result is not an NCLOB.
		[Throws(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(716), MethodImpl(MethodImplOptions.NoInlining)]
		public static CLOB createTemporary(java.sql.Connection c, bool b, int i) {
			return createTemporary(c, b, i, (short)1);
		}
		// A null argument is ignored rather than raising an error.
		[Throws(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(new byte[] {
			162, 151, 99, 129, 102
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public static void freeTemporary(CLOB clob) {
			if(clob == null) {
				return;
			}
			clob.freeTemporary();
		}
		// A null argument yields false.
		[LineNumberTable(new byte[] {
			162, 171, 99, 130
		}), Throws(new string[] {
			"java.sql.SQLException"
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public static bool isTemporary(CLOB clob) {
			if(clob == null) {
				return 0 != 0;
			}
			return clob.isTemporary();
		}
		[Throws(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(new byte[] {
			162, 218, 109
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void open(int i) {
			this.getDBAccess().open(this, i);
		}
		[Throws(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(new byte[] {
			162, 231, 108
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void close() {
			this.getDBAccess().close(this);
		}
		[Throws(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(870), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual bool isOpen() {
			return this.getDBAccess().isOpen(this);
		}
		// Checks the 1-based position, a non-negative offset and that offset plus count fits the
		// string's length, each reporting error 68 with the method name; an empty string writes
		// nothing and returns 0.
		[Throws(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(new byte[] {
			163, 64, 229, 69, 204, 228, 69, 204, 236, 69, 
			204, 130, 107, 241, 69
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual int setString(long l, string str, int i1, int i2) {
			if(l < (long)(1)) {
				global::oracle.jdbc.driver.DatabaseError.throwSqlException((int)(68), (object)("setString()"));
			}
			if(i1 < 0) {
				global::oracle.jdbc.driver.DatabaseError.throwSqlException((int)(68), (object)("setString()"));
			}
			if(i1 + i2 > java.lang.String.instancehelper_length(str)) {
				global::oracle.jdbc.driver.DatabaseError.throwSqlException((int)(68), (object)("setString()"));
			}
			var written = 0;
			if(str != null && java.lang.String.instancehelper_length(str) != 0) {
				written = this.putChars(l, java.lang.String.instancehelper_toCharArray(str), i1, i2);
			}
			return written;
		}
		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public override object toJdbc() {
			return this;
		}
		// Compares the class's full name exactly, so only InputStream and Reader qualify and
		// subclasses do not.
		[LineNumberTable(new byte[] {
			163, 215, 135
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public override bool isConvertibleTo(java.lang.Class c) {
			var className = c.getName();
			return ((((int)(java.lang.String.instancehelper_compareTo(className, "java.io.InputStream")) == (int)(0)) || ((int)(java.lang.String.instancehelper_compareTo(className, "java.io.Reader")) == (int)(0))) ? 1 : 0) != 0;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(1115), Throws(new string[] {
			"java.sql.SQLException"
		})]
		public override java.io.Reader characterStreamValue() {
			return this.getCharacterStream();
		}
		[LineNumberTable(1130), Throws(new string[] {
			"java.sql.SQLException"
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public override java.io.InputStream asciiStreamValue() {
			return this.getAsciiStream();
		}
		[Throws(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(1145), MethodImpl(MethodImplOptions.NoInlining)]
		public override java.io.InputStream binaryStreamValue() {
			return this.getAsciiStream();
		}
		// Allocates an array of i null entries for callers that fill it with CLOB values.
		[LineNumberTable(1169)]
		public override object makeJdbcArray(int i) {
			return new CLOB[i];
		}
		[HideFromJava]
		void java.sql.Clob.free() {
			throw new java.lang.AbstractMethodError("oracle.sql.CLOB.free()V");
		}
		[HideFromJava]
		java.io.Reader java.sql.Clob.getCharacterStream(long a, long b) {
			throw new java.lang.AbstractMethodError("oracle.sql.CLOB.getCharacterStream(JJ)Ljava.io.Reader;");
		}
		// Lets the runtime rebuild an instance from serialized data; dbaccess is not set here, so
		// getDBAccess creates it on first use.
		[HideFromJava]
		protected CLOB(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context) : base(info, context) {
		}
	}
}
