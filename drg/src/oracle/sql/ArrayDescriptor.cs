/*
 * Describes an Oracle collection type, either a VARRAY or a nested table. It converts collection
 * values held by ARRAY objects between several forms: pickled byte images, Datum arrays, Java
 * object or primitive arrays, server locators and result sets. The collection metadata lives in
 * the inherited pickler, cast to OracleTypeCOLLECTION, which linearizes and unlinearizes images
 * and supplies the element type. Conversions check the forms an ARRAY holds in a fixed order and
 * fall back to unlinearizing its image, which can fill the ARRAY's arrays or only its locator.
 * Locator data is read through queries and result sets on the connection, and the createDescriptor
 * factories cache descriptors per connection by name. Position arguments named l are 1-based and i
 * is an element count, where -1 means up to the end.
 */
namespace oracle.sql
{
    using IKVM.Runtime;
    using java.lang;
    using java.sql;
    using oracle.jdbc.driver;
    using oracle.jdbc.oracore;
    
    [IKVM.Attributes.Implements(new string[] { "java.io.Serializable" })]
    [global::System.Serializable]
    public class ArrayDescriptor : TypeDescriptor, java.io.Serializable.__Interface
    {
        // Values compared with getArrayType, which returns the collection's user code;
        // getMaxLength asks the collection for a maximum only when that code equals TYPE_VARRAY.
        public const int TYPE_VARRAY = 3;
        public const int TYPE_NESTED_TABLE = 2;
        // Cache styles returned by getCacheStyle, which only ever picks CACHE_ALL or CACHE_LAST.
        public const int CACHE_NONE = 0;
        public const int CACHE_ALL = 1;
        public const int CACHE_LAST = 2;
        internal const long serialVersionUID = 3838105394346513809L;
        public const bool TRACE = false;
        public const bool PRIVATE_TRACE = false;
        public const string BUILD_DATE = "Sat_Feb__2_11:39:31_PST_2008";

        // Both name-based constructors let the base class take the name and then run initPickler,
        // so building a descriptor reads type metadata through the connection and can throw
        // SQLException.
        public ArrayDescriptor(string str, Connection c) : base(str, c)
        {
            this.initPickler();
        }

        public ArrayDescriptor(SQLName sqln, Connection c) : base(sqln, c)
        {
            this.initPickler();
        }

        // The constructors that receive ready collection metadata hand it to the base constructor
        // and skip initPickler, so no type lookup runs here.
        public ArrayDescriptor(OracleTypeCOLLECTION otcollection, Connection c) : base((OracleTypeADT) otcollection, c)
        {
        }

        public ArrayDescriptor(SQLName sqln, OracleTypeCOLLECTION otcollection, Connection c) : base(sqln, (OracleTypeADT) otcollection, c)
        {
        }

        // Default flags: look in the connection's descriptor cache first and do not initialize
        // nested names.
        public static ArrayDescriptor createDescriptor(SQLName sqln, Connection c)
        {
            return ArrayDescriptor.createDescriptor(sqln, c, false, false);
        }

        // The cache key is the collection's full name. On a miss, a descriptor is built from the
        // schema and simple name around this same collection object and stored under that full
        // name, so later calls for the collection return the cached instance.
        public static ArrayDescriptor createDescriptor(OracleTypeCOLLECTION otcollection)
        {
            string name = otcollection.getFullName();
            oracle.jdbc.@internal.OracleConnection conn = otcollection.getConnection();
            ArrayDescriptor descriptor = (ArrayDescriptor) ((oracle.jdbc.OracleConnection) conn).getDescriptor(name);
            if (descriptor == null)
            {
                SQLName sqln = new SQLName(otcollection.getSchemaName(), otcollection.getSimpleName(), (oracle.jdbc.OracleConnection) otcollection.getConnection());
                descriptor = new ArrayDescriptor(sqln, otcollection, (Connection) conn);
                ((oracle.jdbc.OracleConnection) conn).putDescriptor(name, descriptor);
            }
            return descriptor;
        }

        public virtual int getBaseType()
        {
            // Every base-type decision in this class (getBaseName, makeJavaArray, descType, the
            // retain rules) switches on this element type code.
            int typeCode = ((OracleTypeCOLLECTION) this.pickler).getElementType().getTypeCode();
            return typeCode;
        }

        public virtual OracleTypeCOLLECTION getOracleTypeCOLLECTION()
        {
            return (OracleTypeCOLLECTION) this.pickler;
        }

        // Example: auto-indexing on and access direction 2 or 3 gives CACHE_ALL; auto-indexing
        // off, or any other direction, gives CACHE_LAST.
        public static int getCacheStyle(ARRAY array)
        {
            int style = CACHE_LAST;
            if (array.getAutoIndexing())
            {
                if ((array.getAccessDirection() == 2) || (array.getAccessDirection() == 3))
                {
                    style = CACHE_ALL;
                }
            }
            return style;
        }

        // Maps the element type code to a type name. Named element types take the element's full
        // name, and references take "REF " followed by the referenced type's full name. Unlisted
        // codes give null. descType passes this name to the nested descriptor factories, so it
        // must resolve as a type name there.
        public virtual string getBaseName()
        {
            int num = this.getBaseType();
            string text;
            switch (num)
            {
                case -102:
                    text = "TIMESTAMPLTZ";
                    break;

                case -101:
                    text = "TIMESTAMPTZ";
                    break;

                case -13:
                    text = "BFILE";
                    break;

                case -2:
                    text = "RAW";
                    break;

                case 1:
                    text = "CHAR";
                    break;

                case 2:
                    text = "NUMBER";
                    break;

                case 3:
                    text = "DECIMAL";
                    break;

                case 6:
                    text = "FLOAT";
                    break;

                case 8:
                    text = "DOUBLE";
                    break;

                case 12:
                    text = "VARCHAR";
                    break;

                case 91:
                    text = "DATE";
                    break;

                case 93:
                    text = "TIMESTAMP";
                    break;

                case 2004:
                    text = "BLOB";
                    break;

                case 2005:
                    text = "CLOB";
                    break;

                case 2002:
                case 2003:
                case 2007:
                case 2008:
                {
                    // The cast assumes that these four codes always come with an OracleNamedType
                    // element.
                    OracleNamedType namedType = (OracleNamedType) ((OracleTypeCOLLECTION) this.pickler).getElementType();
                    text = namedType.getFullName();
                    break;
                }

                case 2006:
                {
                    OracleNamedType refType = (OracleNamedType) ((OracleTypeCOLLECTION) this.pickler).getElementType();
                    text = new StringBuffer().append("REF ").append(((OracleTypeREF) refType).getFullName()).toString();
                    break;
                }

                default:
                    text = null;
                    break;
            }
            return text;
        }

        // Turns a Java array, or another object the element type's toDatumArray accepts, into
        // datums from 1-based position l for i elements. A null input gives null, not an empty
        // array.
        internal virtual Datum[] toOracleArray(object obj, long l, int i)
        {
            Datum[] darr = null;
            if (obj != null)
            {
                OracleType elementType = this.getElementType();
                darr = elementType.toDatumArray(obj, this.connection, l, i);
            }
            return darr;
        }

        // Returns elements from position l as Java objects, read from the first form present:
        // objArray, datumArray, locator, then the byte image. With retain, a non-null result is
        // cloned back into objArray so the next call takes the first branch, but never for base
        // types 2002 and 2008. Without retain, objArray is cleared.
        internal virtual object[] toJavaArray(ARRAY array, long l, int i, java.util.Map m, bool retain)
        {
            int num = retain ? 1 : 0;
            object[] result = null;
            if (array.objArray != null)
            {
                result = (object[]) ((object[]) array.objArray).Clone();
                int count = result.Length;
                // Example: 10 elements and l = 3 give 10 - 3 + 1 = 8 with i = -1, or min(8, 5) = 5
                // with i = 5. With l = 12 the value is -1, and an empty typed array is returned.
                int length = (int) ((i != -1) ? Math.min((long) ((count - l) + ((long) 1)), (long) i) : ((count - l) + ((long) 1)));
                if (length <= 0)
                {
                    return makeJavaArray(0, this.getBaseType());
                }
                result = makeJavaArray(length, this.getBaseType());
                // The source index is l - 1 because l counts from 1; the copy lands in a fresh
                // array typed for the base type.
                java.lang.System.arraycopy(array.objArray, (int) l - 1, result, 0, length);
            }
            else
            {
                if (array.datumArray != null)
                {
                    result = (object[]) this.toJavaArray(array.datumArray, l, i, m);
                }
                else if (array.locator != null)
                {
                    result = this.toArrayFromLocator(array.locator, l, i, m);
                }
                else if (array.shareBytes() != null)
                {
                    // Unlinearizing fills this ARRAY. It either sets objArray, which is then
                    // returned as the result, or sets only a locator, which then needs a query.
                    this.pickler.unlinearize(array.shareBytes(), array.imageOffset, array, l, i, 2, m);
                    if (array.locator != null)
                    {
                        result = this.toArrayFromLocator(array.locator, l, i, m);
                    }
                    else
                    {
                        result = (object[]) array.objArray;
                    }
                }
                else
                {
                    // No form is present, so the ARRAY carries no data and an SQL error is raised.
                    DatabaseError.throwSqlException(1);
                }
                // Only the non-objArray paths reach this cache update; the objArray branch above
                // returns without changing the ARRAY.
                if ((num != 0) && (this.getBaseType() != 2002) && (this.getBaseType() != 2008) && (result != null))
                {
                    array.objArray = result.Clone();
                }
                else
                {
                    array.objArray = null;
                }
            }
            return result;
        }

        // Datum counterpart of the Java-array conversion. A datumArray that is already present is
        // sliced directly. Otherwise the datums come from converting objArray, a locator query, or
        // unlinearizing the image with a locator fallback.
        internal virtual Datum[] toOracleArray(ARRAY array, long l, int i, bool retain)
        {
            int num = retain ? 1 : 0;
            Datum[] sourceArray = array.datumArray;
            if (sourceArray == null)
            {
                if (array.objArray != null)
                {
                    sourceArray = this.toOracleArray(array.objArray, l, i);
                }
                else if (array.locator != null)
                {
                    sourceArray = this.toOracleArrayFromLocator(array.locator, l, i, null);
                }
                else if (array.shareBytes() != null)
                {
                    this.pickler.unlinearize(array.shareBytes(), array.imageOffset, array, l, i, 1, null);
                    if (array.locator != null)
                    {
                        sourceArray = this.toOracleArrayFromLocator(array.locator, l, i, null);
                    }
                    else
                    {
                        sourceArray = array.datumArray;
                    }
                    // Unlinearizing stored the datums in array.datumArray; without retain they are
                    // dropped again so the ARRAY keeps only its image.
                    if (num == 0)
                    {
                        array.datumArray = null;
                    }
                }
                else
                {
                    DatabaseError.throwSqlException(1);
                }
            }
            else
            {
                // A start past the end yields an empty array; l equal to the length yields one
                // element.
                if (l > sourceArray.Length)
                {
                    return new Datum[0];
                }
                // Same slice rule as the Java path: 5 datums, l = 2, i = 10 gives min(4, 10) = 4
                // datums, copied from index 1.
                int length = (int) ((i != -1) ? Math.min((long) ((sourceArray.Length - l) + ((long) 1)), (long) i) : ((sourceArray.Length - l) + ((long) 1)));
                sourceArray = new Datum[length];
                ByteCodeHelper.arraycopy(array.datumArray, (int) l - 1, sourceArray, 0, length);
            }
            Datum[] destinationArray;
            // With retain, the array keeps the datums if it holds none yet and the caller gets a
            // clone, so changes by the caller do not reach the cache.
            if (num != 0)
            {
                if (array.datumArray == null)
                {
                    array.datumArray = sourceArray;
                }
                destinationArray = (Datum[]) sourceArray.Clone();
            }
            else
            {
                destinationArray = sourceArray;
            }
            return destinationArray;
        }

        // String-named shortcut that uses the cache and skips recursive name initialization.
        public static ArrayDescriptor createDescriptor(string str, Connection c)
        {
            return ArrayDescriptor.createDescriptor(str, c, false, false);
        }

        // b2 skips the cache lookup, so a new descriptor is always built and replaces any cached
        // one under the same name. b1 calls initNamesRecursively, but only on a newly built
        // descriptor. A cache hit is returned as is, even when b1 is set.
        public static ArrayDescriptor createDescriptor(SQLName sqln, Connection c, bool b1, bool b2)
        {
            int num = b2 ? 1 : 0;
            int num2 = b1 ? 1 : 0;
            string name = sqln.getName();
            ArrayDescriptor accessor = null;
            if (num == 0)
            {
                // The cache is keyed by sqln.getName(), the same key putDescriptor uses below.
                accessor = (ArrayDescriptor) ((oracle.jdbc.OracleConnection)c).getDescriptor(name);
            }
            if (accessor == null)
            {
                accessor = new ArrayDescriptor(sqln, c);
                if (num2 != 0)
                {
                    accessor.initNamesRecursively();
                }
                ((oracle.jdbc.OracleConnection)c).putDescriptor(name, accessor);
            }
            return accessor;
        }

        // Builds the collection metadata directly from the given byte arrays instead of resolving
        // the name, and leaves the connection's descriptor cache untouched.
        internal static ArrayDescriptor createDescriptor(SQLName sqln, byte[] data, int offset, byte[] typename, byte[] typename2, oracle.jdbc.@internal.OracleConnection c, byte[] dlock)
        {
            OracleTypeCOLLECTION collection = new OracleTypeCOLLECTION(sqln, data, offset, typename, typename2, c, dlock);
            return new ArrayDescriptor(sqln, collection, c);
        }

        // Resolves this descriptor's name into collection metadata. An OracleTypeADT is created
        // and initialized through the connection, and cleanup() yields the concrete type. That
        // type is cast to OracleTypeCOLLECTION, stored as the pickler and linked back to this
        // descriptor.
        private void initPickler()
        {
            try
            {
                OracleTypeADT.dwg();
                OracleTypeADT otype = new OracleTypeADT(this.getName(), (Connection) this.connection);
                otype.init(this.connection);
                this.pickler = (OracleTypeCOLLECTION) otype.cleanup();
                this.pickler.setDescriptor(this);
            }
            catch (java.lang.Exception ex)
            {
                // SQLExceptions propagate unchanged; any other exception becomes an SQL error
                // whose message quotes the type name.
                if (ex is SQLException)
                {
                    throw;
                }
                DatabaseError.throwSqlException(60, new StringBuffer().append("Unable to resolve type: \"").append(this.getName()).append("\"").toString());
            }
        }

        // Produces a text tree: this type's name, then its element type one level deeper,
        // recursing into nested struct, collection and opaque element types.
        public virtual string descType()
        {
            StringBuffer s = new StringBuffer();
            return this.descType(s, 0);
        }

        // i is the nesting depth, with two spaces of indent per level. Example: at depth 0, a
        // collection of VARCHAR appends its type name, a newline, two spaces, "VARCHAR" and a
        // newline. The whole buffer is returned, including text written earlier by a recursive
        // caller.
        internal virtual string descType(StringBuffer buf, int i)
        {
            string str = "";
            for (int num = 0; num < i; num++)
            {
                str = new StringBuffer().append(str).append("  ").toString();
            }
            string str2 = new StringBuffer().append(str).append("  ").toString();
            buf.append(str);
            buf.append(this.getTypeName());
            buf.append("\n");
            int num2 = this.getBaseType();
            if ((num2 == 2002) || (num2 == 2008))
            {
                // Nested descriptors are obtained by base name through their factories and write
                // their own lines at depth i + 1.
                StructDescriptor descriptor = StructDescriptor.createDescriptor(this.getBaseName(), (Connection) this.connection);
                descriptor.descType(buf, i + 1);
            }
            else if (num2 == 2003)
            {
                ArrayDescriptor descriptor2 = createDescriptor(this.getBaseName(), (Connection) this.connection);
                descriptor2.descType(buf, i + 1);
            }
            else if (num2 == 2007)
            {
                OpaqueDescriptor descriptor3 = OpaqueDescriptor.createDescriptor(this.getBaseName(), (Connection) this.connection);
                descriptor3.descType(buf, i + 1);
            }
            else
            {
                buf.append(str2);
                buf.append(this.getBaseName());
                buf.append("\n");
            }
            return buf.substring(0, buf.length());
        }

        // Element count, cached in array.numElems, where -1 means not yet known. The sources are
        // tried in order: datumArray, objArray (an object array or any of the listed primitive
        // arrays), a locator count query, then the image. Once set, the count is returned without
        // touching the ARRAY's data again.
        internal virtual int toLength(ARRAY array)
        {
            if (array.numElems == -1)
            {
                if (array.datumArray != null)
                {
                    array.numElems = array.datumArray.Length;
                }
                else if (array.objArray != null)
                {
                    if (array.objArray is object[])
                    {
                        array.numElems = ((object[]) array.objArray).Length;
                    }
                    else if (array.objArray is int[])
                    {
                        array.numElems = ((int[]) array.objArray).Length;
                    }
                    else if (array.objArray is long[])
                    {
                        array.numElems = ((long[]) array.objArray).Length;
                    }
                    else if (array.objArray is float[])
                    {
                        array.numElems = ((float[]) array.objArray).Length;
                    }
                    else if (array.objArray is double[])
                    {
                        array.numElems = ((double[]) array.objArray).Length;
                    }
                    else if (array.objArray is bool[])
                    {
                        array.numElems = ((bool[]) array.objArray).Length;
                    }
                    else if (array.objArray is byte[])
                    {
                        array.numElems = ((byte[]) array.objArray).Length;
                    }
                    else if (array.objArray is short[])
                    {
                        array.numElems = ((short[]) array.objArray).Length;
                    }
                    else if (array.objArray is char[])
                    {
                        array.numElems = ((char[]) array.objArray).Length;
                    }
                }
                else if (array.locator != null)
                {
                    // Counting a locator runs a SELECT count(*) on the connection, so this path
                    // costs a database round trip.
                    array.numElems = this.toLengthFromLocator(array.locator);
                }
                else if (array.shareBytes() != null)
                {
                    // Unlinearizing can set numElems itself; if it only sets a locator, that
                    // locator is counted instead, and if neither is set an error is raised.
                    this.pickler.unlinearize(array.shareBytes(), array.imageOffset, array, 0, null);
                    if (array.numElems == -1)
                    {
                        if (array.locator != null)
                        {
                            array.numElems = this.toLengthFromLocator(array.locator);
                        }
                        else
                        {
                            DatabaseError.throwSqlException(1, "Unable to get array length");
                        }
                    }
                }
                else
                {
                    // Reached when the ARRAY holds no datums, objects, locator or image.
                    DatabaseError.throwSqlException(1, "Array is in inconsistent status");
                }
            }
            return array.numElems;
        }

        // Returns the pickled image. An existing image is returned, or trimmed when it is a window
        // into a larger buffer. Otherwise the image is linearized from the datums or locator, or
        // from objArray converted to datums first. Without retain, the image and any temporary
        // datums are cleared from the ARRAY afterwards.
        internal virtual byte[] toBytes(ARRAY array, bool retain)
        {
            int num = retain ? 1 : 0;
            byte[] image = array.shareBytes();
            if (image == null)
            {
                if ((array.datumArray != null) || (array.locator != null))
                {
                    image = this.pickler.linearize(array);
                    if (num == 0)
                    {
                        array.setShareBytes(null);
                    }
                }
                else if (array.objArray != null)
                {
                    // The pickler linearizes from the ARRAY, so objArray is first converted into
                    // datumArray in full, from position 1 with no limit.
                    array.datumArray = this.toOracleArray(array.objArray, 1L, -1);
                    image = this.pickler.linearize(array);
                    if (num == 0)
                    {
                        array.datumArray = null;
                        array.setShareBytes(null);
                    }
                }
                else
                {
                    DatabaseError.throwSqlException(1, "Array is in inconsistent status");
                }
            }
            else if (array.imageLength != 0L)
            {
                // Example: a 100-byte buffer with imageOffset 20 and imageLength 30 yields a new
                // 30-byte copy of bytes 20 to 49, which becomes the ARRAY's image. A whole buffer
                // at offset 0 is returned as is, and imageLength 0 skips the check.
                if ((array.imageOffset != 0L) || (array.imageLength != image.Length))
                {
                    byte[] copy = new byte[(int) array.imageLength];
                    java.lang.System.arraycopy(image, (int) array.imageOffset, copy, 0, (int) array.imageLength);
                    array.setImage(copy, 0L, 0L);
                    return copy;
                }
            }
            return image;
        }

        // Only NUMBER or FLOAT elements are accepted. typecode selects the primitive result: 4
        // int, 5 double, 6 float, 7 long, 8 short. A cached objArray is sliced only when it
        // already has the matching primitive type. Otherwise the values come from datums, a
        // locator, or the image.
        internal virtual object toNumericArray(ARRAY array, long l, int i, int typecode, bool retain)
        {
            int num = retain ? 1 : 0;
            if (!(this.getElementType() is OracleTypeNUMBER) && !(this.getElementType() is OracleTypeFLOAT))
            {
                DatabaseError.throwSqlException(0x17);
            }
            object a = null;
            if (array.objArray != null)
            {
                // Same slice rule: 6 ints with l = 2 and i = -1 give 5 ints copied from index 1; l
                // = 7 gives an empty int array.
                if ((typecode == 4) && (array.objArray is int[]))
                {
                    int num2 = ((int[]) array.objArray).Length;
                    if (l > num2)
                    {
                        return new int[0];
                    }
                    num2 = (int) ((i != -1) ? Math.min((long) ((num2 - l) + ((long) 1)), (long) i) : ((num2 - l) + ((long) 1)));
                    int[] destinationArray = new int[num2];
                    ByteCodeHelper.arraycopy(array.objArray, (int) l - 1, destinationArray, 0, num2);
                    a = destinationArray;
                }
                else if ((typecode == 5) && (array.objArray is double[]))
                {
                    int num3 = ((double[]) array.objArray).Length;
                    if (l > num3)
                    {
                        return new double[0];
                    }
                    num3 = (int) ((i != -1) ? Math.min((long) ((num3 - l) + ((long) 1)), (long) i) : ((num3 - l) + ((long) 1)));
                    double[] destinationArray = new double[num3];
                    ByteCodeHelper.arraycopy(array.objArray, (int) l - 1, destinationArray, 0, num3);
                    a = destinationArray;
                }
                else if ((typecode == 6) && (array.objArray is float[]))
                {
                    int num4 = ((float[]) array.objArray).Length;
                    if (l > num4)
                    {
                        return new float[0];
                    }
                    num4 = (int) ((i != -1) ? Math.min((long) ((num4 - l) + ((long) 1)), (long) i) : ((num4 - l) + ((long) 1)));
                    float[] destinationArray = new float[num4];
                    ByteCodeHelper.arraycopy(array.objArray, (int) l - 1, destinationArray, 0, num4);
                    a = destinationArray;
                }
                else if ((typecode == 7) && (array.objArray is long[]))
                {
                    int num5 = ((long[]) array.objArray).Length;
                    if (l > num5)
                    {
                        return new long[0];
                    }
                    num5 = (int) ((i != -1) ? Math.min((long) ((num5 - l) + ((long) 1)), (long) i) : ((num5 - l) + ((long) 1)));
                    long[] destinationArray = new long[num5];
                    ByteCodeHelper.arraycopy(array.objArray, (int) l - 1, destinationArray, 0, num5);
                    a = destinationArray;
                }
                else if ((typecode == 8) && (array.objArray is short[]))
                {
                    int num6 = ((short[]) array.objArray).Length;
                    if (l > num6)
                    {
                        return new short[0];
                    }
                    num6 = (int) ((i != -1) ? Math.min((long) ((num6 - l) + ((long) 1)), (long) i) : ((num6 - l) + ((long) 1)));
                    short[] destinationArray = new short[num6];
                    ByteCodeHelper.arraycopy(array.objArray, (int) l - 1, destinationArray, 0, num6);
                    a = destinationArray;
                }
            }
            else
            {
                if (array.datumArray != null)
                {
                    a = this.toNumericArray(array.datumArray, l, i, typecode);
                }
                else if (array.locator != null)
                {
                    a = this.toNumericArrayFromLocator(array.locator, l, i, typecode);
                }
                else if (array.shareBytes() != null)
                {
                    // typecode is passed on, and when no locator results, the objArray that
                    // unlinearizing leaves is returned directly as the primitive array.
                    this.pickler.unlinearize(array.shareBytes(), array.imageOffset, array, l, i, typecode, null);
                    if (array.locator != null)
                    {
                        a = this.toNumericArrayFromLocator(array.locator, l, i, typecode);
                    }
                    else
                    {
                        a = array.objArray;
                    }
                }
                else
                {
                    DatabaseError.throwSqlException(1);
                }
                // Without retain, the objArray from unlinearizing is released. With retain it
                // stays and is read by the first branch on the next call.
                if (num == 0)
                {
                    array.objArray = null;
                }
            }
            return a;
        }

        // Rejects a null or empty name and a null connection before parsing the name into an
        // SQLName for this connection.
        public static ArrayDescriptor createDescriptor(string str, Connection c, bool b1, bool b2)
        {
            if ((str == null) || ((str.Length == 0) || (c == null)))
            {
                DatabaseError.throwSqlException(60, "Invalid arguments");
            }
            SQLName sqln = new SQLName(str, (oracle.jdbc.OracleConnection) c);
            return ArrayDescriptor.createDescriptor(sqln, c, b1, b2);
        }

        // Counts elements behind a locator by binding a temporary ARRAY that holds only the
        // locator to a count(*) query over TABLE(CAST(:1 AS typename)). A query returning no row
        // is reported as an error.
        private int toLengthFromLocator(byte[] locator)
        {
            ARRAY array = new ARRAY(this, (Connection) this.connection, (object) null);
            array.setLocator(locator);
            int count = 0;
            // The SQL text embeds getName() unquoted, so the descriptor's name must be valid in a
            // CAST target.
            PreparedStatement statement = ((Connection) this.connection).prepareStatement(new StringBuffer().append("SELECT count(*) FROM TABLE( CAST(:1 AS ").append(this.getName()).append(") )").toString());
            statement.setArray(1, array);
            ResultSet rset = statement.executeQuery();
            if (rset.next())
            {
                count = rset.getInt(1);
            }
            else
            {
                DatabaseError.throwSqlException(1, "Fail to access array storage table");
            }
            rset.close();
            statement.close();
            return count;
        }

        // The slice length follows the same rule as the in-memory paths and uses the locator's
        // total count. Column 2 of each row from the locator result set is then read as an Oracle
        // object. The loop relies on that result set, already limited by l and i, returning at
        // most that many rows.
        private Datum[] toOracleArrayFromLocator(byte[] locator, long l, int i, java.util.Map m)
        {
            int count = this.toLengthFromLocator(locator);
            int length = (int) ((i != -1) ? Math.min((long) ((count - l) + ((long) 1)), (long) i) : ((count - l) + ((long) 1)));
            Datum[] darr;
            if (length <= 0)
            {
                darr = new Datum[0];
            }
            else
            {
                darr = new Datum[length];
                ResultSet rset = this.toResultSetFromLocator(locator, l, i, m);
                for (int index = 0; rset.next(); index++)
                {
                    darr[index] = ((oracle.jdbc.OracleResultSet) rset).getOracleObject(2);
                }
                rset.close();
            }
            return darr;
        }

        // Converts datums from position l into Java objects in an array typed for the base type.
        // Negative lengths are clamped to 0, and null datums stay null. For base type 2002, each
        // STRUCT converts with type map m; other elements use toJdbc without the map. Example: 4
        // datums, l = 3, i = -1 gives 2 elements taken from darr[2] and darr[3].
        private object toJavaArray(Datum[] darr, long l, int i, java.util.Map m)
        {
            int length = (int) ((i != -1) ? Math.min((long) ((darr.Length - l) + ((long) 1)), (long) i) : ((darr.Length - l) + ((long) 1)));
            if (length < 0)
            {
                length = 0;
            }
            object[] result = makeJavaArray(length, this.getBaseType());
            if (this.getBaseType() == 2002)
            {
                for (int index = 0; index < length; index++)
                {
                    STRUCT st = (STRUCT) darr[(int) l + index - 1];
                    result[index] = (st == null) ? null : st.toJdbc(m);
                }
            }
            else
            {
                for (int index = 0; index < length; index++)
                {
                    Datum datum = darr[(int) l + index - 1];
                    result[index] = (datum == null) ? null : datum.toJdbc();
                }
            }
            return result;
        }

        // Same flow as toOracleArrayFromLocator, but column 2 is read with getObject and the type
        // map, and the result array is typed by makeJavaArray.
        private object[] toArrayFromLocator(byte[] locator, long l, int i, java.util.Map m)
        {
            int count = this.toLengthFromLocator(locator);
            int length = (int) ((i != -1) ? Math.min((long) ((count - l) + ((long) 1)), (long) i) : ((count - l) + ((long) 1)));
            object[] result;
            if (length <= 0)
            {
                result = makeJavaArray(0, this.getBaseType());
            }
            else
            {
                result = makeJavaArray(length, this.getBaseType());
                ResultSet rset = this.toResultSetFromLocator(locator, l, i, m);
                for (int index = 0; rset.next(); index++)
                {
                    result[index] = rset.getObject(2, m);
                }
                rset.close();
            }
            return result;
        }

        private OracleType getElementType()
        {
            return ((OracleTypeCOLLECTION) this.pickler).getElementType();
        }

        // Example: 3 NUMBER datums, l = 2, i = 1, typecode 7 gives a long[1] holding
        // darr[1].longValue(). Null datums leave the default 0, so they read the same as zeros.
        // Any typecode outside 4 to 8 throws.
        private object toNumericArray(Datum[] darr, long l, int i, int typecode)
        {
            object result = null;
            int length = (int) ((i != -1) ? Math.min((long) ((darr.Length - l) + ((long) 1)), (long) i) : ((darr.Length - l) + ((long) 1)));
            if (length < 0)
            {
                length = 0;
            }
            switch (typecode)
            {
                case 4:
                {
                    int[] values = new int[length];
                    for (int index = 0; index < length; index++)
                    {
                        Datum datum = darr[(int) l + index - 1];
                        if (datum != null)
                        {
                            values[index] = datum.intValue();
                        }
                    }
                    result = values;
                    break;
                }

                case 5:
                {
                    double[] values = new double[length];
                    for (int index = 0; index < length; index++)
                    {
                        Datum datum = darr[(int) l + index - 1];
                        if (datum != null)
                        {
                            values[index] = datum.doubleValue();
                        }
                    }
                    result = values;
                    break;
                }

                case 6:
                {
                    float[] values = new float[length];
                    for (int index = 0; index < length; index++)
                    {
                        Datum datum = darr[(int) l + index - 1];
                        if (datum != null)
                        {
                            values[index] = datum.floatValue();
                        }
                    }
                    result = values;
                    break;
                }

                case 7:
                {
                    long[] values = new long[length];
                    for (int index = 0; index < length; index++)
                    {
                        Datum datum = darr[(int) l + index - 1];
                        if (datum != null)
                        {
                            values[index] = datum.longValue();
                        }
                    }
                    result = values;
                    break;
                }

                case 8:
                {
                    short[] values = new short[length];
                    for (int index = 0; index < length; index++)
                    {
                        Datum datum = darr[(int) l + index - 1];
                        if (datum != null)
                        {
                            values[index] = ((NUMBER) datum).shortValue();
                        }
                    }
                    result = values;
                    break;
                }

                default:
                    DatabaseError.throwSqlException(23);
                    break;
            }
            return result;
        }

        // Fills a primitive array from column 2 of the locator result set. The array is sized by
        // the total element count from the count query, and the loop stops when either the rows or
        // the array run out.
        private object toNumericArrayFromLocator(byte[] locator, long l, int i, int typecode)
        {
            object result = null;
            int count = this.toLengthFromLocator(locator);
            ResultSet rset = this.toResultSetFromLocator(locator, l, i, null);
            int index = 0;
            switch (typecode)
            {
                case 4:
                {
                    int[] values = new int[count];
                    while (rset.next() && (index < count))
                    {
                        values[index++] = rset.getInt(2);
                    }
                    rset.close();
                    result = values;
                    break;
                }

                case 5:
                {
                    double[] values = new double[count];
                    while (rset.next() && (index < count))
                    {
                        values[index++] = rset.getDouble(2);
                    }
                    rset.close();
                    result = values;
                    break;
                }

                case 6:
                {
                    float[] values = new float[count];
                    while (rset.next() && (index < count))
                    {
                        values[index++] = rset.getFloat(2);
                    }
                    rset.close();
                    result = values;
                    break;
                }

                case 7:
                {
                    long[] values = new long[count];
                    while (rset.next() && (index < count))
                    {
                        values[index++] = rset.getLong(2);
                    }
                    rset.close();
                    result = values;
                    break;
                }

                case 8:
                {
                    short[] values = new short[count];
                    while (rset.next() && (index < count))
                    {
                        values[index++] = rset.getShort(2);
                    }
                    rset.close();
                    result = values;
                    break;
                }

                default:
                    DatabaseError.throwSqlException(23);
                    break;
            }
            return result;
        }

        // Unpickles the image into a new ARRAY and returns a result set over all of its elements;
        // a null image returns null.
        public virtual ResultSet toResultSet(byte[] barr, java.util.Map m)
        {
            ResultSet set = null;
            if (barr != null)
            {
                ARRAY unlinearized = (ARRAY) this.pickler.unlinearize(barr, 0L, null, 1, null);
                set = this.toResultSet(unlinearized, 1L, -1, m, false);
            }
            return set;
        }

        // Converts a whole Java array to datums, starting at position 1 with no count limit.
        public virtual Datum[] toArray(object obj)
        {
            return this.toOracleArray(obj, (long) 1, -1);
        }

        // Wraps the datums in a temporary ARRAY only so that the pickler can linearize them.
        public virtual byte[] toBytes(Datum[] darr)
        {
            ARRAY array = new ARRAY(this, this.connection, (object) darr);
            return this.pickler.linearize(array);
        }

        // Two steps: objects to datums through the element type, then datums to an image.
        public virtual byte[] toBytes(object[] objarr)
        {
            Datum[] darr = this.toArray((object) objarr);
            return this.toBytes(darr);
        }

        // Unpickles a complete image into datums; retain is false, so the temporary ARRAY does not
        // keep them.
        public virtual Datum[] toArray(byte[] barr)
        {
            Datum[] darr = null;
            if (barr != null)
            {
                ARRAY array = new ARRAY(this, this.connection, (object) barr);
                darr = this.toOracleArray(array, 1L, -1, false);
            }
            return darr;
        }

        // Same as the two-argument form, but the result set covers only elements from l for i.
        public virtual ResultSet toResultSet(byte[] barr, long l, int i, java.util.Map m)
        {
            ResultSet set = null;
            if (barr != null)
            {
                ARRAY unlinearized = (ARRAY) this.pickler.unlinearize(barr, 0L, null, 1, null);
                set = this.toResultSet(unlinearized, l, i, m, false);
            }
            return set;
        }

        // Counts an image through toLength's image branch, which can fall back to a locator count
        // query.
        public virtual int length(byte[] barr)
        {
            ARRAY array = new ARRAY(this, this.connection, (object) barr);
            return this.toLength(array);
        }

        public virtual long getMaxLength()
        {
            // Only collections whose user code is TYPE_VARRAY have a maximum; nested tables report
            // 0.
            long num = (this.getArrayType() == 3) ? ((OracleTypeCOLLECTION) this.pickler).getMaxLength() : 0L;
            return num;
        }

        public virtual int getArrayType()
        {
            int userCode = ((OracleTypeCOLLECTION) this.pickler).getUserCode();
            return userCode;
        }

        // The java.sql.Types code for ARRAY.
        public override int getTypeCode()
        {
            return 2003;
        }

        // Allocates an array of i1 elements whose element class depends on the base type code i2.
        // The listed codes map to Timestamp, BFILE, BigDecimal, byte[][], string, object, BLOB,
        // CLOB or REF arrays; any other code throws an SQL error naming the code.
        public static object[] makeJavaArray(int i1, int i2)
        {
            object[] destinationArray = null;
            switch (i2)
            {
                case -102:
                case -101:
                case 91:
                case 92:
                case 93:
                    destinationArray = new java.sql.Timestamp[i1];
                    break;

                case -13:
                    destinationArray = new BFILE[i1];
                    break;

                case -7:
                case -6:
                case -5:
                case 2:
                case 3:
                case 4:
                case 5:
                case 6:
                case 7:
                case 8:
                    destinationArray = new java.math.BigDecimal[i1];
                    break;

                case -3:
                case -2:
                    destinationArray = new byte[i1][];
                    break;

                case 1:
                case 12:
                    destinationArray = new string[i1];
                    break;

                case 2002:
                case 2008:
                    destinationArray = new object[i1];
                    break;

                case 2003:
                    destinationArray = new object[i1];
                    break;

                case 2004:
                    destinationArray = new BLOB[i1];
                    break;

                case 2005:
                    destinationArray = new CLOB[i1];
                    break;

                case 2006:
                    destinationArray = new REF[i1];
                    break;

                default:
                    DatabaseError.throwSqlException(1, new StringBuffer().append("makeJavaArray doesn't support type ").append(i2).toString());
                    break;
            }
            return destinationArray;
        }

        // Builds a result set over elements from l, chosen by the form the ARRAY holds: datums, a
        // locator, objArray or the image. An inline image is read directly; otherwise
        // unlinearizing must produce a locator. A null result at the end raises "Unable to create
        // array ResultSet".
        public virtual ResultSet toResultSet(ARRAY array, long l, int i, java.util.Map m, bool b)
        {
            ResultSet set = null;
            if (array.datumArray != null)
            {
                set = this.toResultSet(array.datumArray, l, i, m);
            }
            else if (array.locator != null)
            {
                set = this.toResultSetFromLocator(array.locator, l, i, m);
            }
            else if (array.objArray != null)
            {
                // The conversion has already applied l and i, so the result set starts at 1 over
                // all converted datums. Example: objArray of 10, l = 4, i = 3 gives 3 datums, read
                // as positions 1 to 3.
                ResultSet set2 = this.toResultSet(this.toOracleArray(array.objArray, l, i), (long) 1, -1, m);
                set = set2;
            }
            else if (array.shareBytes() != null)
            {
                if (((OracleTypeCOLLECTION) this.pickler).isInlineImage(array.shareBytes(), (int) array.imageOffset))
                {
                    set = this.toResultSetFromImage(array, l, i, m);
                }
                else
                {
                    this.pickler.unlinearize(array.shareBytes(), array.imageOffset, array, 1, null);
                    if (array.locator != null)
                    {
                        ResultSet set3 = this.toResultSetFromLocator(array.locator, l, i, m);
                        set = set3;
                    }
                    else
                    {
                        DatabaseError.throwSqlException(1);
                    }
                }
            }
            if (set == null)
            {
                DatabaseError.throwSqlException(1, "Unable to create array ResultSet");
            }
            return set;
        }

        // The connection builds the locator-backed result set for this descriptor.
        public virtual ResultSet toResultSetFromLocator(byte[] barr, long l, int i, java.util.Map m)
        {
            return this.connection.newArrayLocatorResultSet(this, barr, l, i, m);
        }

        public virtual ResultSet toResultSet(Datum[] darr, long l, int i, java.util.Map m)
        {
            ResultSet set;
            // With i = -1, the full darr.Length is passed as the count.
            if (i == -1)
            {
                ResultSet set2 = this.connection.newArrayDataResultSet(darr, l, darr.Length, m);
                set = set2;
            }
            else
            {
                ResultSet set3 = this.connection.newArrayDataResultSet(darr, l, i, m);
                set = set3;
            }
            return set;
        }

        // Reads the ARRAY's inline image in place through the connection, without unlinearizing it
        // first.
        public virtual ResultSet toResultSetFromImage(ARRAY array, long l, int i, java.util.Map m)
        {
            return this.connection.newArrayDataResultSet(array, l, i, m);
        }

        // Java serialization hooks with empty bodies; this class declares no instance fields of
        // its own.
        private void writeObject(java.io.ObjectOutputStream outStream)
        {
        }

        private void readObject(java.io.ObjectInputStream inStream)
        {
        }
    }
}
