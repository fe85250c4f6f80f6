/*
 * Describes a database object (ADT) type for the JDBC driver and converts values of that type
 * between STRUCT objects and the byte images the server stores. Metadata is loaded lazily:
 * initMetadata calls dbms_pickler.get_type_shape for the type OID, version and a type descriptor
 * stream (TDS). parseTDS, parseTDSrec and getNextTypeObject then turn that stream into a tree of
 * OracleType children, and applyTDSpatches resolves references whose content comes later in the
 * stream. statusBits is the shared state, holding the role (top, embedded, UPT), the final,
 * subtype and Java-object flags, and whether metadata is loaded. Writing goes linearize → pickle81
 * (header, optional TOID/version prefix, attributes); reading goes unlinearize → unpickle81, or
 * unpickle80 for older images, which uses the flattened offsets from generateLDS.
 */
using IKVM.Attributes;
using IKVM.Runtime;
using System;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization;


namespace oracle.jdbc.oracore
{
	/// <summary>
	/// Implements the Java Serializable marker so instances can cross the Java serialization paths;
	/// writeObject/readObject below define the stream layout.
	/// </summary>
	[Implements(new string[]{"java.io.Serializable"})]
	[Serializable]
	public class OracleTypeADT : OracleNamedType, java.io.Serializable.__Interface
	{
		// Java serialization version id; it must stay unchanged for streams written with this
		// layout to be read back.
		internal const long serialVersionUID = 3031304012507165702L;

		// Bitmask of the S_* flags below. Every constructor starts it at S_TOP (1); parseTDS,
		// getNextTypeObject and setUptADT/setEmbeddedADT add role and kind bits, and
		// S_HAS_METADATA (256) marks that initMetadata or init has run.
		private int statusBits;

		// Version byte read from the TDS header; stays at -9999 until parseTDS runs, and selects
		// whether trailing type flags are parsed (version 3 and above).
		internal int tdsVersion;

		// The S_* values are single bits in statusBits. The low four bits (1, 2, 4, 8) hold the
		// role and are cleared together by the -16 mask in maskAndSetStatusBits.
		internal const int S_TOP = 1;

		internal const int S_EMBEDDED = 2;

		internal const int S_UPT_ADT = 4;

		internal const int S_JAVA_OBJECT = 16;

		internal const int S_FINAL_TYPE = 32;

		internal const int S_SUB_TYPE = 64;

		internal const int S_ATTR_TDS = 128;

		internal const int S_HAS_METADATA = 256;

		internal const int S_TDS_PARSED = 512;

		// Image/TDS version markers; KOPT_VERSION equals KOPT_VNFT.
		internal const int KOPT_V80 = 1;

		internal const int KOPT_V81 = 2;

		internal const int KOPT_VNFT = 3;

		internal const int KOPT_VERSION = 3;

		// Set by parseTDSrec once the closing KOPT_OP_ENDADT opcode is seen; while false, CLOB
		// attributes still ask the connection for their character form.
		internal bool endOfAdt;

		// Type version from get_type_shape or a constructor. Versions above 1 make hasVersion
		// true, which forces a pickle prefix and a TOID.
		internal int typeVersion;

		// Raw LDS bytes; copied between instances and dumped in debug text, but not computed in
		// this class.
		internal byte[] lds;

		// Byte offset of each flattened leaf attribute inside the fixed-size data area; built by
		// generateLDS or parseLDS and indexed by each child's ldsOffset when unpickle80rec reads
		// older images.
		internal long[] ldsOffsetArray;

		// Total size of the flattened data area after final rounding; -1 until generateLDSrec or
		// parseLDS sets it.
		internal long fixedDataSize;

		// Largest alignment value among the attributes; -1 until generateLDSrec runs. A parent
		// uses it when laying out this type as an embedded attribute.
		internal int alignmentRequirement;

		// Child attribute types in declaration order. null is the "not yet parsed" sentinel that
		// getAttrTypes, getNumAttrs and getAttrTypeAt test before triggering init, and that
		// parseTDS tests to skip a second parse.
		internal OracleType[] attrTypes;

		// Attribute names, loaded on demand by initADTAttrNames and read with 1-based indexes.
		internal string[] attrNames;

		// Attribute type names, filled together with attrNames.
		internal string[] attrTypeNames;

		// Handle obtained from connection.getTdoCState for this type's schema and name; 0 means
		// not yet fetched.
		public long tdoCState;

		// Type OID bytes; written into the pickle prefix when needsToid is true, and read back as
		// 16 bytes by unpickle81Prefix.
		internal byte[] toid;

		// Format descriptor bytes, cached on the connection. getSizeLDS/getAlignLDS use it for
		// layout, and initEndianess reads the byte order from it.
		internal byte[] fdo;

		internal int charSetId;

		internal int charSetForm;

		// Byte order used when decoding older images; taken from the format descriptor or from the
		// connection in init.
		internal bool bigEndian;

		// Number of leaf attributes once nested ADTs are flattened; it sizes ldsOffsetArray in
		// parseLDS and the per-attribute skip in parseTDS.
		internal int flattenedAttrNum;

		// Last opcode read by getNextTypeObject; parseTDSrec and applyTDSpatches read it right
		// after the call to tell an end marker from an attribute.
		[NonSerialized]
		internal int opcode;

		// 1-based position assigned to the next child created by getNextTypeObject; parseTDSrec
		// resets it to 1 before each pass.
		[NonSerialized]
		internal int idx;

		// Seven values from 0 to 6 that name ways of resolving a type name (own object, synonyms,
		// other owner, public synonym) plus a BREAK value.
		internal const int CURRENT_USER_OBJECT = 0;

		internal const int CURRENT_USER_SYNONYM = 1;

		internal const int CURRENT_USER_PUBLIC_SYNONYM = 2;

		internal const int OTHER_USER_OBJECT = 3;

		internal const int OTHER_USER_SYNONYM = 4;

		internal const int PUBLIC_SYNONYM = 5;

		internal const int BREAK = 6;

		// TDS_SIZE and TDS_NUMBER are kept as named values; no code in this class reads them.
		internal const int TDS_SIZE = 4;

		internal const int TDS_NUMBER = 1;

		// KOPM_OTS_* are TDS type codes; several of them appear as the case labels that
		// getNextTypeObject switches on (for example 2 builds a DATE and 28 a collection).
		internal const int KOPM_OTS_SQL_CHAR = 1;

		internal const int KOPM_OTS_DATE = 2;

		internal const int KOPM_OTS_DECIMAL = 3;

		internal const int KOPM_OTS_DOUBLE = 4;

		internal const int KOPM_OTS_FLOAT = 5;

		internal const int KOPM_OTS_NUMBER = 6;

		internal const int KOPM_OTS_SQL_VARCHAR2 = 7;

		internal const int KOPM_OTS_SINT32 = 8;

		internal const int KOPM_OTS_REF = 9;

		internal const int KOPM_OTS_VARRAY = 10;

		internal const int KOPM_OTS_UINT8 = 11;

		internal const int KOPM_OTS_SINT8 = 12;

		internal const int KOPM_OTS_UINT16 = 13;

		internal const int KOPM_OTS_UINT32 = 14;

		internal const int KOPM_OTS_LOB = 15;

		internal const int KOPM_OTS_CANONICAL = 17;

		internal const int KOPM_OTS_OCTET = 18;

		internal const int KOPM_OTS_RAW = 19;

		internal const int KOPM_OTS_ROWID = 20;

		internal const int KOPM_OTS_STAMP = 21;

		internal const int KOPM_OTS_TZSTAMP = 23;

		internal const int KOPM_OTS_INTERVAL = 24;

		internal const int KOPM_OTS_PTR = 25;

		internal const int KOPM_OTS_SINT16 = 26;

		internal const int KOPM_OTS_UPT = 27;

		internal const int KOPM_OTS_COLLECTION = 28;

		internal const int KOPM_OTS_CLOB = 29;

		internal const int KOPM_OTS_BLOB = 30;

		internal const int KOPM_OTS_BFILE = 31;

		internal const int KOPM_OTS_BINARY_INTEGE = 32;

		internal const int KOPM_OTS_IMPTZSTAMP = 33;

		internal const int KOPM_OTS_BFLOAT = 37;

		internal const int KOPM_OTS_BDOUBLE = 45;

		// Type code in a regular patch that means the patched attribute is an opaque type.
		internal const int KOTTCOPQ = 58;

		// Attribute-metadata query texts filled in by the static constructor.
		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static string[] sqlString;

		// Opcodes that frame ADT records in the TDS: start/end of an embedded ADT, start/end of
		// the top ADT, a subtype marker that is skipped, and an embedded-ADT info byte.
		internal const int KOPT_OP_STARTEMBADT = 39;

		internal const int KOPT_OP_ENDEMBADT = 40;

		internal const int KOPT_OP_STARTADT = 41;

		internal const int KOPT_OP_ENDADT = 42;

		internal const int KOPT_OP_SUBTYPE_MARKER = 43;

		internal const int KOPT_OP_EMBADT_INFO = 44;

		// The version opcode (38) that parseTDS requires as the first byte after the length.
		internal const int KOPT_OPCODE_START = 38;

		internal const int KOPT_OP_VERSION = 38;

		// Patch kinds handled by applyTDSpatches: a regular patch parses a whole nested type; a
		// simple patch reads one type object.
		internal const int REGULAR_PATCH = 0;

		internal const int SIMPLE_PATCH = 1;

		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:34_PST_2008";

		
		[MethodImpl(MethodImplOptions.NoInlining)]
		[SpecialName]
		public static void dwg()
		{
		}

		// Static setup; fills sqlString with six attribute queries. The first five select ATTR_NO,
		// ATTR_NAME, ATTR_TYPE_NAME and ATTR_TYPE_OWNER, resolving the type name directly or
		// through private or public synonym chains; the last is a PL/SQL block that resolves a
		// public synonym and opens a cursor over the attributes.
		[LineNumberTable(new byte[]
		{
			157,
			83,
			165,
			255,
			28,
			163,
			53
		})]
		static OracleTypeADT()
		{
			OracleNamedType.dwf();
			// Every query orders by attribute number except the last, whose cursor query has no
			// ORDER BY.
			sqlString = new string[6]{"SELECT /*+ RULE */ATTR_NO, ATTR_NAME, ATTR_TYPE_NAME, ATTR_TYPE_OWNER FROM USER_TYPE_ATTRS WHERE TYPE_NAME = :1 ORDER BY ATTR_NO", "SELECT /*+ RULE */ATTR_NO, ATTR_NAME, ATTR_TYPE_NAME, ATTR_TYPE_OWNER FROM USER_TYPE_ATTRS WHERE TYPE_NAME in (SELECT TABLE_NAME FROM USER_SYNONYMS START WITH SYNONYM_NAME = :1 CONNECT BY PRIOR TABLE_NAME = SYNONYM_NAME UNION SELECT :1 FROM DUAL) ORDER BY ATTR_NO", "SELECT /*+RULE*/ATTR_NO, ATTR_NAME, ATTR_TYPE_NAME, ATTR_TYPE_OWNER FROM USER_TYPE_ATTRS WHERE TYPE_NAME IN (SELECT TABLE_NAME FROM ALL_SYNONYMS START WITH SYNONYM_NAME = :1 AND  OWNER = 'PUBLIC' CONNECT BY PRIOR TABLE_NAME = SYNONYM_NAME AND TABLE_OWNER = OWNER UNION SELECT :2  FROM DUAL) ORDER BY ATTR_NO", "SELECT /*+ RULE */ ATTR_NO, ATTR_NAME, ATTR_TYPE_NAME, ATTR_TYPE_OWNER FROM ALL_TYPE_ATTRS WHERE OWNER = :1 AND TYPE_NAME = :2 ORDER BY ATTR_NO", "SELECT /*+ RULE */ ATTR_NO, ATTR_NAME, ATTR_TYPE_NAME, ATTR_TYPE_OWNER FROM ALL_TYPE_ATTRS WHERE OWNER = (SELECT TABLE_OWNER FROM ALL_SYNONYMS WHERE SYNONYM_NAME=:1) AND TYPE_NAME = (SELECT TABLE_NAME FROM ALL_SYNONYMS WHERE SYNONYM_NAME=:2) ORDER BY ATTR_NO", "DECLARE /*+RULE*/  the_owner VARCHAR2(100);   the_type  VARCHAR2(100); begin  SELECT /*+ RULE */TABLE_NAME, TABLE_OWNER INTO THE_TYPE, THE_OWNER  FROM ALL_SYNONYMS  WHERE TABLE_NAME IN (SELECT TYPE_NAME FROM ALL_TYPES)  START WITH SYNONYM_NAME = :1 AND OWNER = 'PUBLIC'  CONNECT BY PRIOR TABLE_NAME = SYNONYM_NAME AND TABLE_OWNER = OWNER; OPEN :2 FOR SELECT ATTR_NO, ATTR_NAME, ATTR_TYPE_NAME,  ATTR_TYPE_OWNER FROM ALL_TYPE_ATTRS  WHERE TYPE_NAME = THE_TYPE and OWNER = THE_OWNER; END;"};
			_Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		}

		// Converts to the java.io.Serializable wrapper struct by storing this reference in its
		// __ref field, so the object can be passed where Java code expects that interface.
		[HideFromJava]
		public static implicit operator java.io.Serializable(OracleTypeADT oracleTypeADT)
		{
			java.io.Serializable result;
			result.__ref = oracleTypeADT;
			return result;
		}

		// Deserialization constructor for .NET serialization; all state comes from the base class.
		[HideFromJava]
		protected OracleTypeADT(SerializationInfo info, StreamingContext context)
			: base(info, context)
		{
		}

		// Checks whether the given type sits in this type's inheritance hierarchy by comparing
		// struct descriptors by name.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160,
			200,
			99,
			130,
			104,
			130,
			172
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public override bool isInHierarchyOf(OracleType oracleType)
		{
			// A null type or one that is not an object type is never in the hierarchy, so these
			// return false without touching the descriptor.
			if (null == oracleType)
			{
				return false;
			}
			if (!oracleType.isObjectType())
			{
				return false;
			}
			// isObjectType() returning true is taken to mean the descriptor is a StructDescriptor;
			// this cast depends on that.
			oracle.sql.StructDescriptor structDescriptor = (oracle.sql.StructDescriptor)oracleType.getTypeDescriptor();
			return descriptor.isInHierarchyOf(structDescriptor.getName());
		}

		// Returns the type OID, fetching metadata on first use.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			170,
			11,
			168,
			184,
			131
		})]
		public virtual byte[] getTOID()
		{
			// An SQLException during the lazy fetch is swallowed, so callers can receive null when
			// no OID could be loaded.
			try
			{
				if (null == toid)
				{
					initMetadata(connection);
				}
			}
			catch (java.sql.SQLException)
			{
			}
			return toid;
		}

		// Builds a top-level type by SQL name. Metadata is not fetched here; it is loaded later by
		// the first accessor that needs it.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			92,
			239,
			159,
			175,
			231,
			71,
			235,
			74,
			135,
			199,
			103,
			103,
			104,
			167,
			199,
			136,
			231,
			76,
			231,
			102
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public OracleTypeADT(string sqlString, java.sql.Connection connection)
			: base(sqlString, (oracle.jdbc.@internal.OracleConnection)connection)
		{
			// Only S_TOP is set; S_HAS_METADATA is missing, so getStatus will call init on first
			// use.
			statusBits = 1;
			// Until parseTDS runs, tdsVersion holds -9999.
			tdsVersion = -9999;
			endOfAdt = false;
			typeVersion = 1;
			lds = null;
			ldsOffsetArray = null;
			// -1 in fixedDataSize and alignmentRequirement means "not computed"; generateLDSrec
			// replaces both.
			fixedDataSize = -1;
			alignmentRequirement = -1;
			attrTypes = null;
			tdoCState = 0;
			toid = null;
			// Child positions are 1-based, so numbering starts at 1.
			idx = 1;
		}

		// Loads metadata from the server and parses the returned TDS into attribute types.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160,
			248,
			104,
			104
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public virtual void init(oracle.jdbc.@internal.OracleConnection oracleConnection)
		{
			// Locks the connection first, then this object, the same order used by initMetadata
			// and getLdsOffsetArray.
			lock (oracleConnection)
			{
				lock (this)
				{
					byte[] tds = initMetadata(oracleConnection);
					// initMetadata returns null when metadata was already loaded, and init(byte[],
					// ...) then skips parsing and only resets the flags and byte order.
					init(tds, oracleConnection);
				}
			}
		}

		// Replaces a wrapper ADT by the type it wraps, when there is one. applyTDSpatches passes
		// the returned object to the patch, so the parent ends up pointing at the collection or
		// opaque type itself.
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[]
		{
			163,
			79,
			249,
			69,
			142,
			135,
			130,
			255,
			33,
			69,
			184,
			135,
			162
		})]
		public virtual OracleNamedType cleanup()
		{
			// Exactly one attribute that is a collection: the collection takes over this object's
			// name, connection, OID and offsets through copy_properties and is returned in place
			// of this.
			if (attrTypes.Length == 1 && attrTypes[0] is OracleTypeCOLLECTION)
			{
				OracleTypeCOLLECTION oracleTypeCOLLECTION = (OracleTypeCOLLECTION)attrTypes[0];
				oracleTypeCOLLECTION.copy_properties(this);
				return oracleTypeCOLLECTION;
			}
			// Same idea for a single UPT attribute whose real type is opaque, but only when the
			// TDS header flagged S_ATTR_TDS (its marker byte was 255).
			if (attrTypes.Length == 1 && 0 != (statusBits & S_ATTR_TDS) && attrTypes[0] is OracleTypeUPT && ((OracleTypeUPT)attrTypes[0]).realType is OracleTypeOPAQUE)
			{
				OracleTypeOPAQUE oracleTypeOPAQUE = (OracleTypeOPAQUE)((OracleTypeUPT)attrTypes[0]).realType;
				oracleTypeOPAQUE.copy_properties(this);
				return oracleTypeOPAQUE;
			}
			return this;
		}

		// Returns the parsed attribute types, parsing through init(connection) if they are still
		// null.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160,
			185,
			104,
			140
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public virtual OracleType[] getAttrTypes()
		{
			// With no connection this init call gets a null connection; getNumAttrs and
			// getAttrTypeAt guard against that case and this method does not.
			if (null == attrTypes)
			{
				init(connection);
			}
			return attrTypes;
		}

		// Returns the name of attribute i, counting from 1; index 0 or past the end raises error 1
		// "Invalid index".
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			168,
			83,
			104,
			134,
			136,
			110,
			139,
			143
		})]
		public virtual string getAttributeName(int i)
		{
			// initADTAttrNames fills attrNames and attrTypeNames on first use.
			if (null == attrNames)
			{
				initADTAttrNames();
			}
			
			lock (this)
			{
				// Example: with 3 attributes, i = 3 returns attrNames[2], while i = 4 throws.
				if (i < 1 || i > attrNames.Length)
				{
					oracle.jdbc.driver.DatabaseError.throwSqlException(1, "Invalid index");
				}
			}
			// The 1-based index is converted to the 0-based array slot.
			return attrNames[i - 1];
		}

		// Returns the cached TDO handle, asking the connection for it the first time.
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[]
		{
			170,
			58,
			138,
			103,
			223,
			19,
			99
		})]
		public virtual long getTdoCState()
		{
			try
			{
				// getFullName is called first so sqlName holds schema and simple name for the
				// lookup. A failure is swallowed and the method returns 0.
				if (tdoCState == 0)
				{
					getFullName();
					tdoCState = connection.getTdoCState(sqlName.getSchema(), sqlName.getSimpleName());
				}
			}
			catch (java.sql.SQLException)
			{
			}
			return tdoCState;
		}

		// Builds a type from a known OID, version and character set; the metadata query is still
		// needed later for the TDS.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			159,
			110,
			67,
			176,
			103,
			103,
			103,
			103
		})]
		public OracleTypeADT(byte[] typeOid, int version, int charSet, short form, string name)
			: this(name, null)
		{
			toid = typeOid;
			typeVersion = version;
			charSetId = charSet;
			charSetForm = form;
		}

		// Returns the type version, refetching metadata only when it is -1.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			170,
			31,
			137,
			152,
			131
		})]
		public override int getTypeVersion()
		{
			try
			{
				// The constructors set typeVersion to 1, not -1, so this fetch runs only when
				// something else has stored -1.
				if (typeVersion == -1)
				{
					initMetadata(connection);
				}
			}
			catch (java.sql.SQLException)
			{
			}
			return typeVersion;
		}

		public virtual int getCharSet()
		{
			return charSetId;
		}

		public virtual int getCharSetForm()
		{
			return charSetForm;
		}

		// Returns the type name of attribute i (1-based), loading names first if needed.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			168,
			41,
			104,
			135,
			104,
			134,
			110,
			139
		})]
		public virtual string getAttributeType(int i)
		{
			if (null == sqlName)
			{
				getFullName();
			}
			if (null == attrNames)
			{
				initADTAttrNames();
			}
			// The names load fills attrTypeNames together with attrNames, so checking attrNames
			// above is enough.
			if (i < 1 || i > attrTypeNames.Length)
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(1, "Invalid index");
			}
			return attrTypeNames[i - 1];
		}

		// Reads the byte order from a format descriptor.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161,
			184,
			103,
			238,
			69,
			134,
			100,
			136,
			106
		})]
		private void initEndianess(byte[] formatDescriptor)
		{
			int[] unsignedBytes = Util.toJavaUnsignedBytes(formatDescriptor);
			// The flags byte sits at 11 plus the values of bytes 5 and 6. Example: if
			// descriptor[5] is 2 and descriptor[6] is 3, byte 16 is read.
			int flags = unsignedBytes[11 + unsignedBytes[5] + unsignedBytes[6]];
			// Bit 0x10 selects big-endian: a flags byte of 0x30 gives 16, so bigEndian becomes
			// true; 0x20 gives 0, so it stays false.
			int endianFlag = (sbyte)(flags & 16);
			if (endianFlag < 0)
			{
				endianFlag += 256;
			}
			bigEndian = (endianFlag > 0);
		}

		// Builds an attribute type under parentType at position order; it starts with the same
		// default field values as the top-level constructor.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			119,
			240,
			159,
			148,
			231,
			71,
			235,
			74,
			135,
			199,
			103,
			103,
			104,
			167,
			199,
			136,
			231,
			76,
			231,
			160,
			65
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public OracleTypeADT(OracleTypeADT parentType, int order, java.sql.Connection connection)
			: base(parentType, order, (oracle.jdbc.@internal.OracleConnection)connection)
		{
			statusBits = 1;
			tdsVersion = -9999;
			endOfAdt = false;
			typeVersion = 1;
			lds = null;
			ldsOffsetArray = null;
			fixedDataSize = -1;
			alignmentRequirement = -1;
			attrTypes = null;
			tdoCState = 0;
			toid = null;
			idx = 1;
		}

		// Resets the status to S_TOP, parses the given TDS if any, then marks metadata as present.
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[]
		{
			161,
			7,
			103,
			135,
			109,
			113,
			107
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public virtual void init(byte[] tds, oracle.jdbc.@internal.OracleConnection oracleConnection)
		{
			// Earlier flags are dropped here, so every kind and role bit afterwards comes from
			// this parse. setEmbeddedADT or setUptADT must therefore run after init, not before.
			statusBits = 1;
			connection = oracleConnection;
			if (tds != null)
			{
				parseTDS(tds, 0L);
			}
			// The connection's byte order replaces any value taken earlier from a format
			// descriptor.
			bigEndian = connection.getBigEndian();
			// Bit 256 is S_HAS_METADATA; once set, initMetadata and getStatus no longer go to the
			// server.
			setStatusBits(256);
		}

		// Makes a new StructDescriptor describing this type on the current connection.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		[LineNumberTable(2489)]
		internal virtual oracle.sql.StructDescriptor createStructDescriptor()
		{
			return new oracle.sql.StructDescriptor(this, connection);
		}

		// Creates a STRUCT from attribute values, using JAVA_STRUCT when the type is flagged as a
		// Java object.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			169,
			77,
			107,
			144
		})]
		internal virtual oracle.sql.STRUCT createObjSTRUCT(oracle.sql.StructDescriptor structDescriptor, object[] attributes)
		{
			if (0 != (statusBits & S_JAVA_OBJECT))
			{
				return new oracle.sql.JAVA_STRUCT(structDescriptor, connection, attributes);
			}
			return new oracle.sql.STRUCT(structDescriptor, connection, attributes);
		}

		// Converts a Java value into a STRUCT of this type; null gives null.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160,
			104,
			131,
			136,
			135,
			176,
			138,
			136,
			103,
			206,
			162,
			232,
			70
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public override oracle.sql.Datum toDatum(object obj, oracle.jdbc.@internal.OracleConnection oc)
		{
			if (obj != null)
			{
				// An existing STRUCT is returned as is, without checking that its type matches.
				if (obj is oracle.sql.STRUCT)
				{
					return (oracle.sql.STRUCT)obj;
				}
				// SQLData and ObjectData values are converted by STRUCT.toSTRUCT using the
				// caller's connection.
				if (obj is java.sql.SQLData || obj is oracle.jdbc.@internal.ObjectData)
				{
					return oracle.sql.STRUCT.toSTRUCT(obj, oc);
				}
				// An object[] is taken as the attribute values in order and wrapped with a fresh
				// descriptor.
				if (obj is object[])
				{
					oracle.sql.StructDescriptor structDescriptor = createStructDescriptor();
					oracle.sql.STRUCT structValue = createObjSTRUCT(structDescriptor, (object[])obj);
					return structValue;
				}
				// Any other type raises error 59 with the offending object.
				oracle.jdbc.driver.DatabaseError.throwSqlException(59, obj);
			}
			return null;
		}

		// Returns statusBits, running init first when this is a top-level type whose metadata has
		// not been loaded.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			170,
			177,
			120,
			108
		})]
		public virtual int getStatus()
		{
			// Only top-level types load lazily here, because embedded and UPT types get their
			// flags from the parent's parse.
			if (0 != (statusBits & 1) && 0 == (statusBits & S_HAS_METADATA))
			{
				init(connection);
			}
			return statusBits;
		}

		// Asks the server for this type's shape and returns the raw TDS bytes, or null when
		// metadata was already loaded.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161,
			26,
			98,
			176,
			239,
			70,
			136,
			136,
			145,
			162,
			223,
			18,
			98,
			159,
			3,
			132,
			233,
			69,
			231,
			70,
			99,
			142,
			104,
			105,
			104,
			105,
			105,
			132,
			104,
			138,
			114,
			242,
			69,
			167,
			105,
			196,
			105,
			178,
			137,
			99,
			204,
			167,
			105,
			196,
			242,
			70,
			132,
			105,
			235,
			69,
			109,
			114,
			132,
			234,
			71,
			110,
			105,
			110,
			105,
			103,
			220,
			255,
			42,
			61,
			130,
			191,
			23,
			231,
			69,
			132,
			110,
			241,
			70,
			158,
			248,
			73,
			191,
			60,
			107,
			127,
			35,
			117
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public virtual byte[] initMetadata(oracle.jdbc.@internal.OracleConnection oracleConnection)
		{
			byte[] result = null;
			// Cheap unlocked check; the same test is repeated inside the locks so two threads
			// cannot both run the query.
			if (0 != (statusBits & 256))
			{
				return null;
			}
			if (null == sqlName)
			{
				getFullName();
			}
			
			// Connection before this, the same order as init(OracleConnection).
			lock (oracleConnection)
			{
				
				lock (this)
				{
					// If another thread finished loading while this one waited, the query is
					// skipped, but bit 256 is still set below.
					if (0 == (statusBits & 256))
					{
						java.sql.CallableStatement callableStatement = null;
						try
						{
							// The TDO handle is fetched only once and reused across calls.
							if (0L == tdoCState)
							{
								tdoCState = connection.getTdoCState(sqlName.getSchema(), sqlName.getSimpleName());
							}
							// The format descriptor is cached per connection; when getFDO(false)
							// returns null, the longer block also calls get_format so one round
							// trip fetches both.
							fdo = connection.getFDO(false);
							// needsFormat decides both the PL/SQL text and whether parameters 8
							// and 9 are registered.
							bool needsFormat = fdo == null;
							string text;
							if (!needsFormat)
							{
								text = "begin :1 := dbms_pickler.get_type_shape(:2,:3,:4,:5,:6,:7); end;";
							}
							else
							{
								text = "begin :1 := dbms_pickler.get_type_shape(:2,:3,:4,:5,:6,:7);       :8 := dbms_pickler.get_format(:9); end;";
							}
							bool useBlob = false;
							// Parameters: 1 returns status, 2 and 3 take schema and type name, 4
							// returns the OID, 5 the version, 6 the TDS and 7 one more byte value;
							// 8 and 9 return the get_format status and descriptor.
							callableStatement = ((java.sql.Connection)connection).prepareCall(text);
							// 2, -4, 4 and 2004 are the java.sql.Types codes NUMERIC,
							// LONGVARBINARY, INTEGER and BLOB.
							callableStatement.registerOutParameter(1, 2);
							callableStatement.registerOutParameter(4, -4);
							callableStatement.registerOutParameter(5, 4);
							callableStatement.registerOutParameter(6, -4);
							callableStatement.registerOutParameter(7, -4);
							if (needsFormat)
							{
								callableStatement.registerOutParameter(8, 2);
								callableStatement.registerOutParameter(9, -4);
							}
							((java.sql.PreparedStatement)callableStatement).setString(2, sqlName.getSchema());
							((java.sql.PreparedStatement)callableStatement).setString(3, sqlName.getSimpleName());
							((java.sql.PreparedStatement)callableStatement).execute();
							// A zero status means success; anything other than 24331 raises error
							// 74 with the type name.
							int status = callableStatement.getInt(1);
							// On status 24331 the call is run again with the TDS parameter rebound
							// as a BLOB, and the second status must then be 0.
							if (status == 24331)
							{
								useBlob = true;
								callableStatement.registerOutParameter(6, 2004);
								((java.sql.PreparedStatement)callableStatement).execute();
								status = callableStatement.getInt(1);
								if (status != 0)
								{
									oracle.jdbc.driver.DatabaseError.throwSqlException(74, sqlName.toString());
								}
							}
							else if (status != 0)
							{
								oracle.jdbc.driver.DatabaseError.throwSqlException(74, sqlName.toString());
							}
							// When the format was requested its own status must be 0, or error 1
							// names dbms_pickler.get_format().
							if (needsFormat && callableStatement.getInt(8) != 0)
							{
								oracle.jdbc.driver.DatabaseError.throwSqlException(1, "dbms_pickler.get_format()");
							}
							// The OID and version are stored before the TDS is read, so they are
							// available even though parsing happens later in init.
							toid = callableStatement.getBytes(4);
							// The version arrives as NUMBER bytes and is converted with
							// NUMBER.toInt.
							typeVersion = oracle.sql.NUMBER.toInt(callableStatement.getBytes(5));
							// The TDS comes back either as plain bytes or, after the retry, as a
							// BLOB.
							if (!useBlob)
							{
								result = callableStatement.getBytes(6);
							}
							else
							{
								try
								{
									java.sql.Blob blob = callableStatement.getBlob(6);
									java.io.InputStream inputStream = blob.getBinaryStream();
									// The whole BLOB is read fully into a buffer of its full
									// length; the length is cast to int.
									result = new byte[(int)blob.length()];
									new java.io.DataInputStream(inputStream).readFully(result);
									inputStream.close();
									((oracle.sql.BLOB)blob).freeTemporary();
								}
								catch (java.io.IOException e)
								{
									oracle.jdbc.driver.DatabaseError.throwSqlException(e);
								}
							}
							// Recorded so pickle81rec does not copy metadata from the descriptor's
							// pickler.
							metaDataInitialized = true;
							// A freshly fetched descriptor is stored both here and on the
							// connection, so later types skip get_format.
							if (needsFormat)
							{
								fdo = callableStatement.getBytes(9);
								connection.setFDO(fdo);
							}
							// Bytes 8 and 9 of the TDS form a big-endian 16-bit count: 0x01 and
							// 0x02 give 256 × 1 + 2 = 258 flattened attributes.
							flattenedAttrNum = 256 * Util.getUnsignedByte((byte)result[8]) + Util.getUnsignedByte((byte)result[9]);
							callableStatement.getBytes(7);
						}
						finally
						{
							// The statement is closed in finally, so it is released even when an
							// error is thrown above.
							if (callableStatement != null)
							{
								callableStatement.close();
							}
						}
					}
					// Set whether this thread ran the query or found it already done.
					setStatusBits(256);
				}
			}
			// null here tells init(byte[], ...) to skip parsing.
			return result;
		}

		// Parses one TDS starting at offset, builds attrTypes, and sets the final, subtype,
		// Java-object and attribute-TDS flags. It returns the reader so a caller can see how far
		// it advanced, or null when this type was already parsed.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			162,
			80,
			104,
			226,
			69,
			168,
			206,
			168,
			173,
			167,
			172,
			116,
			203,
			167,
			232,
			69,
			104,
			236,
			69,
			167,
			167,
			204,
			172,
			174,
			169,
			112,
			200,
			112,
			200,
			106,
			202,
			168,
			103
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		internal virtual TDSReader parseTDS(byte[] tds, long offset)
		{
			// A type that already has attributes is not parsed twice; applyTDSpatches only reaches
			// this on freshly created types.
			if (attrTypes != null)
			{
				return null;
			}
			TDSReader tDSReader = new TDSReader(tds, offset);
			// The leading long is the TDS length counted from just after itself; endOffset marks
			// where the next data starts.
			long endOffset = tDSReader.readLong() + tDSReader.offset();
			// The next byte must be KOPT_OP_VERSION (38), otherwise checkNextByte raises an error.
			tDSReader.checkNextByte(38);
			tdsVersion = (sbyte)tDSReader.readByte();
			tDSReader.skipBytes(2);
			// Two bytes are skipped before the flattened attribute count, which is stored for
			// later offset math.
			flattenedAttrNum = tDSReader.readShort();
			// A marker byte of 255 sets S_ATTR_TDS, which cleanup checks before unwrapping an
			// opaque type.
			if (((sbyte)tDSReader.readByte() & 255) == 255)
			{
				setStatusBits(S_ATTR_TDS);
			}
			// startOffset is taken before the STARTADT opcode so the later skip can be measured
			// from it.
			long startOffset = tDSReader.offset();
			tDSReader.checkNextByte(KOPT_OP_STARTADT);
			// The short after STARTADT must be 0; any other value raises error 47 "parseTDS".
			if (tDSReader.readShort() != 0)
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(47, "parseTDS");
			}
			// Length of the ADT record, used below to find the trailing type flags.
			long length = tDSReader.readLong();
			parseTDSrec(tDSReader);
			// Version 3 and later TDS carry type flags after the attribute records; older versions
			// are treated as final types.
			if (tdsVersion >= 3)
			{
				// Skip to the end of the ADT record (plus the 2-byte opcode and short), then over
				// one 2-byte entry per flattened attribute. Example: startOffset 20, length 100
				// and 5 attributes put the flags byte at 122 + 10 = 132.
				tDSReader.skip_to(startOffset + length + 2);
				tDSReader.skipBytes(2 * flattenedAttrNum);
				// The flags byte is checked for the Java-object and final bits by TDSReader for
				// this TDS version.
				int typeFlags = (sbyte)tDSReader.readByte();
				if (tDSReader.isJavaObject(tdsVersion, (byte)typeFlags))
				{
					setStatusBits(S_JAVA_OBJECT);
				}
				if (tDSReader.isFinalType(tdsVersion, (byte)typeFlags))
				{
					setStatusBits(32);
				}
				// A following byte other than 1 marks this type as a subtype, which later forces a
				// TOID into pickled images.
				if ((sbyte)tDSReader.readByte() != 1)
				{
					setStatusBits(64);
				}
			}
			else
			{
				// 32 is S_FINAL_TYPE.
				setStatusBits(32);
			}
			// Leaves the reader just past this TDS, whatever the attribute parse consumed.
			tDSReader.skip_to(endOffset);
			return tDSReader;
		}

		// ORs bits into statusBits under the object lock; existing bits are never cleared here.
		[MethodImpl(MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[]
		{
			171,
			35,
			110
		})]
		private void setStatusBits(int bits)
		{
			statusBits |= bits;
		}

		// Lays out the attributes in a flat fixed-size area and returns one offset per leaf
		// attribute. As a side effect it stores fixedDataSize and alignmentRequirement, which the
		// parent reads for nested types.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			161,
			255,
			98,
			130,
			102,
			135,
			203,
			99,
			138,
			219,
			110,
			110,
			241,
			70,
			111,
			239,
			73,
			103,
			137,
			254,
			71,
			142,
			112,
			149,
			232,
			59,
			232,
			73,
			140,
			165,
			101,
			227,
			10,
			235,
			123,
			102,
			136,
			103,
			136
		})]
		private java.util.Vector generateLDSrec()
		{
			int offset = 0;
			int maxAlign = 0;
			java.util.Vector offsets = new java.util.Vector();
			int numAttrs = getNumAttrs();
			for (int i = 0; i < numAttrs; i++)
			{
				java.util.Vector childOffsets = null;
				OracleType attrTypeAt = getAttrTypeAt(i);
				int align;
				int size;
				// Plain nested ADTs (not collections or UPTs) are flattened: their own layout is
				// computed first and their size and alignment come from it.
				if (attrTypeAt is OracleTypeADT && !(attrTypeAt is OracleTypeCOLLECTION) && !(attrTypeAt is OracleTypeUPT))
				{
					childOffsets = ((OracleTypeADT)attrTypeAt).generateLDSrec();
					align = ((OracleTypeADT)attrTypeAt).getAlignmentReq();
					size = (int)((OracleTypeADT)attrTypeAt).getFixedDataSize();
				}
				else
				{
					size = attrTypeAt.getSizeLDS(fdo);
					align = attrTypeAt.getAlignLDS(fdo);
				}
				// align is used as a bit mask: offset 5 with align 3 gives 5 & 3 = 1, so the
				// offset is rounded with Util.ldsRound; offset 4 gives 0 and is left as is.
				if ((offset & align) > 0)
				{
					offset = Util.ldsRound(offset, align);
				}
				// A nested ADT contributes every child offset shifted by its start: child offsets
				// [0, 4] placed at offset 8 become [8, 12].
				if (attrTypeAt is OracleTypeADT && !(attrTypeAt is OracleTypeCOLLECTION) && !(attrTypeAt is OracleTypeUPT))
				{
					for (int j = 0; j < childOffsets.size(); j++)
					{
						java.lang.Integer integer = (java.lang.Integer)childOffsets.elementAt(j);
						java.lang.Integer.__n3f1040d18b54b1c2cd1e4b5e();
						java.lang.Integer value = new java.lang.Integer(integer.intValue() + offset);
						offsets.addElement(value);
					}
				}
				else
				{
					offsets.addElement(new java.lang.Integer(offset));
				}
				// The next attribute starts right after this one's size, before its own alignment
				// step.
				offset += size;
				if (align > maxAlign)
				{
					maxAlign = align;
				}
			}
			// The total is rounded to the largest alignment with the same mask test, so an array
			// of this type keeps each element aligned.
			if ((offset & maxAlign) > 0)
			{
				offset = Util.ldsRound(offset, maxAlign);
			}
			// Stored so a parent can lay out this type when it is embedded.
			alignmentRequirement = maxAlign;
			fixedDataSize = offset;
			return offsets;
		}

		// Counts attributes, parsing on demand only when a connection exists.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			170,
			112,
			112,
			140
		})]
		public virtual int getNumAttrs()
		{
			// Without a connection the lazy init is skipped and attrTypes must already be set.
			if (null == attrTypes && null != connection)
			{
				init(connection);
			}
			return attrTypes.Length;
		}

		// Returns the attribute at a 0-based index, unlike the 1-based name and type-name
		// accessors.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			170,
			120,
			112,
			140
		})]
		public virtual OracleType getAttrTypeAt(int index)
		{
			if (null == attrTypes && null != connection)
			{
				init(connection);
			}
			return attrTypes[index];
		}

		// Gives -1 until generateLDSrec has run for this type.
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public virtual int getAlignmentReq()
		{
			return alignmentRequirement;
		}

		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public virtual long getFixedDataSize()
		{
			return fixedDataSize;
		}

		// Reads this ADT's attribute records from the reader until an end opcode, then applies
		// pending patches if this is the outermost ADT.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			162,
			171,
			103,
			130,
			108,
			236,
			70,
			238,
			74,
			135,
			139,
			201,
			138,
			135,
			167,
			145,
			108
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public override void parseTDSrec(TDSReader tds)
		{
			java.util.Vector vector = new java.util.Vector(5);
			// This ADT takes the reader's current null slot and LDS index; unpickle80rec uses both
			// to find its null flag and data start.
			nullOffset = tds.nullOffset;
			ldsOffset = tds.ldsOffset;
			// Advancing nullOffset before reading children reserves one null slot for the ADT
			// itself ahead of its attributes.
			tds.nullOffset++;
			// Child positions restart at 1 for each ADT.
			idx = 1;
			OracleType nextTypeObject;
			// getNextTypeObject returns null on KOPT_OP_ENDEMBADT (40) or KOPT_OP_ENDADT (42),
			// which ends the loop.
			while ((nextTypeObject = getNextTypeObject(tds)) != null)
			{
				vector.addElement(nextTypeObject);
			}
			
			// Only the outer ADT ends with ENDADT, so patches are applied once, after every record
			// has been read.
			if (opcode == KOPT_OP_ENDADT)
			{
				endOfAdt = true;
				applyTDSpatches(tds);
			}
			// The vector is copied into an array of its exact size; zero attributes give an empty
			// array, not null.
			attrTypes = new OracleType[vector.size()];
			vector.copyInto(attrTypes);
		}

		// Reads the next opcode and builds, parses and returns the matching attribute type, or
		// null at an end marker.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			163,
			136,
			141,
			202,
			130,
			202,
			136,
			106,
			234,
			77,
			255,
			160,
			103,
			71,
			226,
			69,
			134,
			135,
			142,
			226,
			69,
			174,
			135,
			142,
			226,
			69,
			141,
			135,
			142,
			226,
			69,
			153,
			102,
			135,
			142,
			226,
			69,
			136,
			136,
			142,
			227,
			69,
			136,
			136,
			142,
			227,
			69,
			136,
			136,
			142,
			227,
			69,
			135,
			136,
			142,
			227,
			69,
			135,
			136,
			142,
			227,
			69,
			135,
			136,
			142,
			227,
			69,
			135,
			136,
			142,
			227,
			69,
			153,
			136,
			142,
			227,
			69,
			141,
			136,
			142,
			227,
			69,
			135,
			136,
			142,
			227,
			69,
			141,
			232,
			79,
			112,
			148,
			142,
			227,
			69,
			141,
			136,
			142,
			227,
			69,
			141,
			136,
			142,
			227,
			69,
			141,
			136,
			142,
			227,
			69,
			141,
			136,
			142,
			227,
			69,
			141,
			136,
			142,
			227,
			69,
			185,
			141,
			136,
			142,
			227,
			69,
			185,
			141,
			136,
			142,
			227,
			84,
			130,
			191,
			7
		})]
		internal virtual OracleType getNextTypeObject(TDSReader tds)
		{
			// Subtype markers are skipped, and each EMBADT_INFO opcode consumes one flags byte,
			// before an attribute opcode is reached.
			while (true)
			{
				opcode = (sbyte)tds.readByte();
				if (opcode == KOPT_OP_SUBTYPE_MARKER)
				{
					continue;
				}
				// Any opcode other than SUBTYPE_MARKER and EMBADT_INFO leaves the loop and goes to
				// the switch.
				if (opcode != KOPT_OP_EMBADT_INFO)
				{
					break;
				}
				// The info flags are checked with TDS version 3 rules; a Java-object bit marks
				// this ADT, not the child.
				int embeddedFlags = (sbyte)tds.readByte();
				if (tds.isJavaObject(3, (byte)embeddedFlags))
				{
					setStatusBits(S_JAVA_OBJECT);
				}
			}
			// Cases follow the KOPM_OTS_* codes: each creates the child type, lets it consume its
			// own TDS record, and advances idx.
			switch (opcode)
			{
			// 40 and 42 are the end-of-embedded-ADT and end-of-ADT opcodes; opcode keeps the value
			// so parseTDSrec can tell them apart.
			case 40:
			case 42:
				return null;
			case 2:
			{
				OracleTypeDATE oracleTypeDATE = new OracleTypeDATE();
				oracleTypeDATE.parseTDSrec(tds);
				idx++;
				return oracleTypeDATE;
			}
			case 7:
			{
				OracleTypeCHAR oracleTypeCHAR = new OracleTypeCHAR(connection, 12);
				oracleTypeCHAR.parseTDSrec(tds);
				idx++;
				return oracleTypeCHAR;
			}
			case 1:
			{
				OracleTypeCHAR oracleTypeCHAR = new OracleTypeCHAR(connection, 1);
				oracleTypeCHAR.parseTDSrec(tds);
				idx++;
				return oracleTypeCHAR;
			}
			// 39 starts an embedded ADT: it gets this as parent and the current position, shares
			// the format descriptor, and is marked embedded before it parses its own records.
			case 39:
			{
				// Passing fdo runs initEndianess on the child, so fdo must be set by now.
				OracleTypeADT oracleTypeADT = new OracleTypeADT(this, idx, connection, fdo);
				oracleTypeADT.setEmbeddedADT();
				oracleTypeADT.parseTDSrec(tds);
				idx++;
				return oracleTypeADT;
			}
			case 6:
			{
				OracleTypeNUMBER oracleTypeNUMBER = new OracleTypeNUMBER(2);
				oracleTypeNUMBER.parseTDSrec(tds);
				idx++;
				return oracleTypeNUMBER;
			}
			case 3:
			{
				OracleTypeNUMBER oracleTypeNUMBER = new OracleTypeNUMBER(3);
				oracleTypeNUMBER.parseTDSrec(tds);
				idx++;
				return oracleTypeNUMBER;
			}
			case 4:
			{
				OracleTypeNUMBER oracleTypeNUMBER = new OracleTypeNUMBER(8);
				oracleTypeNUMBER.parseTDSrec(tds);
				idx++;
				return oracleTypeNUMBER;
			}
			case 5:
			{
				OracleTypeFLOAT oracleTypeFLOAT = new OracleTypeFLOAT();
				oracleTypeFLOAT.parseTDSrec(tds);
				idx++;
				return oracleTypeFLOAT;
			}
			case 37:
			{
				OracleTypeBINARY_FLOAT oracleTypeBINARY_FLOAT = new OracleTypeBINARY_FLOAT();
				oracleTypeBINARY_FLOAT.parseTDSrec(tds);
				idx++;
				return oracleTypeBINARY_FLOAT;
			}
			case 45:
			{
				OracleTypeBINARY_DOUBLE oracleTypeBINARY_DOUBLE = new OracleTypeBINARY_DOUBLE();
				oracleTypeBINARY_DOUBLE.parseTDSrec(tds);
				idx++;
				return oracleTypeBINARY_DOUBLE;
			}
			case 8:
			{
				OracleTypeSINT32 oracleTypeSINT = new OracleTypeSINT32();
				oracleTypeSINT.parseTDSrec(tds);
				idx++;
				return oracleTypeSINT;
			}
			case 9:
			{
				OracleTypeREF.eca();
				OracleTypeREF oracleTypeREF = new OracleTypeREF(this, idx, connection);
				oracleTypeREF.parseTDSrec(tds);
				idx++;
				return oracleTypeREF;
			}
			case 31:
			{
				OracleTypeBFILE oracleTypeBFILE = new OracleTypeBFILE(connection);
				oracleTypeBFILE.parseTDSrec(tds);
				idx++;
				return oracleTypeBFILE;
			}
			case 19:
			{
				OracleTypeRAW oracleTypeRAW = new OracleTypeRAW();
				oracleTypeRAW.parseTDSrec(tds);
				idx++;
				return oracleTypeRAW;
			}
			case 29:
			{
				OracleTypeCLOB oracleTypeCLOB = new OracleTypeCLOB(connection);
				oracleTypeCLOB.parseTDSrec(tds);
				// The character form of a CLOB attribute is looked up on the connection only for a
				// named type and only while the main records are being read, not during patching.
				if (null != sqlName && !endOfAdt)
				{
					connection.getForm(this, oracleTypeCLOB, idx);
				}
				idx++;
				return oracleTypeCLOB;
			}
			case 30:
			{
				OracleTypeBLOB oracleTypeBLOB = new OracleTypeBLOB(connection);
				oracleTypeBLOB.parseTDSrec(tds);
				idx++;
				return oracleTypeBLOB;
			}
			case 21:
			{
				OracleTypeTIMESTAMP oracleTypeTIMESTAMP = new OracleTypeTIMESTAMP(connection);
				oracleTypeTIMESTAMP.parseTDSrec(tds);
				idx++;
				return oracleTypeTIMESTAMP;
			}
			case 23:
			{
				OracleTypeTIMESTAMPTZ oracleTypeTIMESTAMPTZ = new OracleTypeTIMESTAMPTZ(connection);
				oracleTypeTIMESTAMPTZ.parseTDSrec(tds);
				idx++;
				return oracleTypeTIMESTAMPTZ;
			}
			case 33:
			{
				OracleTypeTIMESTAMPLTZ oracleTypeTIMESTAMPLTZ = new OracleTypeTIMESTAMPLTZ(connection);
				oracleTypeTIMESTAMPLTZ.parseTDSrec(tds);
				idx++;
				return oracleTypeTIMESTAMPLTZ;
			}
			case 24:
			{
				OracleTypeINTERVAL oracleTypeINTERVAL = new OracleTypeINTERVAL(connection);
				oracleTypeINTERVAL.parseTDSrec(tds);
				idx++;
				return oracleTypeINTERVAL;
			}
			case 28:
			{
				OracleTypeCOLLECTION.dxr();
				OracleTypeCOLLECTION oracleTypeCOLLECTION = new OracleTypeCOLLECTION(this, idx, connection);
				// Collections and UPTs inherit this type's byte order before parsing.
				oracleTypeCOLLECTION.bigEndian = bigEndian;
				oracleTypeCOLLECTION.parseTDSrec(tds);
				idx++;
				return oracleTypeCOLLECTION;
			}
			case 27:
			{
				OracleTypeUPT.edv();
				OracleTypeUPT oracleTypeUPT = new OracleTypeUPT(this, idx, connection);
				oracleTypeUPT.bigEndian = bigEndian;
				oracleTypeUPT.parseTDSrec(tds);
				idx++;
				return oracleTypeUPT;
			}
			// Unknown opcodes raise error 48 with the opcode; the return after it only satisfies
			// the compiler's flow rules.
			default:
				oracle.jdbc.driver.DatabaseError.throwSqlException(48, new java.lang.StringBuffer().append("get_next_type: ").append(opcode).toString());
				return null;
			}
		}

		// Resolves the patches the reader collected while parsing, replacing placeholder
		// attributes with fully parsed types.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			162,
			220,
			135,
			230,
			70,
			136,
			135,
			230,
			69,
			136,
			136,
			255,
			3,
			69,
			231,
			71,
			103,
			130,
			136,
			251,
			69,
			223,
			0,
			103,
			149,
			110,
			173,
			197,
			103,
			130,
			136,
			218,
			222,
			104,
			168,
			226,
			70,
			232,
			70,
			228,
			69,
			201,
			176,
			172,
			140
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		private void applyTDSpatches(TDSReader tds)
		{
			// Patches are taken one at a time until the reader has none left.
			TDSPatch nextPatch = tds.getNextPatch();
			while (nextPatch != null)
			{
				// Each patch first moves the reader to the place where its type data begins.
				tds.moveToPatchPos(nextPatch);
				int type = nextPatch.getType();
				if (type == REGULAR_PATCH)
				{
					// One leading byte is consumed and ignored before the type code is examined.
					tds.readByte();
					// The patch's type code is cast to a signed byte; -6 and -5 mean a nested ADT,
					// and -6 also has an extra long before the nested TDS.
					int uptTypeCode = (sbyte)nextPatch.getUptTypeCode();
					if (uptTypeCode == -6)
					{
						// This long is read only to move past it.
						tds.readLong();
					}
					if (uptTypeCode == -6 || uptTypeCode == -5)
					{
						OracleNamedType owner = nextPatch.getOwner();
						OracleTypeADT oracleTypeADT;
						// A named owner gives a top-level style type; otherwise the new type is
						// placed under the owner's parent and position.
						if (owner.hasName())
						{
							oracleTypeADT = new OracleTypeADT(owner.getFullName(), connection, fdo);
						}
						else
						{
							oracleTypeADT = new OracleTypeADT(owner.getParent(), owner.getOrder(), connection, fdo);
						}
						// Marked as UPT, which clears the other role bits so it is not treated as
						// top level.
						oracleTypeADT.setUptADT();
						// The nested TDS is parsed from the reader's current absolute position in
						// the shared buffer, with its own reader.
						TDSReader tDSReader = oracleTypeADT.parseTDS(tds.tds(), tds.absoluteOffset());
						// The main reader is advanced by the nested reader's final offset, so both
						// stay in step.
						tds.skipBytes((int)tDSReader.offset());
						// cleanup may return a collection or opaque type in place of the wrapper
						// ADT.
						nextPatch.apply(oracleTypeADT.cleanup());
					}
					else if (uptTypeCode == KOTTCOPQ)
					{
						// Opaque patches parse their record straight from the main reader. Any
						// code besides -6, -5 and 58 raises error 1.
						OracleNamedType owner = nextPatch.getOwner();
						OracleTypeOPAQUE oracleTypeOPAQUE;
						if (owner.hasName())
						{
							OracleTypeOPAQUE.ebz();
							oracleTypeOPAQUE = new OracleTypeOPAQUE(owner.getFullName(), connection);
						}
						else
						{
							OracleTypeOPAQUE.ebz();
							oracleTypeOPAQUE = new OracleTypeOPAQUE(owner.getParent(), owner.getOrder(), connection);
						}
						// Parsed with the owner's name, or with the owner's parent and position
						// when the owner has no name.
						oracleTypeOPAQUE.parseTDSrec(tds);
						nextPatch.apply(oracleTypeOPAQUE);
					}
					else
					{
						oracle.jdbc.driver.DatabaseError.throwSqlException(1);
					}
				}
				else if (type == SIMPLE_PATCH)
				{
					// A simple patch holds one type record; the opcode read for it goes to apply
					// together with the type.
					OracleType nextTypeObject = getNextTypeObject(tds);
					nextPatch.apply(nextTypeObject, opcode);
				}
				else
				{
					oracle.jdbc.driver.DatabaseError.throwSqlException(47, "parseTDS");
				}
				// Patch kinds other than REGULAR_PATCH and SIMPLE_PATCH raised error 47 above.
				nextPatch = tds.getNextPatch();
			}
		}
		
		// Builds a top-level type by name and sets its byte order from the given format
		// descriptor.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			104,
			202,
			135,
			103
		})]
		public OracleTypeADT(string sqlString, java.sql.Connection connection, byte[] formatDescriptor)
			: this(sqlString, connection)
		{
			fdo = formatDescriptor;
			// The descriptor must be non-null and long enough for the flags index, or the lookup
			// in initEndianess fails.
			initEndianess(formatDescriptor);
		}

		// Builds a child type and sets its byte order from the format descriptor;
		// getNextTypeObject and applyTDSpatches use it.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160,
			67,
			235,
			69,
			136,
			104
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public OracleTypeADT(OracleTypeADT parentType, int order, java.sql.Connection connection, byte[] formatDescriptor)
			: this(parentType, order, connection)
		{
			fdo = formatDescriptor;
			initEndianess(formatDescriptor);
		}

		// Marks the type as a UPT; the -16 mask clears the low four role bits first, so S_TOP and
		// S_EMBEDDED are dropped.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			170,
			153,
			105
		})]
		internal virtual void setUptADT()
		{
			maskAndSetStatusBits(-16, 4);
		}

		// Copies identity and layout fields from another ADT by reference, so arrays such as toid,
		// fdo and lds end up shared. Attribute types are not copied, so the receiver keeps its own
		// children.
		[LineNumberTable(new byte[]
		{
			163,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108
		})]
		internal virtual void copy_properties(OracleTypeADT oracleTypeADT)
		{
			sqlName = oracleTypeADT.sqlName;
			parent = oracleTypeADT.parent;
			idx = oracleTypeADT.idx;
			connection = oracleTypeADT.connection;
			lds = oracleTypeADT.lds;
			toid = oracleTypeADT.toid;
			fdo = oracleTypeADT.fdo;
			tdsVersion = oracleTypeADT.tdsVersion;
			typeVersion = oracleTypeADT.typeVersion;
			tdoCState = oracleTypeADT.tdoCState;
			nullOffset = oracleTypeADT.nullOffset;
			bigEndian = oracleTypeADT.bigEndian;
			endOfAdt = oracleTypeADT.endOfAdt;
		}

		// Marks the type as embedded, clearing the other role bits; isFinalType treats embedded
		// types as final.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			170,
			148,
			105
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		internal virtual void setEmbeddedADT()
		{
			maskAndSetStatusBits(-16, 2);
		}

		// Pickles a STRUCT into a new byte image and also stores the image on the datum.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			167,
			70,
			134,
			102,
			137,
			167,
			135
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public virtual byte[] pickle81(oracle.sql.Datum oracleDatum)
		{
			PickleContext pickleContext = new PickleContext();
			pickleContext.initStream();
			pickle81(pickleContext, oracleDatum);
			byte[] image = pickleContext.stream2Bytes();
			// The datum keeps a reference to the same array that is returned.
			oracleDatum.setShareBytes(image);
			return image;
		}

		// Decodes an image into a STRUCT, choosing the format from the first byte; a null image
		// gives null.
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[]
		{
			165,
			21,
			99,
			130,
			202,
			136,
			245,
			71,
			177
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public virtual oracle.sql.Datum _unlinearize(byte[] image, long offset, oracle.sql.Datum oracleDatum, int style, java.util.Map map)
		{
			if (image == null)
			{
				return null;
			}
			// The first byte marks an 8.1 image. Decoding starts at format 1, the full attribute
			// decode, and expects a STRUCT or null as the target.
			if (PickleContext.is81format((byte)image[0]))
			{
				PickleContext pickleContext = new PickleContext(image, offset);
				return unpickle81(pickleContext, (oracle.sql.STRUCT)oracleDatum, 1, style, map);
			}
			// Older images go through UnpickleContext with this type's byte order; the offset is
			// narrowed to int.
			UnpickleContext unpickleContext = new UnpickleContext(image, (int)offset, null, null, bigEndian);
			return unpickle80(unpickleContext, (oracle.sql.STRUCT)oracleDatum, 1, style, map);
		}

		// Decodes an 8.1 image: header checks, optional prefix, then the attributes, in the way
		// the format argument selects.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			166,
			25,
			98,
			168,
			136,
			106,
			171,
			106,
			235,
			69,
			104,
			171,
			246,
			69,
			175,
			197,
			136,
			138,
			131,
			136,
			175,
			111,
			103,
			169,
			197,
			166,
			138,
			131,
			136,
			207,
			178,
			246,
			69,
			138,
			138,
			25,
			232,
			70,
			168,
			194,
			138,
			138,
			20,
			232,
			69,
			168,
			226,
			70,
			230,
			72
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		protected internal virtual oracle.sql.STRUCT unpickle81(PickleContext pickleContext, oracle.sql.STRUCT structValue, int format, int style, java.util.Map map)
		{
			oracle.sql.STRUCT result = structValue;
			// The start offset is kept so format 3 can record where the whole image begins.
			long offset = pickleContext.offset();
			int imageFlags = (sbyte)pickleContext.readByte();
			if (!PickleContext.is81format((byte)imageFlags))
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(1, "Image is not in 8.1 format");
			}
			// A collection image is rejected with error 1 before any further bytes are read.
			if (PickleContext.isCollectionImage_pctx((byte)imageFlags))
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(1, "Image is a collection image, expecting ADT");
			}
			// An unrecognised image version is also error 1.
			if (!pickleContext.readAndCheckVersion())
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(1, "Image version is not recognized");
			}
			switch (format)
			{
			// Format 3 keeps the image bytes on the STRUCT instead of decoding its attributes.
			case 3:
			{
				// The image length is read before the prefix so the end position can be computed
				// from offset.
				long length = pickleContext.readLength();
				result = unpickle81Prefix(pickleContext, result, (byte)imageFlags);
				if (result == null)
				{
					oracle.sql.StructDescriptor structDescriptor = createStructDescriptor();
					result = createByteSTRUCT(structDescriptor, null);
				}
				// The STRUCT records the start and length of the image, and the reader jumps past
				// it.
				result.setImage(pickleContext.image(), offset, 0);
				result.setImageLength(length);
				// Example: an image starting at offset 10 with length 40 leaves the reader at 50.
				pickleContext.skipTo(offset + length);
				break;
			}
			// Format 9 only skips the image; the 2 subtracted from the length covers bytes already
			// read here.
			case 9:
				// With format 9 the passed-in STRUCT, possibly null, is returned unchanged.
				pickleContext.skipBytes(pickleContext.readLength(true) - 2);
				break;
			// Full decode: the prefix may swap the descriptor to a subtype found through the TOID,
			// so the attribute list is taken from the resulting STRUCT's descriptor, not from
			// this.
			default:
			{
				pickleContext.skipLength();
				result = unpickle81Prefix(pickleContext, result, (byte)imageFlags);
				if (null == result)
				{
					oracle.sql.StructDescriptor structDescriptor = createStructDescriptor();
					result = createByteSTRUCT(structDescriptor, null);
				}
				// The subtype's own attribute types are used, so the subtype's extra attributes
				// are decoded too.
				OracleType[] types = result.getDescriptor().getOracleTypeADT().getAttrTypes();
				switch (style)
				{
				// Style 1 fills Datum values, style 2 fills Java objects; other styles raise error
				// 1.
				case 1:
				{
					oracle.sql.Datum[] datums = new oracle.sql.Datum[types.Length];
					for (int i = 0; i < types.Length; i++)
					{
						datums[i] = (oracle.sql.Datum)types[i].unpickle81rec(pickleContext, style, map);
					}
					result.setDatumArray(datums);
					break;
				}
				// In style 2 each attribute is converted by its type's unpickle81rec, with map
				// passed on for custom mappings.
				case 2:
				{
					object[] objects = new object[types.Length];
					for (int i = 0; i < types.Length; i++)
					{
						objects[i] = types[i].unpickle81rec(pickleContext, style, map);
					}
					result.setObjArray(objects);
					break;
				}
				default:
					oracle.jdbc.driver.DatabaseError.throwSqlException(1);
					break;
				}
				break;
			}
			}
			return result;
		}

		// Decodes an older-format image with the same format choices as unpickle81, using the
		// flattened layout for the full decode.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			165,
			73,
			130,
			132,
			131,
			135,
			174,
			245,
			74,
			135,
			133,
			130,
			133,
			136,
			130,
			196,
			106,
			136,
			162,
			135,
			104,
			104,
			104,
			236,
			73,
			133,
			223,
			1,
			245,
			69,
			77,
			115,
			130
		})]
		protected internal virtual oracle.sql.STRUCT unpickle80(UnpickleContext uc, oracle.sql.STRUCT structValue, int format, int style, java.util.Map map)
		{
			oracle.sql.STRUCT result = structValue;
			// Format 3 records where the image starts before the length is read.
			if (format == 3)
			{
				if (result == null)
				{
					oracle.sql.StructDescriptor structDescriptor = createStructDescriptor();
					result = createByteSTRUCT(structDescriptor, null);
				}
				result.setImage(uc.image(), uc.absoluteOffset(), 0);
			}
			// A length of 0 means a null object and gives null, even for a STRUCT that was passed
			// in.
			long length = uc.readLong();
			if (0L == length)
			{
				return null;
			}
			if (format == 9)
			{
				uc.skipBytes((int)length);
				return result;
			}
			// Format 3 keeps length + 4 so the 4-byte length field itself is included: a length of
			// 60 gives an image length of 64.
			if (format == 3)
			{
				result.setImageLength(length + 4);
				uc.skipBytes((int)length);
				return result;
			}
			// One byte is skipped and one byte is read and discarded before the null map.
			uc.skipBytes(1);
			uc.readByte();
			// The null map has one flag per null slot, in the order parseTDSrec assigned them.
			bool[] nulls = unpickle_nulls(uc);
			// dataLength covers the fixed data area; endOffset is where the reader must finish.
			long dataLength = uc.readLong();
			long endOffset = uc.offset() + dataLength;
			try
			{
				// Slot 0 belongs to the top-level object; if it is set the whole value is null and
				// the STRUCT passed in is returned.
				if (!nulls[0])
				{
					UnpickleContext dataContext = new UnpickleContext(uc.image(), uc.absoluteOffset(), nulls, getLdsOffsetArray(), bigEndian);
					return unpickle80rec(dataContext, result, style, map);
				}
				// No attribute values are decoded in that case.
				return result;
			}
			finally
			{
				// finally moves the reader past the data even when decoding returns early or
				// throws.
				uc.skipTo(endOffset);
			}
		}

		// Creates a STRUCT backed by an image, or a JAVA_STRUCT when this type is a Java object.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			169,
			86,
			107,
			144
		})]
		internal virtual oracle.sql.STRUCT createByteSTRUCT(oracle.sql.StructDescriptor structDescriptor, byte[] image)
		{
			if (0 != (statusBits & S_JAVA_OBJECT))
			{
				return new oracle.sql.JAVA_STRUCT(structDescriptor, image, connection);
			}
			return new oracle.sql.STRUCT(structDescriptor, image, connection);
		}

		// Reads the null map: four bytes are skipped, then a length-prefixed byte array whose
		// first two bytes are ignored, and every remaining byte holds four 2-bit entries.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			165,
			239,
			135,
			199,
			140,
			130,
			135,
			110,
			136,
			108,
			229,
			58,
			230,
			73
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		private bool[] unpickle_nulls(UnpickleContext uc)
		{
			// These four bytes are skipped, not interpreted.
			uc.skipBytes(4);
			byte[] nullBytes = uc.readLengthBytes();
			// Example: a 4-byte array leaves 2 data bytes, so 8 entries.
			bool[] nulls = new bool[(nullBytes.Length - 2) * 4];
			int bits = 0;
			for (int i = 0; i < nulls.Length; i++)
			{
				if (0 == i % 4)
				{
					// A new byte is loaded at every fourth entry; the low two bits come first.
					bits = (int)((sbyte)nullBytes[2 + i / 4]);
				}
				// An entry is null when either of its two bits is set: a byte of 0x0C gives false,
				// true, false, false.
				nulls[i] = 0 != (bits & 3);
				bits = (int)((sbyte)(bits >> 2));
			}
			return nulls;
		}

		// Returns the flattened offset table, building it on first use when a connection exists.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			170,
			93,
			144,
			134
		})]
		internal virtual long[] getLdsOffsetArray()
		{
			// Locks the connection when there is one, otherwise only this; then this, in line with
			// initMetadata.
			lock (null != connection ? (object)connection : this)
			{
				lock (this)
				{
					// With no connection the table is not built and the current value, possibly
					// null, is returned.
					if (null == ldsOffsetArray && null != connection)
					{
						generateLDS();
					}
					return ldsOffsetArray;
				}
			}
		}

		// Decodes this ADT's attributes from an older image's fixed data area, returning null when
		// its null flag is set.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			165,
			172,
			110,
			130,
			147,
			103,
			130,
			131,
			135,
			174,
			245,
			69,
			167,
			200,
			251,
			60,
			232,
			72,
			167,
			194,
			168,
			200,
			247,
			60,
			232,
			72,
			168,
			162,
			198
		})]
		private oracle.sql.STRUCT unpickle80rec(UnpickleContext uc, oracle.sql.STRUCT structValue, int style, java.util.Map map)
		{
			// The null slot for this ADT was fixed in parseTDSrec, so nested ADTs check their own
			// slot.
			if (uc.isNull(nullOffset))
			{
				return null;
			}
			// Jumps to this ADT's first leaf offset in the flattened table before its attributes
			// are read.
			uc.skipTo(uc.ldsOffsets[ldsOffset]);
			int numAttrs = getNumAttrs();
			oracle.sql.STRUCT result = structValue;
			if (result == null)
			{
				oracle.sql.StructDescriptor structDescriptor = createStructDescriptor();
				result = createByteSTRUCT(structDescriptor, null);
			}
			// Style 1 builds Datum values, style 2 Java objects; each attribute is read with
			// format 1.
			switch (style)
			{
			case 1:
			{
				oracle.sql.Datum[] datums = new oracle.sql.Datum[numAttrs];
				for (int i = 0; i < numAttrs; i++)
				{
					datums[i] = (oracle.sql.Datum)getAttrTypeAt(i).unpickle80rec(uc, 1, style, map);
				}
				result.setDatumArray(datums);
				break;
			}
			case 2:
			{
				object[] objects = new object[numAttrs];
				for (int i = 0; i < numAttrs; i++)
				{
					objects[i] = getAttrTypeAt(i).unpickle80rec(uc, 1, style, map);
				}
				result.setObjArray(objects);
				break;
			}
			default:
				oracle.jdbc.driver.DatabaseError.throwSqlException(1);
				break;
			}
			return result;
		}

		// Attribute-level entry for older images: the ADT is decoded as a STRUCT and then
		// converted for the requested style.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			165,
			157,
			140
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		protected internal override object unpickle80rec(UnpickleContext uc, int format, int style, java.util.Map map)
		{
			// The STRUCT is always decoded as style 1 first; toObject applies the style
			// afterwards.
			oracle.sql.STRUCT structValue = unpickle80rec(uc, null, 1, map);
			return toObject(structValue, style, map);
		}

		// Converts a decoded STRUCT to the form a style asks for: style 1 returns it, style 2
		// calls toJdbc with the map, and others raise error 1.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			168,
			4,
			210,
			162,
			99,
			234,
			72,
			230,
			70
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		private object toObject(oracle.sql.STRUCT structValue, int style, java.util.Map map)
		{
			switch (style)
			{
			case 1:
				return structValue;
			case 2:
			{
				// A null STRUCT in style 2 gives null.
				if (structValue != null)
				{
					return structValue.toJdbc(map);
				}
				break;
			}
			default:
				oracle.jdbc.driver.DatabaseError.throwSqlException(1);
				break;
			}
			return null;
		}

		// Reads the optional prefix of an 8.1 image. When it holds a TOID, the STRUCT is given the
		// descriptor of the type that OID names, which is how subtypes are recognised.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			157,
			205,
			68,
			130,
			141,
			143,
			232,
			71,
			103,
			137,
			135,
			135,
			168,
			172,
			132,
			106,
			143,
			212,
			99,
			145,
			168,
			132,
			167,
			103,
			135,
			167
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		protected internal virtual oracle.sql.STRUCT unpickle81Prefix(PickleContext pickleContext, oracle.sql.STRUCT structValue, byte imageFlags)
		{
			oracle.sql.STRUCT result = structValue;
			if (PickleContext.hasPrefix(imageFlags))
			{
				// The prefix length is read first so the reader can jump to its end whatever
				// fields were present.
				long endOffset = pickleContext.readLength() + pickleContext.absoluteOffset();
				int prefixFlags = (sbyte)pickleContext.readByte();
				// Bits 0x0C choose what identifies the type: 4 means a TOID, 8 and 12 are other
				// kinds that are rejected below with error 23.
				int toidKind = (sbyte)(prefixFlags & 12);
				int hasToid = (toidKind == 4) ? 1 : 0;
				int hasTobjn = (toidKind == 8) ? 1 : 0;
				int hasTdo = (toidKind == 12) ? 1 : 0;
				// Bit 0x10 means a version number follows the type id.
				int hasVersionNumber = 0 == (prefixFlags & 16) ? 0 : 1;
				if (0 != hasToid)
				{
					// A TOID is 16 bytes; toid2typename maps it to a type name and the descriptor
					// is looked up by that name.
					byte[] typeOid = pickleContext.readBytes(16);
					string typeName = toid2typename(connection, typeOid);
					// Without a target STRUCT a new one is created; otherwise its descriptor is
					// replaced.
					oracle.sql.StructDescriptor sqlType = (oracle.sql.StructDescriptor)oracle.sql.TypeDescriptor.getTypeDescriptor(typeName, connection);
					if (result == null)
					{
						result = createByteSTRUCT(sqlType, null);
					}
					else
					{
						result.setDescriptor(sqlType);
					}
				}
				if (0 != hasVersionNumber)
				{
					pickleContext.readLength();
				}
				// Uses the flags read above; the rejection happens after the TOID and version are
				// read.
				if ((hasTobjn | hasTdo) != 0)
				{
					oracle.jdbc.driver.DatabaseError.throwSqlException(23);
				}
				// Unknown trailing prefix bytes are skipped.
				pickleContext.skipTo(endOffset);
			}
			return result;
		}

		// Decodes an ADT value whose flags byte is already read, with special handling of the
		// first attribute when the null marker belongs to an embedded ADT.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			157,
			181,
			136,
			167,
			103,
			111,
			105,
			194,
			110,
			104,
			106,
			150,
			138,
			156,
			142,
			165,
			173,
			136,
			139,
			136,
			106,
			244,
			61,
			232,
			70,
			137
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		private oracle.sql.STRUCT unpickle81datum(PickleContext pickleContext, byte flags, byte depth)
		{
			int numAttrs = getNumAttrs();
			oracle.sql.StructDescriptor sqlType = createStructDescriptor();
			oracle.sql.STRUCT sTRUCT = createByteSTRUCT(sqlType, null);
			// The null flags refer to the first attribute, which is the embedded ADT when an
			// immediately-embedded null was written.
			OracleType attrTypeAt = getAttrTypeAt(0);
			oracle.sql.Datum oracleDatum;
			// The depth counts how far down the null lies: depth 1 means the first attribute
			// itself is null.
			if (PickleContext.isImmediatelyEmbeddedNull(flags) && depth == 1)
			{
				oracleDatum = null;
			}
			else if (PickleContext.isImmediatelyEmbeddedNull(flags))
			{
				// A deeper depth recurses into the first attribute with depth one less, building
				// the outer STRUCTs down to the null one.
				oracleDatum = ((OracleTypeADT)attrTypeAt).unpickle81datum(pickleContext, flags, (byte)(depth - 1));
			}
			else if (PickleContext.isElementNull(flags))
			{
				// An element-null first attribute that is itself an object type (codes 2002 or
				// 2008) still gets a STRUCT whose own first attribute is null.
				if (attrTypeAt.getTypeCode() == 2002 || attrTypeAt.getTypeCode() == 2008)
				{
					oracleDatum = attrTypeAt.unpickle81datumAsNull(pickleContext, flags, depth);
				}
				else
				{
					oracleDatum = null;
				}
			}
			else
			{
				oracleDatum = (oracle.sql.Datum)attrTypeAt.unpickle81rec(pickleContext, flags, 1, null);
			}
			oracle.sql.Datum[] datums = new oracle.sql.Datum[numAttrs];
			datums[0] = oracleDatum;
			// Attributes after the first are read normally with style 1.
			for (int i = 1; i < datums.Length; i++)
			{
				attrTypeAt = getAttrTypeAt(i);
				datums[i] = (oracle.sql.Datum)attrTypeAt.unpickle81rec(pickleContext, 1, null);
			}
			sTRUCT.setDatumArray(datums);
			return sTRUCT;
		}

		// Writes a complete 8.1 image (header, prefix, attributes) and patches the total length
		// into the header.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			167,
			89,
			105,
			162,
			143,
			106,
			140,
			136
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		protected internal override int pickle81(PickleContext pickleContext, oracle.sql.Datum oracleDatum)
		{
			// The length field sits two bytes after the start of the header.
			int lengthOffset = pickleContext.offset() + 2;
			int length = 0;
			// The header records whether a prefix follows, using the same rule pickle81Prefix
			// uses.
			length += pickleContext.writeImageHeader(shouldHavePrefix());
			length += pickle81Prefix(pickleContext);
			length += pickle81rec(pickleContext, oracleDatum, 0);
			// The length is patched in after all parts are written, because the attribute length
			// is not known in advance.
			pickleContext.patchImageLen(lengthOffset, length);
			return length;
		}

		// A prefix is needed when the type has a version above 1 or needs a TOID; since needsToid
		// already includes hasVersion, this gives the same answer as needsToid.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(2022)]
		private bool shouldHavePrefix()
		{
			bool result;
			if (!hasVersion() && !needsToid())
			{
				result = false;
			}
			else
			{
				result = true;
			}
			return result;
		}

		// Writes the prefix (length, flags byte, optional TOID, optional version) and returns the
		// bytes written, or 0 with no prefix.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			167,
			124,
			139,
			98,
			98,
			130,
			136,
			106,
			164,
			136,
			133,
			109,
			134,
			164,
			136,
			139,
			104,
			143,
			136,
			109,
			145,
			175,
			162
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		protected internal virtual int pickle81Prefix(PickleContext pickleContext)
		{
			if (shouldHavePrefix())
			{
				// Flag 1 is always set; the length counts the flags byte.
				int prefixFlags = 1;
				int prefixLength = 1;
				if (needsToid())
				{
					// getTOID may trigger a metadata load when the OID is not yet known.
					prefixLength += getTOID().Length;
					prefixFlags |= 4;
				}
				if (hasVersion())
				{
					prefixFlags |= 16;
					// Versions up to KOPI20_LN_MAXV are written as 2 bytes, larger ones as 5.
					// Example: a 16-byte TOID plus a small version gives 1 + 16 + 2 = 19.
					if (typeVersion > PickleContext.KOPI20_LN_MAXV)
					{
						prefixLength += 5;
					}
					else
					{
						prefixLength += 2;
					}
				}
				// Flags 4 and 16 match the bits unpickle81Prefix reads back.
				int written = pickleContext.writeLength(prefixLength);
				written += pickleContext.writeData((byte)prefixFlags);
				if (needsToid())
				{
					written += pickleContext.writeData(toid);
				}
				if (hasVersion())
				{
					if (typeVersion > PickleContext.KOPI20_LN_MAXV)
					{
						written += pickleContext.writeLength(typeVersion);
					}
					else
					{
						written += pickleContext.writeSB2(typeVersion);
					}
				}
				return written;
			}
			return 0;
		}

		// Writes the attributes of a STRUCT. A null first attribute that is a plain ADT is written
		// as an immediately-embedded null with its depth, which unpickle81datum reverses.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			167,
			175,
			130,
			104,
			155,
			108,
			99,
			98,
			137,
			254,
			72,
			130,
			133,
			100,
			141,
			203,
			246,
			69,
			135,
			201,
			133,
			251,
			70,
			206,
			235,
			69,
			251,
			70,
			246,
			71,
			238,
			28,
			233,
			105
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		private int pickle81rec(PickleContext pctx, oracle.sql.Datum oracleDatum, int depth)
		{
			int length = 0;
			// If this type never loaded metadata itself, it copies identity, OID and version from
			// the pickler held by the value's descriptor before writing.
			if (!metaDataInitialized)
			{
				copy_properties((OracleTypeADT)((oracle.sql.STRUCT)oracleDatum).getDescriptor().getPickler());
			}
			oracle.sql.Datum[] oracleAttributes = ((oracle.sql.STRUCT)oracleDatum).getOracleAttributes();
			int numAttributes = oracleAttributes.Length;
			int index = 0;
			OracleType attrTypeAt = getAttrTypeAt(0);
			// Only plain ADTs (not collections or UPTs) in first position get the depth treatment;
			// otherwise the loop starts at index 0.
			if (attrTypeAt is OracleTypeADT && !(attrTypeAt is OracleTypeCOLLECTION) && !(attrTypeAt is OracleTypeUPT))
			{
				index = 1;
				if (null == oracleAttributes[0])
				{
					// At depth 0 a null first ADT is written as an atomic null; inside a nested
					// first attribute the depth is written so the reader knows which level is
					// null.
					if (depth > 0)
					{
						length += pctx.writeImmediatelyEmbeddedElementNull((byte)depth);
					}
					else
					{
						length += pctx.writeAtomicNull();
					}
				}
				else
				{
					length += ((OracleTypeADT)attrTypeAt).pickle81rec(pctx, oracleAttributes[0], depth + 1);
				}
			}
			// The loop runs over the value's own attribute count, while types come from this
			// type's attribute list.
			while (index < numAttributes)
			{
				attrTypeAt = getAttrTypeAt(index);
				if (null == oracleAttributes[index])
				{
					// A null ADT attribute is an atomic null; a null attribute of any other type
					// is an element null.
					if (attrTypeAt is OracleTypeADT && !(attrTypeAt is OracleTypeCOLLECTION) && !(attrTypeAt is OracleTypeUPT))
					{
						length += pctx.writeAtomicNull();
					}
					else
					{
						length += pctx.writeElementNull();
					}
				}
				else if (attrTypeAt is OracleTypeADT && !(attrTypeAt is OracleTypeCOLLECTION) && !(attrTypeAt is OracleTypeUPT))
				{
					// Nested ADTs outside the first position restart at depth 1.
					length += ((OracleTypeADT)attrTypeAt).pickle81rec(pctx, oracleAttributes[index], 1);
				}
				else
				{
					length += attrTypeAt.pickle81(pctx, oracleAttributes[index]);
				}
				index++;
			}
			return length;
		}

		// Version 1 is the default and is not written into images.
		private bool hasVersion()
		{
			return typeVersion > 1;
		}

		// A TOID is needed for subtypes, for non-final types and for versioned types, since a
		// reader may otherwise pick the wrong type.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(2016)]
		private bool needsToid()
		{
			return 0 != (statusBits & S_SUB_TYPE) || 0 == (statusBits & 32) || hasVersion();
		}

		// Prints each byte twice, first as hex and then as decimal, one line each: a byte 0xFF
		// prints as "0xff " and then "255 ".
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			171,
			47,
			163,
			135,
			134,
			31,
			18,
			230,
			69,
			134,
			134,
			31,
			3,
			230,
			69,
			102
		})]
		private void printUnsignedByteArray(byte[] bytes, java.io.PrintWriter printWriter)
		{
			int length = bytes.Length;
			int[] unsignedBytes = Util.toJavaUnsignedBytes(bytes);
			int i;
			for (i = 0; i < length; i++)
			{
				printWriter.print(new java.lang.StringBuffer().append("0x").append(java.lang.Integer.toHexString(unsignedBytes[i])).append(" ").toString());
			}
			printWriter.println();
			for (i = 0; i < length; i++)
			{
				printWriter.print(new java.lang.StringBuffer().append(unsignedBytes[i]).append(" ").toString());
			}
			printWriter.println();
		}

		// Builds the flattened offset table from generateLDSrec and, through it, sets
		// fixedDataSize and alignmentRequirement.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161,
			229,
			135,
			145,
			139,
			141,
			238,
			60,
			230,
			70
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public virtual void generateLDS()
		{
			java.util.Vector vector = generateLDSrec();
			ldsOffsetArray = new long[vector.size()];
			for (int i = 0; i < vector.size(); i++)
			{
				java.lang.Integer integer = (java.lang.Integer)vector.elementAt(i);
				ldsOffsetArray[i] = integer.longValue();
			}
		}

		// Clears the bits outside mask and then sets bits, under the object lock.
		[MethodImpl(MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[]
		{
			171,
			40,
			110,
			110
		})]
		private void maskAndSetStatusBits(int mask, int bits)
		{
			statusBits &= mask;
			statusBits |= bits;
		}

		// Parameterless constructor with default state; shallowClone uses it before copying fields
		// in.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			64,
			232,
			11,
			231,
			71,
			235,
			74,
			135,
			199,
			103,
			103,
			104,
			167,
			199,
			136,
			231,
			76,
			231,
			70
		})]
		protected internal OracleTypeADT()
		{
			statusBits = 1;
			tdsVersion = -9999;
			endOfAdt = false;
			typeVersion = 1;
			lds = null;
			ldsOffsetArray = null;
			fixedDataSize = -1;
			alignmentRequirement = -1;
			attrTypes = null;
			tdoCState = 0;
			toid = null;
			idx = 1;
		}

		// Copies every field from the first ADT to the second by reference; attrTypes and the byte
		// arrays become shared.
		[LineNumberTable(new byte[]
		{
			170,
			193,
			108,
			108,
			108,
			108,
			108,
			140,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public static void shallowCopy(OracleTypeADT oracleTypeADT, OracleTypeADT oracleTypeADT2)
		{
			oracleTypeADT2.connection = oracleTypeADT.connection;
			oracleTypeADT2.sqlName = oracleTypeADT.sqlName;
			oracleTypeADT2.parent = oracleTypeADT.parent;
			oracleTypeADT2.idx = oracleTypeADT.idx;
			oracleTypeADT2.descriptor = oracleTypeADT.descriptor;
			oracleTypeADT2.statusBits = oracleTypeADT.statusBits;
			oracleTypeADT2.nullOffset = oracleTypeADT.nullOffset;
			oracleTypeADT2.ldsOffset = oracleTypeADT.ldsOffset;
			oracleTypeADT2.sizeForLds = oracleTypeADT.sizeForLds;
			oracleTypeADT2.alignForLds = oracleTypeADT.alignForLds;
			oracleTypeADT2.typeCode = oracleTypeADT.typeCode;
			oracleTypeADT2.dbTypeCode = oracleTypeADT.dbTypeCode;
			oracleTypeADT2.tdsVersion = oracleTypeADT.tdsVersion;
			oracleTypeADT2.typeVersion = oracleTypeADT.typeVersion;
			oracleTypeADT2.lds = oracleTypeADT.lds;
			oracleTypeADT2.ldsOffsetArray = oracleTypeADT.ldsOffsetArray;
			oracleTypeADT2.fixedDataSize = oracleTypeADT.fixedDataSize;
			oracleTypeADT2.alignmentRequirement = oracleTypeADT.alignmentRequirement;
			oracleTypeADT2.attrTypes = oracleTypeADT.attrTypes;
			oracleTypeADT2.sqlName = oracleTypeADT.sqlName;
			oracleTypeADT2.tdoCState = oracleTypeADT.tdoCState;
			oracleTypeADT2.toid = oracleTypeADT.toid;
			oracleTypeADT2.fdo = oracleTypeADT.fdo;
			oracleTypeADT2.charSetId = oracleTypeADT.charSetId;
			oracleTypeADT2.charSetForm = oracleTypeADT.charSetForm;
			oracleTypeADT2.bigEndian = oracleTypeADT.bigEndian;
			oracleTypeADT2.flattenedAttrNum = oracleTypeADT.flattenedAttrNum;
			oracleTypeADT2.statusBits = oracleTypeADT.statusBits;
			oracleTypeADT2.attrNames = oracleTypeADT.attrNames;
			oracleTypeADT2.attrTypeNames = oracleTypeADT.attrTypeNames;
			oracleTypeADT2.opcode = oracleTypeADT.opcode;
			oracleTypeADT2.idx = oracleTypeADT.idx;
		}

		// True when S_EMBEDDED (2) is set.
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public virtual bool isEmbeddedADT()
		{
			return 0 != (statusBits & 2);
		}

		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public virtual bool isTopADT()
		{
			return 0 != (statusBits & S_TOP);
		}

		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public virtual bool isUptADT()
		{
			return 0 != (statusBits & S_UPT_ADT);
		}

		// Embedded types count as final even without S_FINAL_TYPE.
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public virtual bool isFinalType()
		{
			return ((0 != (statusBits & 32)) || (0 != (statusBits & 2))) ? true : false;
		}

		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public virtual bool isSubType()
		{
			return 0 != (statusBits & 64);
		}

		// Builds a type from metadata already fetched elsewhere, parsing the given TDS on the
		// given connection.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160,
			84,
			232,
			159,
			119,
			231,
			71,
			235,
			74,
			135,
			199,
			103,
			103,
			104,
			167,
			199,
			136,
			231,
			76,
			231,
			160,
			91,
			104,
			106,
			103,
			103
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public OracleTypeADT(oracle.sql.SQLName name, byte[] typeOid, int version, byte[] tds, byte[] ldsBytes, oracle.jdbc.@internal.OracleConnection oracleConnection, byte[] formatDescriptor)
		{
			statusBits = 1;
			tdsVersion = -9999;
			endOfAdt = false;
			typeVersion = 1;
			lds = null;
			ldsOffsetArray = null;
			fixedDataSize = -1;
			alignmentRequirement = -1;
			attrTypes = null;
			tdoCState = 0;
			toid = null;
			idx = 1;
			fdo = formatDescriptor;
			// fdo must be set before init, because embedded children created during parsing
			// receive it and read their byte order from it.
			init(tds, oracleConnection);
			// The OID and version are set after init; init does not touch them.
			toid = typeOid;
			typeVersion = version;
		}

		// Converts elements of an object[] to Datums; beginIndex is 1-based and count -1 means "to
		// the end".
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160,
			146,
			130,
			134,
			139,
			135,
			188,
			135,
			102,
			50,
			198,
			232,
			70
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public override oracle.sql.Datum[] toDatumArray(object obj, oracle.jdbc.@internal.OracleConnection oc, long beginIndex, int count)
		{
			oracle.sql.Datum[] result = null;
			if (obj != null)
			{
				if (obj is object[])
				{
					object[] array = (object[])obj;
					int length;
					// Example: 5 elements, beginIndex 2 and count -1 give 5 - 2 + 1 = 4 results
					// from elements 1 to 4; count 2 gives min(4, 2) = 2.
					if (-1 != count)
					{
						length = (int)java.lang.Math.min((long)array.Length - beginIndex + 1L, (long)count);
					}
					else
					{
						length = (int)(array.Length - beginIndex + 1L);
					}
					result = new oracle.sql.Datum[length];
					for (int i = 0; i < length; i++)
					{
						// Each element goes through toDatum, so null elements become null Datums.
						result[i] = toDatum(array[(int)beginIndex + i - 1], oc);
					}
				}
				else
				{
					oracle.jdbc.driver.DatabaseError.throwSqlException(59, obj);
				}
			}
			return result;
		}

		// Returns 2008 for Java-object types and 2002 (java.sql.Types.STRUCT) otherwise; getStatus
		// may load metadata first.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160,
			177,
			107,
			134
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public override int getTypeCode()
		{
			if (0 != (getStatus() & S_JAVA_OBJECT))
			{
				return 2008;
			}
			return 2002;
		}

		// Same hierarchy test as the OracleType overload, for a descriptor given directly; null
		// gives false.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160,
			218,
			99,
			130
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public override bool isInHierarchyOf(oracle.sql.StructDescriptor structDescriptor)
		{
			bool result;
			if (null == structDescriptor)
			{
				result = false;
			}
			else
			{
				result = descriptor.isInHierarchyOf(structDescriptor.getName());
			}
			return result;
		}

		public override bool isObjectType()
		{
			return true;
		}

		public override oracle.sql.TypeDescriptor getTypeDescriptor()
		{
			return descriptor;
		}

		// Reads a stored layout: a long that is discarded, the fixed data size, then
		// flattenedAttrNum offsets, so flattenedAttrNum must be set first.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			161,
			203,
			135,
			108,
			145,
			139,
			14,
			230,
			71
		})]
		internal virtual void parseLDS(java.io.InputStream inputStream)
		{
			// This first value is read only to move past it.
			Util.readLong(inputStream);
			fixedDataSize = Util.readLong(inputStream);
			// Each offset is stored as read, with no rounding.
			ldsOffsetArray = new long[flattenedAttrNum];
			for (int i = 0; i < flattenedAttrNum; i++)
			{
				ldsOffsetArray[i] = Util.readLong(inputStream);
			}
		}

		// Serialises a STRUCT to an 8.1 image under this object's lock.
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(1365)]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public override byte[] linearize(oracle.sql.Datum oracleDatum)
		{
			return pickle81(oracleDatum);
		}

		// Decodes an image, holding the connection lock when a connection exists.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			164,
			242,
			103,
			226,
			69,
			131,
			208,
			136,
			110,
			175
		})]
		public override oracle.sql.Datum unlinearize(byte[] image, long offset, oracle.sql.Datum oracleDatum, int style, java.util.Map map)
		{
			oracle.jdbc.@internal.OracleConnection oracleConnection = getConnection();
			oracle.sql.Datum result;
			// Without a connection the decode runs without the connection lock, though
			// _unlinearize still locks this object.
			if (oracleConnection == null)
			{
				result = _unlinearize(image, offset, oracleDatum, style, map);
			}
			else
			{
				lock (oracleConnection)
				{
					result = _unlinearize(image, offset, oracleDatum, style, map);
				}
			}
			return result;
		}

		// Attribute-level 8.1 decode: reads the flags byte and returns null for an atomic null.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			166,
			212,
			104,
			130,
			106,
			98,
			106,
			136,
			138
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		protected internal override object unpickle81rec(PickleContext pickleContext, int style, java.util.Map map)
		{
			byte flags = pickleContext.readByte();
			byte depth = 0;
			if (PickleContext.isAtomicNull(flags))
			{
				return null;
			}
			// An immediately-embedded null carries one more byte, the depth, which unpickle81datum
			// uses to place the null.
			if (PickleContext.isImmediatelyEmbeddedNull(flags))
			{
				depth = pickleContext.readByte();
			}
			oracle.sql.STRUCT structValue = unpickle81datum(pickleContext, flags, depth);
			return toObject(structValue, style, map);
		}

		// Variant for callers that already read the flags; depth 0 means the value is not an
		// immediately-embedded null.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			157,
			184,
			132,
			138
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		protected internal override object unpickle81rec(PickleContext pickleContext, byte flags, int style, java.util.Map map)
		{
			oracle.sql.STRUCT structValue = unpickle81datum(pickleContext, flags, 0);
			return toObject(structValue, style, map);
		}

		// Builds a STRUCT for an element-null value: nested object attributes recurse the same way
		// and the first plain attribute stays null.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			157,
			170,
			168,
			167,
			103,
			111,
			168,
			139,
			106,
			156,
			145,
			251,
			57,
			235,
			73,
			105
		})]
		protected internal override oracle.sql.Datum unpickle81datumAsNull(PickleContext pickleContext, byte flags, byte depth)
		{
			int numAttrs = getNumAttrs();
			oracle.sql.StructDescriptor structDescriptor = createStructDescriptor();
			oracle.sql.STRUCT structValue = createByteSTRUCT(structDescriptor, null);
			oracle.sql.Datum[] datums = new oracle.sql.Datum[numAttrs];
			for (int i = 0; i < numAttrs; i++)
			{
				OracleType attrTypeAt = getAttrTypeAt(i);
				// 2002 and 2008 are the codes getTypeCode returns for ADTs.
				if (attrTypeAt.getTypeCode() == 2002 || attrTypeAt.getTypeCode() == 2008)
				{
					datums[i] = attrTypeAt.unpickle81datumAsNull(pickleContext, flags, depth);
				}
				else
				{
					// Index 0 is the attribute the null applies to, so it is not read; later
					// attributes still have data in the image and are read.
					datums[i] = (oracle.sql.Datum)(i != 0 ? attrTypeAt.unpickle81rec(pickleContext, 1, null) : null);
				}
			}
			structValue.setDatumArray(datums);
			return structValue;
		}

		// Returns attribute type names; with loadNames false nothing is loaded and null comes back
		// when names are not present.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			157,
			99,
			131,
			99,
			170,
			118,
			171,
			104,
			139
		})]
		public virtual string getAttributeType(int i, bool loadNames)
		{
			if (loadNames)
			{
				return getAttributeType(i);
			}
			// Only the lower bound is checked when names are absent.
			if (i < 1 || (attrTypeNames != null && i > attrTypeNames.Length))
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(1, "Invalid index");
			}
			if (attrTypeNames != null)
			{
				return attrTypeNames[i - 1];
			}
			return null;
		}

		// Name counterpart of getAttributeType(int, bool), with the same rules for loading, bounds
		// and null.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			157,
			88,
			99,
			99,
			170,
			118,
			171,
			104,
			139
		})]
		public virtual string getAttributeName(int i, bool loadNames)
		{
			if (loadNames)
			{
				return getAttributeName(i);
			}
			if (i < 1 || (attrNames != null && i > attrNames.Length))
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(1, "Invalid index");
			}
			if (attrNames != null)
			{
				return attrNames[i - 1];
			}
			return null;
		}

		// Replaces the connection here and in every attribute type; attrTypes must already be set.
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[]
		{
			171,
			28,
			103,
			108,
			51,
			134
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public override void setConnection(oracle.jdbc.@internal.OracleConnection oracleConnection)
		{
			connection = oracleConnection;
			for (int i = 0; i < attrTypes.Length; i++)
			{
				attrTypes[i].setConnection(connection);
			}
		}

		// Assigns schema and type names to the children from a map of type-tree entries keyed by
		// SQL name, recursing down the tree.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			171,
			70,
			146,
			146,
			140,
			105,
			120,
			103,
			230,
			59,
			230,
			72
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public override void initChildNamesRecursively(java.util.Map m)
		{
			// The entry for this type's own name supplies the child names; positions passed to it
			// are 1-based.
			TypeTreeElement typeTreeElement = (TypeTreeElement)m.get(sqlName);
			if (attrTypes != null && attrTypes.Length > 0)
			{
				for (int i = 0; i < attrTypes.Length; i++)
				{
					OracleType oracleType = attrTypes[i];
					// Names are set before recursing, because the child looks itself up in the map
					// by its sqlName.
					oracleType.setNames(typeTreeElement.getChildSchemaName(i + 1), typeTreeElement.getChildTypeName(i + 1));
					// The descriptor is cached after the child's subtree has its names.
					oracleType.initChildNamesRecursively(m);
					oracleType.cacheDescriptor();
				}
			}
		}

		// Builds a StructDescriptor from this type and caches it; getTypeDescriptor and the
		// hierarchy checks read it.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			171,
			86,
			108
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public override void cacheDescriptor()
		{
			descriptor = oracle.sql.StructDescriptor.createDescriptor(this);
		}

		// Writes this type and its attribute tree as XML-like text, indenting two spaces per
		// level.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			171,
			92,
			119,
			223,
			57,
			104,
			143,
			139,
			255,
			161,
			37,
			77,
			114,
			108,
			49,
			134,
			119,
			107
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public override void printXML(java.io.PrintWriter printWriter, int indent)
		{
			// The indent is written once at the opening tag and again at the closing tag.
			for (int i = 0; i < indent; i++)
			{
				printWriter.print("  ");
			}
			printWriter.print(new java.lang.StringBuffer().append("<OracleTypeADT sqlName=\"").append(sqlName).append("\" ").append(" hashCode=\"").append(java.lang.Object.instancehelper_hashCode(this)).append("\" ").append(" toid=\"").toString());
			if (toid != null)
			{
				printUnsignedByteArray(toid, printWriter);
			}
			else
			{
				printWriter.print("null");
			}
			printWriter.println(new java.lang.StringBuffer().append(" \"  typecode=\"").append(typeCode).append("\"").append(" tds version=\"").append(tdsVersion).append("\"").append(" is embedded=\"").append(isEmbeddedADT()).append("\"")
				.append(" is top level=\"")
				.append(isTopADT())
				.append("\"")
				.append(" is upt=\"")
				.append(isUptADT())
				.append("\"")
				.append(" finalType=\"")
				.append(isFinalType())
				.append("\"")
				.append(" subtype=\"")
				.append(isSubType())
				.append("\"")
				.append(" ldsOffset=\"")
				.append(ldsOffset)
				.append("\"")
				.append(" sizeForLds=\"")
				.append(sizeForLds).append("\"")
				.append(" alignForLds=\"")
				.append(alignForLds).append("\"")
				.append(" ldsOffsetArray size=\"")
				.append((ldsOffsetArray != null) ? java.lang.Integer.toString(ldsOffsetArray.Length) : "null").append("\"")
				.append(">")
				.toString());
			// Children are printed one level deeper, between the opening and closing tags.
			if (attrTypes != null && attrTypes.Length > 0)
			{
				for (int i = 0; i < attrTypes.Length; i++)
				{
					attrTypes[i].printXML(printWriter, indent + 1);
				}
			}
			for (int i = 0; i < indent; i++)
			{
				printWriter.print("  ");
			}
			printWriter.println("</OracleTypeADT>");
		}

		// Returns the type name an 8.1 image names through its prefix TOID, or null when the image
		// is not an 8.1 ADT image with a prefix.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			169,
			103,
			104,
			136,
			158,
			194,
			104,
			235,
			69,
			166,
			134,
			168,
			133,
			137,
			234,
			73
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public static string getSubtypeName(java.sql.Connection connection, byte[] image, long offset)
		{
			PickleContext pickleContext = new PickleContext(image, offset);
			int flags = (sbyte)pickleContext.readByte();
			// Collection images and images without a prefix give null rather than an error.
			if (!PickleContext.is81format((byte)flags) || PickleContext.isCollectionImage_pctx((byte)flags) || !PickleContext.hasPrefix((byte)flags))
			{
				return null;
			}
			if (!pickleContext.readAndCheckVersion())
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(1, "Image version is not recognized");
			}
			// The first length is the image length and the second is the prefix length; both are
			// skipped to reach the prefix flags.
			pickleContext.skipLength();
			pickleContext.skipLength();
			flags = (sbyte)pickleContext.readByte();
			// Flag bit 4 means a 16-byte TOID follows, matching what pickle81Prefix writes.
			if (0 != (flags & 4))
			{
				byte[] typeOid = pickleContext.readBytes(16);
				return toid2typename(connection, typeOid);
			}
			return null;
		}

		public virtual int getTdsVersion()
		{
			return tdsVersion;
		}

		public virtual void printDebug()
		{
		}

		// Builds a multi-line text dump of the main fields, with byte arrays printed in hex and
		// decimal.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			169,
			206,
			102,
			135,
			127,
			1,
			159,
			6,
			139,
			136,
			108,
			63,
			24,
			198,
			139,
			139,
			104,
			143,
			139,
			139,
			104,
			143,
			139,
			139,
			104,
			143,
			139,
			127,
			6,
			127,
			6,
			127,
			6,
			127,
			20,
			159,
			6,
			159,
			6
		})]
		private string debugText()
		{
			java.io.StringWriter stringWriter = new java.io.StringWriter();
			java.io.PrintWriter printWriter = new java.io.PrintWriter(stringWriter);
			printWriter.println(new java.lang.StringBuffer().append("OracleTypeADT = ").append(this).toString());
			printWriter.println(new java.lang.StringBuffer().append("sqlName = ").append(sqlName).toString());
			printWriter.println("OracleType[] : ");
			if (attrTypes != null)
			{
				for (int i = 0; i < attrTypes.Length; i++)
				{
					printWriter.println(new java.lang.StringBuffer().append("[").append(i).append("] = ").append(attrTypes[i]).toString());
				}
			}
			else
			{
				printWriter.println("null");
			}
			printWriter.println("LDS : ");
			if (lds != null)
			{
				printUnsignedByteArray(lds, printWriter);
			}
			else
			{
				printWriter.println("null");
			}
			printWriter.println("toid : ");
			if (toid != null)
			{
				printUnsignedByteArray(toid, printWriter);
			}
			else
			{
				printWriter.println("null");
			}
			printWriter.println("fdo : ");
			if (fdo != null)
			{
				printUnsignedByteArray(fdo, printWriter);
			}
			else
			{
				printWriter.println("null");
			}
			printWriter.println(new java.lang.StringBuffer().append("tds version : ").append(tdsVersion).toString());
			printWriter.println(new java.lang.StringBuffer().append("type version : ").append(typeVersion).toString());
			printWriter.println(new java.lang.StringBuffer().append("type version : ").append(typeVersion).toString());
			printWriter.println(new java.lang.StringBuffer().append("bigEndian : ").append(bigEndian ? "true" : "false").toString());
			printWriter.println(new java.lang.StringBuffer().append("opcode : ").append(opcode).toString());
			printWriter.println(new java.lang.StringBuffer().append("tdoCState : ").append(tdoCState).toString());
			return stringWriter.getBuffer().substring(0);
		}

		// The 8.1 image format version written by this class.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(2698)]
		public virtual int getImageFormatVersion()
		{
			return PickleContext.KOPI20_VERSION;
		}

		// Like getFixedDataSize, but returns 0 if an SQLException is thrown.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			170,
			73,
			149,
			129
		})]
		public virtual long getFIXED_DATA_SIZE()
		{
			try
			{
				return getFixedDataSize();
			}
			catch (java.sql.SQLException)
			{
			}
			return 0;
		}

		// Like getLdsOffsetArray, but returns null if an SQLException is thrown.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			170,
			84,
			149,
			129
		})]
		public virtual long[] getLDS_OFFSET_ARRAY()
		{
			try
			{
				return getLdsOffsetArray();
			}
			catch (java.sql.SQLException)
			{
			}
			return null;
		}

		// Replaces the whole status mask, including the S_HAS_METADATA bit.
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public virtual void setStatus(int status)
		{
			statusBits = status;
		}

		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public virtual bool isJavaObject()
		{
			return 0 != (statusBits & S_JAVA_OBJECT);
		}

		// Makes a new ADT that shares all state with the given one through shallowCopy.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			170,
			185,
			102,
			103
		})]
		[Throws(new[]{
			"java.sql.SQLException"
		})]
		public static OracleTypeADT shallowClone(OracleTypeADT oracleTypeADT)
		{
			OracleTypeADT clone = new OracleTypeADT();
			shallowCopy(oracleTypeADT, clone);
			return clone;
		}

		// Java serialization writer; the order and types written here must match readObject
		// exactly.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			170,
			238,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108,
			108
		})]
		[Throws(new[]{
			"java.io.IOException"
		})]
		private void writeObject(java.io.ObjectOutputStream objectOutputStream)
		{
			objectOutputStream.writeInt(statusBits);
			objectOutputStream.writeInt(tdsVersion);
			objectOutputStream.writeInt(typeVersion);
			objectOutputStream.writeObject(lds);
			objectOutputStream.writeObject(ldsOffsetArray);
			objectOutputStream.writeLong(fixedDataSize);
			objectOutputStream.writeInt(alignmentRequirement);
			objectOutputStream.writeObject(attrTypes);
			objectOutputStream.writeObject(attrNames);
			objectOutputStream.writeObject(attrTypeNames);
			objectOutputStream.writeLong(tdoCState);
			objectOutputStream.writeObject(toid);
			objectOutputStream.writeObject(fdo);
			objectOutputStream.writeInt(charSetId);
			objectOutputStream.writeInt(charSetForm);
			objectOutputStream.writeBoolean(bigEndian);
			objectOutputStream.writeInt(flattenedAttrNum);
		}

		// Java serialization reader. It reads the fields back in writeObject's order, including
		// the ones it does not keep.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			171,
			7,
			108,
			108,
			108,
			103,
			103,
			103,
			103,
			113,
			113,
			113,
			103,
			113,
			113,
			108,
			108,
			108,
			108
		})]
		[Throws(new[]{
			"java.io.IOException",
			"java.lang.ClassNotFoundException"
		})]
		private void readObject(java.io.ObjectInputStream objectInputStream)
		{
			statusBits = objectInputStream.readInt();
			tdsVersion = objectInputStream.readInt();
			typeVersion = objectInputStream.readInt();
			// lds, ldsOffsetArray, fixedDataSize and alignmentRequirement are read only to keep
			// the stream position in step; their values are not assigned.
			objectInputStream.readObject();
			objectInputStream.readObject();
			objectInputStream.readLong();
			objectInputStream.readInt();
			attrTypes = (OracleType[])objectInputStream.readObject();
			attrNames = (string[])objectInputStream.readObject();
			attrTypeNames = (string[])objectInputStream.readObject();
			// The saved TDO handle is skipped the same way; tdoCState is not set from the stream.
			objectInputStream.readLong();
			toid = (byte[])objectInputStream.readObject();
			fdo = (byte[])objectInputStream.readObject();
			charSetId = objectInputStream.readInt();
			charSetForm = objectInputStream.readInt();
			bigEndian = objectInputStream.readBoolean();
			flattenedAttrNum = objectInputStream.readInt();
		}
	}
}
