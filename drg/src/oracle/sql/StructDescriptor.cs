/*
 * Describes a named database object (struct) type and converts struct values between Java objects,
 * Datum arrays and the pickled byte image. An OracleTypeADT held in the inherited pickler field
 * supplies attribute types and does the byte encoding and decoding. Descriptors are cached on the
 * connection by name through the createDescriptor overloads. Type facts such as instantiability,
 * supertype, local attribute count, subtypes and Java attribute names are loaded lazily on first
 * request, by server version. The STRUCT conversion methods read whichever of the struct's byte
 * image, datum array or object array is present and build the form asked for.
 */
using System;
using java.lang;
using java.io;
using java.util;
using java.sql;
using oracle.jdbc.oracore;
using oracle.jdbc.driver;
using oracle.jdbc.util;

using Integer = System.Int32;

namespace oracle.sql
{
    [Serializable]
    public partial class StructDescriptor : TypeDescriptor, java.io.Serializable.__Interface
    {
        /// <summary>
        /// Compile-time switches; with false, any code guarded by them is dropped.
        /// </summary>
        internal const bool DEBUG = false;

        /// <summary>
        /// Java serialization version id for the class.
        /// </summary>
        internal const long serialVersionUID = 1013921343538311063L;
        /// <summary>
        /// Null means instantiability has not been loaded yet; isInstantiable fills it through
        /// initMetaData1 on first use.
        /// </summary>
        [NonSerialized()]
        
        internal java.lang.Boolean isInstanciable;
        
        /// <summary>
        /// Null until getSupertypeName loads it; the pre-9.0 path stores an empty string, not null.
        /// </summary>
        [NonSerialized()]       
        internal string supertype;
        
        /// <summary>
        /// -1 marks "not yet loaded" in getLocalAttributeCount; the constructors set it, since the
        /// type's default of 0 would look loaded.
        /// </summary>
        [NonSerialized()]        
        internal Integer numLocalAttrs;
        
        /// <summary>
        /// Null until getSubtypeNames loads it; the pre-9.0 path stores an empty array.
        /// </summary>
        [NonSerialized()]        
        internal string[] subtypes;
        
        /// <summary>
        /// Filled by initMetaData3 on first request for a Java object type; stays null for SQL
        /// types.
        /// </summary>
        [NonSerialized()]        
        internal string[] attrJavaNames;

        /// <summary>
        /// The values 0, 1 and 2 match the positions in initMetaData1_9_0_SQL of the direct type
        /// query, the user synonym block and the public synonym block.
        /// </summary>
        internal int LOCAL_TYPE /* = 0 */;
        
        internal int LOOK_FOR_USER_SYNONYM /* = 1 */;
        
        internal int LOOK_FOR_PUBLIC_SYNONYM /* = 2 */;

        internal string[] initMetaData1_9_0_SQL;

        public const bool TRACE = false;
        public const bool PRIVATE_TRACE = false;
        

        public const string BUILD_DATE = "Sat_Feb__2_11:39:33_PST_2008";

        /// <summary>
        /// Shorthand for the four-argument string overload with both flags false: the cache is used
        /// and nested names are not resolved at once.
        /// </summary>
        public static StructDescriptor createDescriptor(string str, java.sql.Connection c)
{
  return createDescriptor(str, c, false, false);
}


/// <summary>
/// Casts the inherited pickler, so this throws InvalidCastException if the pickler is not an
/// OracleTypeADT.
/// </summary>
public virtual OracleTypeADT getOracleTypeADT()
{
  OracleTypeADT retVal = (OracleTypeADT)pickler;
  return retVal;
}


/// <summary>
/// Takes an already built type object, so unlike the name-only constructors it does not call
/// initPickler.
/// </summary>
public StructDescriptor(SQLName sqln, OracleTypeADT otadt, java.sql.Connection c)
      : base(sqln, otadt, c)
  {
    isInstanciable = null;
    supertype = null;
    numLocalAttrs = -1;
    subtypes = null;
    attrJavaNames = null;
    LOCAL_TYPE = 0;
    LOOK_FOR_USER_SYNONYM = 1;
    LOOK_FOR_PUBLIC_SYNONYM = 2;
    initMetaData1_9_0_SQL = new string[3] { "SELECT INSTANTIABLE, supertype_owner, supertype_name, LOCAL_ATTRIBUTES FROM all_types WHERE type_name = :1 AND owner = :2 ", "DECLARE \n bind_synonym_name user_synonyms.synonym_name%type := :1; \n the_table_owner  user_synonyms.table_owner%type; \n the_table_name   user_synonyms.table_name%type; \n the_db_link      user_synonyms.db_link%type; \n sql_string       VARCHAR2(1000); \nBEGIN \n   SELECT /*+RULE*/ TABLE_NAME, TABLE_OWNER, DB_LINK INTO  \n         the_table_name, the_table_owner, the_db_link \n         FROM USER_SYNONYMS WHERE \n         SYNONYM_NAME = bind_synonym_name; \n \n   sql_string := 'SELECT /*+RULE*/ INSTANTIABLE, SUPERTYPE_OWNER,      SUPERTYPE_NAME, LOCAL_ATTRIBUTES FROM ALL_TYPES'; \n \n   IF the_db_link IS NOT NULL  \n   THEN \n     sql_string := sql_string || '@' || the_db_link; \n   END IF; \n   sql_string := sql_string       || ' WHERE TYPE_NAME = '''       || the_table_name   || ''' AND OWNER = '''       || the_table_owner  || ''''; \n   OPEN :2 FOR sql_string; \nEND;", "DECLARE \n bind_synonym_name user_synonyms.synonym_name%type := :1; \n the_table_owner  user_synonyms.table_owner%type; \n the_table_name   user_synonyms.table_name%type; \n the_db_link      user_synonyms.db_link%type; \n sql_string       VARCHAR2(1000); \nBEGIN \n   SELECT /*+RULE*/ TABLE_NAME, TABLE_OWNER, DB_LINK INTO  \n         the_table_name, the_table_owner, the_db_link \n         FROM ALL_SYNONYMS WHERE \n         OWNER = 'PUBLIC' AND \n         SYNONYM_NAME = bind_synonym_name; \n \n   sql_string := 'SELECT /*+RULE*/ INSTANTIABLE, SUPERTYPE_OWNER,      SUPERTYPE_NAME, LOCAL_ATTRIBUTES FROM ALL_TYPES'; \n \n   IF the_db_link IS NOT NULL  \n   THEN \n     sql_string := sql_string || '@' || the_db_link; \n   END IF; \n   sql_string := sql_string       || ' WHERE TYPE_NAME = '''       || the_table_name   || ''' AND OWNER = '''       || the_table_owner  || ''''; \n   OPEN :2 FOR sql_string; \nEND;" };
  }

/// <summary>
/// For a type that is not a subtype, every attribute counts as local, so the count is the ADT's
/// attribute type count and no query runs. Subtypes need the LOCAL_ATTRIBUTES value loaded by
/// initMetaData1.
/// </summary>
public virtual int getLocalAttributeCount()
  {
    Integer retVal;
    if (!isSubtype())
    {
        retVal = getOracleTypeADT().getAttrTypes().Length;
    }
else
{
if (numLocalAttrs == -1)
{
initMetaData1();
}
retVal = (int)numLocalAttrs;
}
return(Integer)retVal;
}


/// <summary>
/// The index is zero based into the loaded array; an index outside it throws. Non-Java types return
/// null.
/// </summary>
public virtual string getAttributeJavaName(Integer i)
  {
    string retVal = null;
    if (isJavaObject())
    {
        if (attrJavaNames == null)
        {
            initMetaData3();
        }
        retVal = attrJavaNames[i];
    }
return retVal;
}


/// <summary>
/// Name resolution is left to the base constructor given only the type object. No initPickler call
/// is made here.
/// </summary>
public StructDescriptor(OracleTypeADT otadt, java.sql.Connection c)
      : base(otadt, c)
  {
    isInstanciable = null;
    supertype = null;
    numLocalAttrs = -1;
    subtypes = null;
    attrJavaNames = null;
    LOCAL_TYPE = 0;
    LOOK_FOR_USER_SYNONYM = 1;
    LOOK_FOR_PUBLIC_SYNONYM = 2;
    initMetaData1_9_0_SQL = new string[3] { "SELECT INSTANTIABLE, supertype_owner, supertype_name, LOCAL_ATTRIBUTES FROM all_types WHERE type_name = :1 AND owner = :2 ", "DECLARE \n bind_synonym_name user_synonyms.synonym_name%type := :1; \n the_table_owner  user_synonyms.table_owner%type; \n the_table_name   user_synonyms.table_name%type; \n the_db_link      user_synonyms.db_link%type; \n sql_string       VARCHAR2(1000); \nBEGIN \n   SELECT /*+RULE*/ TABLE_NAME, TABLE_OWNER, DB_LINK INTO  \n         the_table_name, the_table_owner, the_db_link \n         FROM USER_SYNONYMS WHERE \n         SYNONYM_NAME = bind_synonym_name; \n \n   sql_string := 'SELECT /*+RULE*/ INSTANTIABLE, SUPERTYPE_OWNER,      SUPERTYPE_NAME, LOCAL_ATTRIBUTES FROM ALL_TYPES'; \n \n   IF the_db_link IS NOT NULL  \n   THEN \n     sql_string := sql_string || '@' || the_db_link; \n   END IF; \n   sql_string := sql_string       || ' WHERE TYPE_NAME = '''       || the_table_name   || ''' AND OWNER = '''       || the_table_owner  || ''''; \n   OPEN :2 FOR sql_string; \nEND;", "DECLARE \n bind_synonym_name user_synonyms.synonym_name%type := :1; \n the_table_owner  user_synonyms.table_owner%type; \n the_table_name   user_synonyms.table_name%type; \n the_db_link      user_synonyms.db_link%type; \n sql_string       VARCHAR2(1000); \nBEGIN \n   SELECT /*+RULE*/ TABLE_NAME, TABLE_OWNER, DB_LINK INTO  \n         the_table_name, the_table_owner, the_db_link \n         FROM ALL_SYNONYMS WHERE \n         OWNER = 'PUBLIC' AND \n         SYNONYM_NAME = bind_synonym_name; \n \n   sql_string := 'SELECT /*+RULE*/ INSTANTIABLE, SUPERTYPE_OWNER,      SUPERTYPE_NAME, LOCAL_ATTRIBUTES FROM ALL_TYPES'; \n \n   IF the_db_link IS NOT NULL  \n   THEN \n     sql_string := sql_string || '@' || the_db_link; \n   END IF; \n   sql_string := sql_string       || ' WHERE TYPE_NAME = '''       || the_table_name   || ''' AND OWNER = '''       || the_table_owner  || ''''; \n   OPEN :2 FOR sql_string; \nEND;" };
  }

/// <summary>
/// Looks up the connection cache under the ADT's full name first. On a miss it builds an SQLName
/// from the ADT's schema and simple name, wraps the existing ADT, resolves nested names and caches
/// the result, so later calls for the same name return that instance.
/// </summary>
public static StructDescriptor createDescriptor(OracleTypeADT otadt)
{
  string sqlName = otadt.getFullName();
  oracle.jdbc.@internal.OracleConnection conn = otadt.getConnection();
  StructDescriptor retVal = (StructDescriptor)((oracle.jdbc.@internal.OracleConnection)conn).getDescriptor(sqlName);
    if (retVal == null)
    {
        SQLName sqln = new SQLName(otadt.getSchemaName(), otadt.getSimpleName(), (oracle.jdbc.OracleConnection)otadt.getConnection());
        retVal = new StructDescriptor(sqln, otadt, (java.sql.Connection)conn);
        ((StructDescriptor)retVal).initNamesRecursively();
        ((oracle.jdbc.@internal.OracleConnection)conn).putDescriptor(sqlName, retVal);
    }
    return(StructDescriptor)retVal;
  }


/// <summary>
/// Same defaults as the string shorthand: cache used, no eager name resolution.
/// </summary>
public static StructDescriptor createDescriptor(SQLName sqln, java.sql.Connection c)
  {
    return createDescriptor(sqln, c, false, false);
  }


/// <summary>
/// Appends one line with the type name and one with its flags, then one line per attribute. Struct,
/// Java object (2002, 2008), array (2003) and 2007 (opaque) attributes recurse one level deeper
/// into the same buffer. Other attributes print their type name. Indentation is two spaces per
/// level: at level 2, p is four spaces and leaf lines get six.
/// </summary>
internal virtual string descType(StringBuffer sb, Integer level)
  {
    string p = "";
    for (Integer i = 0; i < level; i++)
    {
        p = p + "  ";
    }
    string s = p + "  ";

    sb.append(p);
    sb.append(this.getTypeName());
    sb.append("\n");
    sb.append(p);
    sb.append("Subtype=" + java.lang.String.valueOf(this.getOracleTypeADT().isSubType()));
    sb.append(" JavaObject=" + java.lang.String.valueOf(this.getOracleTypeADT().isJavaObject()));
    sb.append(" FinalType=" + java.lang.String.valueOf(this.getOracleTypeADT().isFinalType()));
    sb.append("\n");

    // The column metadata lists the attributes in order, with JDBC column indexes starting at 1;
    // hence i + 1 below.
    ResultSetMetaData rsmd = getMetaData();
    Integer ncols = rsmd.getColumnCount();

    for (Integer i = 0; i < ncols; i++)
    {
        Integer tcode = rsmd.getColumnType(i + 1);

        if (tcode == 2002 || tcode == 2008)
        {
            // Nested descriptors come through the cached string overload, so describing a type
            // also fills the connection's descriptor cache.
            StructDescriptor d = StructDescriptor.createDescriptor(rsmd.getColumnTypeName(i + 1), this.connection);
            d.descType(sb, level + 1);
        }
else if (tcode == 2003)
{
ArrayDescriptor d = ArrayDescriptor.createDescriptor(rsmd.getColumnTypeName(i + 1), this.connection);
d.descType(sb, level + 1);
}
else if (tcode == 2007) {
OpaqueDescriptor d = OpaqueDescriptor.createDescriptor(rsmd.getColumnTypeName(i + 1), this.connection);
d.descType(sb, level + 1);
}
else {
sb.append(s);
sb.append(rsmd.getColumnTypeName(i + 1));
sb.append("\n");
}
}
// Returns everything in the buffer, including any text the caller put there before the call.
// Recursive calls return strings that are ignored, because they append into the same buffer.
string ss = sb.substring(0, sb.length());
return ss;
}


/// <summary>
/// Loads instantiability on first call; pre-9.0 servers always report true.
/// </summary>
public virtual bool isInstantiable()
  {
    if (isInstanciable == null)
    {
        initMetaData1();
    }
    Integer retVal = (isInstanciable.booleanValue() ? 1 : 0);
    return retVal != 0;
}


/// <summary>
/// Converts Java attribute values in attribute order; the rules are those of
/// toOracleArray(object[]).
/// </summary>
public virtual Datum[] toArray(object[] objarr)
{
  return toOracleArray(objarr);
}


/// <summary>
/// Looks up each attribute by its name from the ADT (attribute indexes start at 1) and converts it;
/// a missing key converts null. A key that is present with a null value still counts as mapped. If
/// fewer attributes are mapped than the map has entries, some keys match no attribute, and SQL
/// error 68 is thrown. Example: 3 attributes and a map with those 3 plus 1 extra key gives
/// mappedCount 3 &lt; 4, so it throws. A null map returns null.
/// </summary>
public virtual Datum[] toOracleArray(java.util.Map m)
  {
    Datum[] retVal = null;
    Integer mappedCount = 0;
    if (m != null)
    {
        oracle.jdbc.oracore.OracleType[] fldTypes = getFieldTypes();
        Integer nfields = fldTypes.Length;
        Integer mapsize = ((java.util.Map)m).size();
        retVal = new Datum[nfields];
        oracle.jdbc.@internal.OracleConnection conn = this.connection;
        for (Integer i = 0; i < nfields; i++)
        {
            object value = ((java.util.Map)m).get(((OracleTypeADT)pickler).getAttributeName(i + 1));
            retVal[i] = fldTypes[i].toDatum(value, conn);
            if (value != null || ((java.util.Map)m).containsKey(((OracleTypeADT)pickler).getAttributeName(i + 1)))
            {
                mappedCount += 1;
            }
        }
        if (mappedCount < mapsize)
        {
            DatabaseError.throwSqlException(68, null);
        }
    }
    return retVal;
}


/// <summary>
/// Fills an object array for a STRUCT from the first form present. A cached object array is
/// returned as a shallow copy. A datum array is converted element by element, with null entries
/// left null. Otherwise the byte image is decoded.
/// </summary>
internal virtual object[] toArray(STRUCT stt, java.util.Map m, bool clone)
  {
    object[] retVal = null;
    if (stt.objectArray == null)
    {
        if (stt.datumArray != null)
        {
            retVal = new object[stt.datumArray.Length];
            for (Integer i = 0; i < stt.datumArray.Length; i++)
            {
                if (stt.datumArray[i] != null)
                {
                    if (stt.datumArray[i] is STRUCT)
                    {
                        // Nested STRUCTs get the type map so their own mapped classes apply; other
                        // Datums use their default conversion.
                        retVal[i] = ((STRUCT)stt.datumArray[i]).toJdbc((java.util.Map)m);
                    }
else
{
retVal[i] = stt.datumArray[i].toJdbc();
}
}

}
}
else if (((STRUCT)stt).shareBytes() != null)
{
      // When the first image byte has its high bit clear and the ADT is embedded, the shared
      // pickler is swapped for a shallow clone before decoding. This swap replaces this
      // descriptor's pickler field for all later calls.
      if ((((STRUCT)stt).shareBytes()[0] & 0x80) == 0 && ((OracleTypeADT)pickler).isEmbeddedADT())
      {
              pickler = OracleTypeADT.shallowClone((OracleTypeADT)pickler);
      }
      // Mode 2 makes the decoder store Java objects in the struct's objectArray; the array is then
      // taken and cleared from the struct, so the struct keeps only its bytes.
      pickler.unlinearize(((STRUCT)stt).shareBytes(), ((STRUCT)stt).imageOffset, (Datum)stt, 2, (java.util.Map)m);
      retVal = stt.objectArray;
      stt.objectArray = null;
    }
    else
    {
    // A struct with no objects, datums or bytes has nothing to convert: SQL error 1.
    DatabaseError.throwSqlException(1);
  }
}
else {
      retVal = (object[])((object[])((STRUCT)stt).objectArray).Clone();
}
return retVal;
}


/// <summary>
/// Returns the struct's Datum array, building it from objects or decoding it from bytes (mode 1) if
/// needed. With clone, the array is kept on the struct and the caller gets a shallow copy. Without
/// clone, the caller gets the array itself, and a freshly decoded array is detached from the struct
/// so it keeps only bytes.
/// </summary>
internal virtual Datum[] toOracleArray(STRUCT stt, bool clone)
  {
    Integer dummy = clone ? 1 : 0;
    Datum[] retVal = ((STRUCT)stt).datumArray;
    if (retVal == null)
    {
        if (((STRUCT)stt).objectArray != null)
        {
            retVal = toOracleArray(((STRUCT)stt).objectArray);
        }
else if (((STRUCT)stt).shareBytes() != null)
{
      // Same pickler swap as in toArray: only for an embedded ADT whose first image byte has the
      // high bit clear.
      if ((((STRUCT)stt).shareBytes()[0] & 0x80) == 0 && ((OracleTypeADT)pickler).isEmbeddedADT())
      {
              pickler = OracleTypeADT.shallowClone((OracleTypeADT)pickler);
      }
      pickler.unlinearize(((STRUCT)stt).shareBytes(), ((STRUCT)stt).imageOffset, (Datum)stt, 1, (java.util.Map)null);
      retVal = stt.datumArray;
      if (dummy == 0)
        stt.datumArray = null;
    }
    else
    {
    DatabaseError.throwSqlException(1);
  }
}
Datum[] result;
if (dummy != 0)
{
    stt.datumArray = retVal;
    result = (Datum[])retVal.Clone();
}
else
{
    result = retVal;
}
return result;
}


/// <summary>
/// Returns the pickled image, building it from datums or objects when the struct has no bytes.
/// Without clone, the newly built bytes, and any datums made from objects, are cleared from the
/// struct afterwards, so the struct is not left holding the extra forms.
/// </summary>
internal virtual byte[] toBytes(STRUCT stt, bool clone)
  {
    Integer dummy = clone ? 1 : 0;
    byte[] retVal = ((STRUCT)stt).shareBytes();
    if (retVal == null)
    {
        if (((STRUCT)stt).datumArray != null)
        {
            retVal = pickler.linearize(stt);
            if (dummy == 0)
            {
                ((STRUCT)stt).setShareBytes(null);
            }
        }
else if (((STRUCT)stt).objectArray != null)
{
      ((STRUCT)stt).datumArray = toOracleArray(((STRUCT)stt).objectArray);
      retVal = pickler.linearize(stt);
      if (dummy == 0)
      {
              ((STRUCT)stt).datumArray = null;
              ((STRUCT)stt).setShareBytes(null);
      }
    }
    else
    {
    // None of the three forms is present: SQL error 1.
    DatabaseError.throwSqlException(1);
  }
}
else if (((STRUCT)stt).imageLength != 0L)
{
  // A nonzero imageLength with an offset, or a length shorter than the array, means the image is a
  // slice of a larger buffer. It is copied out and set back on the struct. Example: a 100-byte
  // buffer with offset 10 and length 40 yields a new 40-byte array holding bytes 10 through 49.
  // With imageLength 0 the shared array is returned as is.
  if (((STRUCT)stt).imageOffset != 0L || ((STRUCT)stt).imageLength != retVal.Length)
  {
          byte[] nBytes = new byte[(int)((STRUCT)stt).imageLength];
          java.lang.System.arraycopy(retVal, (int)((STRUCT)stt).imageOffset, nBytes, 0, (int)((STRUCT)stt).imageLength);
          ((STRUCT)stt).setImage(nBytes, 0L, 0L);
          retVal = nBytes;
  }
}
return retVal;
}


/// <summary>
/// Each call returns a new output stream bound to this descriptor and its connection.
/// </summary>
public virtual SQLOutput toJdbc2SQLOutput()
{
  return new oracle.jdbc.driver.OracleSQLOutput(this, this.connection);
}



/// <summary>
/// Tries the map keys in order: the full name from getName, then the bare type name. When
/// SQLName.s_parseAllFormat is set, it then tries quoted forms: "TYPE" only if the schema is the
/// connection's default for named types, then "SCHEMA"."TYPE", "SCHEMA".TYPE and SCHEMA."TYPE". The
/// first non-null hit wins; none gives null.
/// </summary>
public virtual java.lang.Class getClass(java.util.Map m)
{
  string typename = getName();
  java.lang.Class result = (java.lang.Class)m.get(typename);
    string schemaName = getSchemaName();
    string shortTypeName = getTypeName();
    if (result == null)
    {
        result = (java.lang.Class)m.get(shortTypeName);
    }
    if (SQLName.s_parseAllFormat)
    {
        if (result == null && connection.getDefaultSchemaNameForNamedTypes().Equals(schemaName))
        {
            result = (java.lang.Class)m.get(new java.lang.StringBuffer().append("\"").append(shortTypeName).append("\"").toString());
        }
        if (result == null)
        {
            result = (java.lang.Class)m.get(new java.lang.StringBuffer().append("\"").append(schemaName).append("\"").append(".").append("\"").append(shortTypeName).append("\"").toString());
        }
        if (result == null)
        {
            result = (java.lang.Class)m.get(new java.lang.StringBuffer().append("\"").append(schemaName).append("\"").append(".").append(shortTypeName).toString());
        }
        if (result == null)
        {
            result = (java.lang.Class)m.get(new java.lang.StringBuffer().append(schemaName).append(".").append("\"").append(shortTypeName).append("\"").toString());
        }
    }
    return result;
}


/// <summary>
/// The datums are taken without cloning, so the input reads the struct's own Datum array when one
/// is already present.
/// </summary>
public virtual java.sql.SQLInput toJdbc2SQLInput(STRUCT stt, java.util.Map m)
  {
    return new oracle.jdbc.driver.OracleJdbc2SQLInput(toOracleArray(stt, false), m, connection);
  }


/// <summary>
/// Counts all attribute types of the ADT; for a type that is not a subtype this equals
/// getLocalAttributeCount.
/// </summary>
public virtual Integer getLength()
{
  Integer retVal = getFieldTypes().Length;
  return retVal;
}


/// <summary>
/// Matches the name against this type, then walks up the supertype chain, getting each ancestor's
/// descriptor through the connection cache. The walk stops with false when getSupertypeName returns
/// null, which happens for any type that is not a subtype.
/// </summary>
public override bool isInHierarchyOf(string str)
  {
    StructDescriptor st = this;
    string stname = st.getName();
    if (str.Equals(stname))
    {
        return true;
    }
while (true)
{
    if ((stname = st.getSupertypeName()) == null)
    {
        return false;
    }
    if (str.Equals(stname))
    {
        return true;
    }
    st = createDescriptor((string)stname, this.connection);
  }
}


/// <summary>
/// Asks the connection for new struct metadata on each call; nothing is cached here.
/// </summary>
public virtual ResultSetMetaData getMetaData()
  {
    return((oracle.jdbc.@internal.OracleConnection)this.connection).newStructMetaData(this);
}


/// <summary>
/// Resolves by the descriptor's schema and type name through the three-argument overload.
/// </summary>
public static string getJavaObjectClassName(java.sql.Connection c, StructDescriptor sd)
{
  return getJavaObjectClassName(c, sd.getSchemaName(), sd.getTypeName());
}


/// <summary>
/// A null or empty name or a null connection fails with SQL error 60 before the name is parsed. The
/// flags pass on unchanged to the SQLName overload.
/// </summary>
public static StructDescriptor createDescriptor(string str, java.sql.Connection c, bool bForceLight, bool bAlternate)
  {
    Integer forceLight = bForceLight ? 1 : 0;
    Integer alternate = bAlternate ? 1 : 0;
    if (str == null || str.Length == 0 || c == null)
    {
        DatabaseError.throwSqlException(60, "Invalid arguments");
    }
    SQLName sqln = new SQLName(str, (oracle.jdbc.OracleConnection)c);
    return createDescriptor(sqln, c, forceLight != 0, alternate != 0);
}


/// <summary>
/// As in ArrayDescriptor.createDescriptor, the third argument resolves nested names at once and
/// the fourth skips the cache: alternate takes bForceLight and forceLight takes bAlternate.
/// </summary>
public static StructDescriptor createDescriptor(SQLName sqln, java.sql.Connection c, bool bForceLight, bool bAlternate)
  {
    // A cached descriptor is returned as is even when alternate is set; recursive name resolution
    // runs only on newly built descriptors.
    Integer forceLight = bAlternate ? 1 : 0;
    Integer alternate = bForceLight ? 1 : 0;
    string sqlName = sqln.getName();
    StructDescriptor retVal = null;
    // When forceLight is nonzero the cache is not consulted and a new descriptor is always created.
    if (forceLight == 0)
    {
        retVal = (StructDescriptor)((oracle.jdbc.OracleConnection)c).getDescriptor(sqlName);
    }
    if (retVal == null)
    {
        // This constructor builds the pickler from the name, so a type that cannot be resolved
        // throws here, before anything is put in the cache.
        retVal = new StructDescriptor(sqln, c);
        if (alternate != 0)
        {
            retVal.initNamesRecursively();
        }
        ((oracle.jdbc.OracleConnection)c).putDescriptor(sqlName, retVal);
    }
    return(StructDescriptor)retVal;
}


/// <summary>
/// Same field setup as the other constructors, then initPickler resolves the type on the server
/// right away.
/// </summary>
public StructDescriptor(SQLName sqln, java.sql.Connection c)
      : base(sqln, c)
  {
    isInstanciable = null;
    supertype = null;
    numLocalAttrs = -1;
    subtypes = null;
    attrJavaNames = null;
    LOCAL_TYPE = 0;
    LOOK_FOR_USER_SYNONYM = 1;
    LOOK_FOR_PUBLIC_SYNONYM = 2;
    initMetaData1_9_0_SQL = new string[3] { "SELECT INSTANTIABLE, supertype_owner, supertype_name, LOCAL_ATTRIBUTES FROM all_types WHERE type_name = :1 AND owner = :2 ", "DECLARE \n bind_synonym_name user_synonyms.synonym_name%type := :1; \n the_table_owner  user_synonyms.table_owner%type; \n the_table_name   user_synonyms.table_name%type; \n the_db_link      user_synonyms.db_link%type; \n sql_string       VARCHAR2(1000); \nBEGIN \n   SELECT /*+RULE*/ TABLE_NAME, TABLE_OWNER, DB_LINK INTO  \n         the_table_name, the_table_owner, the_db_link \n         FROM USER_SYNONYMS WHERE \n         SYNONYM_NAME = bind_synonym_name; \n \n   sql_string := 'SELECT /*+RULE*/ INSTANTIABLE, SUPERTYPE_OWNER,      SUPERTYPE_NAME, LOCAL_ATTRIBUTES FROM ALL_TYPES'; \n \n   IF the_db_link IS NOT NULL  \n   THEN \n     sql_string := sql_string || '@' || the_db_link; \n   END IF; \n   sql_string := sql_string       || ' WHERE TYPE_NAME = '''       || the_table_name   || ''' AND OWNER = '''       || the_table_owner  || ''''; \n   OPEN :2 FOR sql_string; \nEND;", "DECLARE \n bind_synonym_name user_synonyms.synonym_name%type := :1; \n the_table_owner  user_synonyms.table_owner%type; \n the_table_name   user_synonyms.table_name%type; \n the_db_link      user_synonyms.db_link%type; \n sql_string       VARCHAR2(1000); \nBEGIN \n   SELECT /*+RULE*/ TABLE_NAME, TABLE_OWNER, DB_LINK INTO  \n         the_table_name, the_table_owner, the_db_link \n         FROM ALL_SYNONYMS WHERE \n         OWNER = 'PUBLIC' AND \n         SYNONYM_NAME = bind_synonym_name; \n \n   sql_string := 'SELECT /*+RULE*/ INSTANTIABLE, SUPERTYPE_OWNER,      SUPERTYPE_NAME, LOCAL_ATTRIBUTES FROM ALL_TYPES'; \n \n   IF the_db_link IS NOT NULL  \n   THEN \n     sql_string := sql_string || '@' || the_db_link; \n   END IF; \n   sql_string := sql_string       || ' WHERE TYPE_NAME = '''       || the_table_name   || ''' AND OWNER = '''       || the_table_owner  || ''''; \n   OPEN :2 FOR sql_string; \nEND;" };
    initPickler();
  }



        /// <summary>
        /// Builds and initializes an OracleTypeADT for this name and links it back to this
        /// descriptor. Any failure leaves the pickler unset and the constructor throws.
        /// </summary>
        private void initPickler()
  {
    try
    {
        OracleTypeADT.dwg();
        pickler = new oracle.jdbc.oracore.OracleTypeADT(getName(), connection);
        ((oracle.jdbc.oracore.OracleTypeADT)pickler).init(connection);
        pickler.setDescriptor(this);
    }
    catch (System.Exception _ex)
    {
        java.lang.Exception _e;
    // Maps the .NET exception to its Java form. SQLExceptions propagate unchanged, other Java
    // exceptions become SQL error 60 naming the type, and exceptions with no Java form are
    // rethrown as they are.
    if ((_e = IKVM.Runtime.ByteCodeHelper.MapException<java.lang.Exception>(_ex, IKVM.Runtime.ByteCodeHelper.MapFlags.None)) != null)
    {
        java.lang.Exception ex = _e;
        string msg = "Unable to resolve type \"" + getName() + "\"";
        if (ex is SQLException)
        {
            throw (SQLException)ex;
        }
        DatabaseError.throwSqlException(60, msg);
    }
    else
    {
    throw;
    }
    }
  }


/// <summary>
/// Needs exactly one value per attribute in declaration order; any other length is SQL error 49.
/// Example: a 3-attribute type given 2 values throws. Each value is converted by its attribute's
/// type; a null array returns null.
/// </summary>
public virtual Datum[] toOracleArray(object[] objarr)
  {
    Datum[] retVal = null;
    if (objarr != null)
    {
        oracle.jdbc.oracore.OracleType[] fldTypes = getFieldTypes();
        Integer nfields = fldTypes.Length;
        if (objarr.Length != nfields)
        {
            DatabaseError.throwSqlException(49, null);
        }
        retVal = new Datum[nfields];
        oracle.jdbc.@internal.OracleConnection conn = this.connection;
        for (Integer i = 0; i < nfields; i++)
        {
            retVal[i] = fldTypes[i].toDatum(objarr[i], conn);
        }
    }
    return retVal;
}


/// <summary>
/// Attribute types in the ADT's order; toOracleArray and getLength rely on this order.
/// </summary>
private oracle.jdbc.oracore.OracleType[] getFieldTypes()
  {
    oracle.jdbc.oracore.OracleType[] retVal = ((OracleTypeADT)pickler).getAttrTypes();
    return retVal;
}


/// <summary>
/// Only subtypes have a supertype, and it is loaded on first call; non-subtypes return null without
/// querying.
/// </summary>
public virtual string getSupertypeName()
{
  string retVal = null;
  if (isSubtype())
  {
    if (supertype == null)
    {
    initMetaData1();
  }
    retVal = (string)supertype;
  }
  return retVal;
}


/// <summary>
/// Servers reporting version 9000 or above take the 9.0 path; older ones get fixed defaults.
/// </summary>
private void initMetaData1()
  {
    Integer versionNumber = connection.getVersionNumber();
    if (versionNumber >= 9000)
    {
        initMetaData1_9_0();
    }
else
{
initMetaData1_pre_9_0();
}
}


/// <summary>
/// Read from the ADT already loaded; no query runs.
/// </summary>
public virtual bool isSubtype()
  {
    Integer retVal = getOracleTypeADT().isSubType() ? 1 : 0;
    return retVal != 0;
}


/// <summary>
/// Same version split as initMetaData1, but for the subtype list.
/// </summary>
private void initMetaData2()
  {
    Integer versionNumber = connection.getVersionNumber();
    if (versionNumber >= 9000)
    {
        initMetaData2_9_0();
    }
else
{
initMetaData2_pre_9_0();
}
}


public virtual bool isJavaObject()
  {
    Integer retVal = getOracleTypeADT().isJavaObject() ? 1 : 0;
    return retVal != 0;
}


/// <summary>
/// Wraps the datums in a temporary STRUCT with no image so the pickler can encode them.
/// </summary>
[Obsolete]
public virtual byte[] toBytes(Datum[] darr)
  {
    STRUCT stt = new STRUCT(this, (byte[])null, connection);
    stt.setDatumArray(darr);
    return pickler.linearize(stt);
}


/// <summary>
/// Synchronized on the instance. Fixed values stand in for the loaded ones: instantiable, no
/// supertype (an empty string, so later null checks see it as loaded) and zero local attributes.
/// </summary>
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
private void initMetaData1_pre_9_0()
  {
    isInstanciable = new java.lang.Boolean(true);
    supertype = "";
    numLocalAttrs = 0;
}


/// <summary>
/// An empty array, not null, so getSubtypeNames does not try to load the list again.
/// </summary>
private void initMetaData2_pre_9_0()
  {
    subtypes = new string[0];
}


/// <summary>
/// Builds the base from the raw name string, then resolves the type through initPickler as the
/// SQLName constructor does.
/// </summary>
public StructDescriptor(string str, java.sql.Connection c)
      : base(str, c)
  {
    isInstanciable = null;
    supertype = null;
    numLocalAttrs = -1;
    subtypes = null;
    attrJavaNames = null;
    LOCAL_TYPE = 0;
    LOOK_FOR_USER_SYNONYM = 1;
    LOOK_FOR_PUBLIC_SYNONYM = 2;
    initMetaData1_9_0_SQL = new string[3] { "SELECT INSTANTIABLE, supertype_owner, supertype_name, LOCAL_ATTRIBUTES FROM all_types WHERE type_name = :1 AND owner = :2 ", "DECLARE \n bind_synonym_name user_synonyms.synonym_name%type := :1; \n the_table_owner  user_synonyms.table_owner%type; \n the_table_name   user_synonyms.table_name%type; \n the_db_link      user_synonyms.db_link%type; \n sql_string       VARCHAR2(1000); \nBEGIN \n   SELECT /*+RULE*/ TABLE_NAME, TABLE_OWNER, DB_LINK INTO  \n         the_table_name, the_table_owner, the_db_link \n         FROM USER_SYNONYMS WHERE \n         SYNONYM_NAME = bind_synonym_name; \n \n   sql_string := 'SELECT /*+RULE*/ INSTANTIABLE, SUPERTYPE_OWNER,      SUPERTYPE_NAME, LOCAL_ATTRIBUTES FROM ALL_TYPES'; \n \n   IF the_db_link IS NOT NULL  \n   THEN \n     sql_string := sql_string || '@' || the_db_link; \n   END IF; \n   sql_string := sql_string       || ' WHERE TYPE_NAME = '''       || the_table_name   || ''' AND OWNER = '''       || the_table_owner  || ''''; \n   OPEN :2 FOR sql_string; \nEND;", "DECLARE \n bind_synonym_name user_synonyms.synonym_name%type := :1; \n the_table_owner  user_synonyms.table_owner%type; \n the_table_name   user_synonyms.table_name%type; \n the_db_link      user_synonyms.db_link%type; \n sql_string       VARCHAR2(1000); \nBEGIN \n   SELECT /*+RULE*/ TABLE_NAME, TABLE_OWNER, DB_LINK INTO  \n         the_table_name, the_table_owner, the_db_link \n         FROM ALL_SYNONYMS WHERE \n         OWNER = 'PUBLIC' AND \n         SYNONYM_NAME = bind_synonym_name; \n \n   sql_string := 'SELECT /*+RULE*/ INSTANTIABLE, SUPERTYPE_OWNER,      SUPERTYPE_NAME, LOCAL_ATTRIBUTES FROM ALL_TYPES'; \n \n   IF the_db_link IS NOT NULL  \n   THEN \n     sql_string := sql_string || '@' || the_db_link; \n   END IF; \n   sql_string := sql_string       || ' WHERE TYPE_NAME = '''       || the_table_name   || ''' AND OWNER = '''       || the_table_owner  || ''''; \n   OPEN :2 FOR sql_string; \nEND;" };
    initPickler();
  }


/// <summary>
/// Builds the ADT from raw type image bytes and wraps it. Unlike the other factories this neither
/// reads nor fills the connection cache.
/// </summary>
internal static StructDescriptor createDescriptor(SQLName sqln, byte[] bytes1, Integer number, byte[] bytes2, byte[] bytes3, oracle.jdbc.@internal.OracleConnection conn, byte[] bytes4)
  {
    OracleTypeADT otadt = new OracleTypeADT(sqln, bytes1, number, bytes2, bytes3, conn, bytes4);
    return new StructDescriptor(sqln, otadt, (java.sql.Connection)conn);
}


  /// <summary>
  /// Taken from the pickler, so it follows the resolved ADT.
  /// </summary>
  public override int getTypeCode()
{
  Integer retVal = pickler.getTypeCode();
  return retVal;
}



public virtual int getTypeVersion()
  {
    Integer retVal = pickler.getTypeVersion();
    return retVal;
}


/// <summary>
/// Read from the loaded ADT, like isSubtype and isJavaObject.
/// </summary>
public virtual bool isFinalType()
  {
    Integer retVal = getOracleTypeADT().isFinalType() ? 1 : 0;
    return retVal != 0;
}


/// <summary>
/// Returns the cached array itself, so changes by the caller are seen by later calls.
/// </summary>
public virtual string[] getSubtypeNames()
  {
    if (subtypes == null)
    {
        initMetaData2();
    }
    return subtypes;
}


/// <summary>
/// Null for SQL types; Java object types resolve the class name through the connection.
/// </summary>
public virtual string getJavaClassName()
  {
    string retVal = null;
    if (isJavaObject())
    {
        retVal = getJavaObjectClassName(connection, this);
    }
    return retVal;
}


/// <summary>
/// SQL types get a new empty array. Java types get the cached array itself, loaded on first call.
/// </summary>
public virtual string[] getAttributeJavaNames()
  {
    string[] retVal;
    if (isJavaObject())
    {
        if (attrJavaNames == null)
        {
            initMetaData3();
        }
        retVal = attrJavaNames;
    }
else
{
retVal = new string[0] { };
}
return retVal;
}


/// <summary>
/// Follows isJavaObject: "JAVA" for Java object types, otherwise "SQL".
/// </summary>
public virtual string getLanguage()
{
string retVal;
if (isJavaObject())
{
retVal = "JAVA";
}
else
{
retVal = "SQL";
}
return retVal;
}


/// <summary>
/// Starts a fresh buffer at level 0, so the result holds only this type's description.
/// </summary>
public virtual string descType()
  {
    StringBuffer toret = new StringBuffer();
    return descType(toret, 0);
}


/// <summary>
/// Converts the values with the length check of toOracleArray(object[]), then encodes them through
/// the obsolete datum overload.
/// </summary>
public virtual byte[] toBytes(object[] objarr)
  {
    Datum[] dtarr = toOracleArray(objarr);
    return toBytes(dtarr);
}


/// <summary>
/// Wraps the image in a temporary STRUCT and decodes it without cloning, so the returned array is
/// detached from that struct.
/// </summary>
public virtual Datum[] toArray(byte[] barr)
  {
    STRUCT stt = new STRUCT(this, barr, connection);
    return toOracleArray(stt, false);
}


        /// <summary>
        /// Writes nothing of its own; the lazily loaded fields are also marked NonSerialized.
        /// </summary>
        private void writeObject(ObjectOutputStream _out)
        {
        }


        /// <summary>
        /// Reads nothing, matching writeObject.
        /// </summary>
        private void readObject(ObjectInputStream _in)
        {
        }

/// <summary>
/// Restores through the base from .NET serialization data; the field setup of the other
/// constructors does not run here.
/// </summary>
protected StructDescriptor(System.Runtime.Serialization.SerializationInfo a, System.Runtime.Serialization.StreamingContext b)
      : base(a, b)
  {
  }

        private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
    }

}
