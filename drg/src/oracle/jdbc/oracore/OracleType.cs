/*
 * Describes how one database type converts between objects and database values and carries the
 * layout data that goes with it. Subclasses must supply toDatum and unpickle80rec; most other
 * virtual members here are defaults that return false, zero or null, or do nothing. parseTDSrec
 * takes this type's null and LDS slots from a shared TDSReader, and getSizeLDS/getAlignLDS compute
 * size and alignment lazily. unpickle81rec reads one pickled value and hands its bytes to
 * toObject. The offsets and type codes are written and read by matching serialization methods, and
 * printXML/toXMLString render a one-element XML summary.
 */
namespace oracle.jdbc.oracore {
    using System;
    
    
    [global::IKVM.Attributes.Implements(new string[] {
        "java.io.Serializable"})]
    [global::System.Serializable()]
    public abstract class OracleType : object, global::System.Runtime.Serialization.ISerializable, global::java.io.Serializable.__Interface {
        
        // Java serialization version identifier. Changing it makes streams written with the old
        // value unreadable by readObject.
        internal const long serialVersionUID = -4124152314660261528L;
        
        // Style codes passed as the int argument of unpickle81rec and toObject. Only STYLE_SKIP's
        // value, 9, is tested in this file.
        public const int STYLE_ARRAY_LENGTH = 0;
        
        public const int STYLE_DATUM = 1;
        
        public const int STYLE_JAVA = 2;
        
        public const int STYLE_RAWBYTE = 3;
        
        public const int STYLE_INT = 4;
        
        public const int STYLE_DOUBLE = 5;
        
        public const int STYLE_FLOAT = 6;
        
        public const int STYLE_LONG = 7;
        
        public const int STYLE_SHORT = 8;
        
        public const int STYLE_SKIP = 9;
        
        internal const int FORMAT_ADT_ATTR = 1;
        
        internal const int FORMAT_COLL_ELEM = 2;
        
        internal const int FORMAT_COLL_ELEM_NO_INDICATOR = 3;
        
        // Index this type received from the TDSReader's null counter in parseTDSrec.
        internal int nullOffset;
        
        // Index this type received from the TDSReader's LDS counter in parseTDSrec.
        internal int ldsOffset;
        
        // Cached LDS size. Zero means it has not been computed yet, so getSizeLDS and getAlignLDS
        // both test this field rather than alignForLds.
        internal int sizeForLds;
        
        internal int alignForLds;
        
        // typeCode and dbTypeCode are set independently, through setTypeCode and setDBTypeCode,
        // and neither is derived from the other.
        internal int typeCode;
        
        internal int dbTypeCode;
        
        internal bool metaDataInitialized;
        
        internal const int KOPMAP_FLOAT = 2;
        
        internal const int KOPMAP_SB4 = 4;
        
        internal const int KOPMAP_PTR = 5;
        
        internal const int KOPMAP_ORLD = 11;
        
        internal const int KOPMAP_ORLN = 12;
        
        public const bool TRACE = false;
        
        public const bool PRIVATE_TRACE = false;
        
        public const string BUILD_DATE = "Sat_Feb__2_11:39:34_PST_2008";
        
        [global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Private | global::IKVM.Attributes.Modifiers.Static | global::IKVM.Attributes.Modifiers.Final)]
        private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
        
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            13, 232, 61, 231, 71, 103, 103, 103})]
        public OracleType() : 
                base() {
            // Resets the offsets and the metadata flag. typeCode, dbTypeCode and alignForLds keep
            // their default of zero until set.
            this.metaDataInitialized = false;
            this.nullOffset = 0;
            this.ldsOffset = 0;
            this.sizeForLds = 0;
        }
        
        [global::IKVM.Attributes.Throws("java.sql.SQLException")]
        public abstract global::oracle.sql.Datum toDatum(object obj, global::oracle.jdbc.@internal.OracleConnection oc);
        
        [global::IKVM.Attributes.Throws("java.sql.SQLException")]
        protected internal abstract object unpickle80rec(global::oracle.jdbc.oracore.UnpickleContext uc, int i1, int i2, global::java.util.Map m);
        
        [global::IKVM.Attributes.Throws("java.sql.SQLException")]
        protected internal virtual object toObject(byte[] barr, int i, global::java.util.Map m) {
            return null;
        }
        
        [global::IKVM.Attributes.Throws("java.sql.SQLException")]
        public virtual bool isInHierarchyOf(global::oracle.jdbc.oracore.OracleType ot) {
            return false;
        }
        
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            161, 138, 107})]
        [global::IKVM.Attributes.Throws("java.sql.SQLException")]
        internal virtual void printXMLHeader(global::java.io.PrintWriter a) {
            a.println("<?xml version=\"1.0\" encoding=\"UTF-8\" standalone=\"yes\"?>");
        }
        
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            161, 143, 119, 255, 160, 86, 71})]
        [global::IKVM.Attributes.Throws("java.sql.SQLException")]
        public virtual void printXML(global::java.io.PrintWriter pw, int i) {
            // i is the nesting depth, and each level indents by two spaces. For example, i = 2
            // prints four spaces before the element.
            int a = 0;
            for (; a < i; a++) {
                pw.print("  ");
            }
            // Emits one self-closing element with the type code, identity hash code, LDS offset,
            // size and alignment. nullOffset and dbTypeCode are not included.
            pw.println(new global::java.lang.StringBuffer().append("<OracleType typecode=\"").append(typeCode).append("\"").append(" hashCode=\"").append(global::java.lang.Object.instancehelper_hashCode(this)).append("\" ").append(" ldsOffset=\"").append(ldsOffset).append("\"").append(" sizeForLds=\"").append(sizeForLds).append("\"").append(" alignForLds=\"").append(alignForLds).append("\"").append(" />").toString());
        }
        
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            24, 200, 103})]
        public OracleType(int i) : 
                this() {
            // Runs after this(), so the type code is set on top of the zeroed defaults.
            this.typeCode = i;
        }
        
        [global::IKVM.Attributes.Throws("java.sql.SQLException")]
        public virtual bool isInHierarchyOf(global::oracle.sql.StructDescriptor sd) {
            return false;
        }
        
        public virtual bool isObjectType() {
            return false;
        }
        
        public virtual global::oracle.sql.TypeDescriptor getTypeDescriptor() {
            return null;
        }
        
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            89, 130, 134, 139, 135, 188, 135, 102, 50, 198, 
            232, 70})]
        [global::IKVM.Attributes.Throws("java.sql.SQLException")]
        public virtual global::oracle.sql.Datum[] toDatumArray(object obj, global::oracle.jdbc.@internal.OracleConnection oc, long l, int i) {
            global::oracle.sql.Datum[] _d = null;
            // A null input returns a null array rather than an empty one.
            if (obj != null) {
                if (obj is object[]) {
                    object[] a = ((object[])(obj));
                    // l is a 1-based start index. With i == -1 every element from l on is
                    // converted; otherwise at most i elements are taken. Example: 10 elements, l = 3,
                    // i = 5 gives min(8, 5) = 5 elements, a[2] to a[6].
                    int b = ((int)(((i != -1) ? java.lang.Math.min(((long)(a.Length - l + 1)), ((long)(i))) : a.Length - l + 1)));
                    _d = new global::oracle.sql.Datum[b];
                    for (int j = 0; j < b; j++) {
                        // Subtracting 1 turns the 1-based position l + j into a 0-based array
                        // index.
                        _d[j] = toDatum(a[(int)l + (int)j - 1], oc);
                    }
                }
                else {
                    // Any input that is not an object array is passed to
                    // DatabaseError.throwSqlException with code 59.
                    global::oracle.jdbc.driver.DatabaseError.throwSqlException(59, obj);
                }
            }
            return _d;
        }
        
        [global::IKVM.Attributes.Throws("java.sql.SQLException")]
        public virtual int getTypeCode() {
            return typeCode;
        }
        
        [global::IKVM.Attributes.Throws("java.sql.SQLException")]
        public virtual int getPrecision() {
            return 0;
        }
        
        [global::IKVM.Attributes.Throws("java.sql.SQLException")]
        public virtual int getScale() {
            return 0;
        }
        
        [global::IKVM.Attributes.Throws("java.sql.SQLException")]
        public virtual bool isNCHAR() {
            return false;
        }
        
        public virtual void setTypeCode(int i) {
            typeCode = i;
        }
        
        public virtual void setDBTypeCode(int i) {
            dbTypeCode = i;
        }
        
        [global::IKVM.Attributes.Throws("java.sql.SQLException")]
        public virtual int getDBTypeCode() {
            return dbTypeCode;
        }
        
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            160, 93, 108, 140, 110, 110})]
        [global::IKVM.Attributes.Throws("java.sql.SQLException")]
        public virtual void parseTDSrec(global::oracle.jdbc.oracore.TDSReader tdsr) {
            // Takes the reader's current null and LDS slots, then advances both counters by one.
            // Types parsed in sequence from one reader therefore get consecutive slots. For
            // example, a reader at nullOffset 3 gives this type 3 and moves to 4.
            nullOffset = tdsr.nullOffset;
            ldsOffset = tdsr.ldsOffset;
            tdsr.nullOffset = tdsr.nullOffset + 1;
            tdsr.ldsOffset = tdsr.ldsOffset + 1;
        }
        
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            160, 111, 136, 110, 238, 69})]
        public virtual int getSizeLDS(byte[] barr) {
            // Size and alignment are filled together on first use from the descriptor bytes in
            // barr, at position 5. Later calls ignore barr and return the cached value.
            if (sizeForLds == 0) {
                // The sbyte casts keep only the low byte, so results fall in -128..127. For
                // example, 200 becomes -56. If the size narrows to 0, it is recomputed on every
                // call.
                sizeForLds = (sbyte)global::oracle.jdbc.oracore.Util.fdoGetSize(barr, 5);
                alignForLds = (sbyte)global::oracle.jdbc.oracore.Util.fdoGetAlign(barr, 5);
            }
            return sizeForLds;
        }
        
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            160, 133, 136, 110, 238, 69})]
        public virtual int getAlignLDS(byte[] barr) {
            // Tests sizeForLds, not alignForLds, because both are cached together. A zero
            // alignment with a nonzero size is still treated as computed.
            if (sizeForLds == 0) {
                sizeForLds = (sbyte)global::oracle.jdbc.oracore.Util.fdoGetSize(barr, 5);
                alignForLds = (sbyte)global::oracle.jdbc.oracore.Util.fdoGetAlign(barr, 5);
            }
            return alignForLds;
        }
        
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            160, 178, 133, 134, 194, 135})]
        [global::IKVM.Attributes.Throws("java.sql.SQLException")]
        protected internal virtual object unpickle81rec(global::oracle.jdbc.oracore.PickleContext pc, int i, global::java.util.Map m) {
            // The value 9 equals STYLE_SKIP. The value is stepped over in the pickle stream so
            // later reads stay in position, and null is returned without calling toObject.
            if (i == 9) {
                pc.skipDataValue();
                return null;
            }
            else {
                // Any other style reads the value's bytes and lets toObject build the result. In
                // this base class toObject returns null.
                byte[] barr = pc.readDataValue();
                return toObject(barr, i, m);
            }
        }
        
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            159, 64, 68, 133, 134, 194, 136})]
        [global::IKVM.Attributes.Throws("java.sql.SQLException")]
        protected internal virtual object unpickle81rec(global::oracle.jdbc.oracore.PickleContext pc, byte b, int i, global::java.util.Map m) {
            // b is widened to int and narrowed back to byte before use, so its value reaches
            // readDataValue unchanged.
            int l = ((int)(b));
            if (i == 9) {
                pc.skipDataValue();
                return null;
            }
            else {
                byte[] barr = pc.readDataValue(((byte)(l)));
                return toObject(barr, i, m);
            }
        }
        
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            160, 215, 102})]
        [global::IKVM.Attributes.Throws("java.sql.SQLException")]
        protected internal virtual global::oracle.sql.Datum unpickle81datumAsNull(global::oracle.jdbc.oracore.PickleContext pc, byte b1, byte b2) {
            // The base version reports error code 1 through DatabaseError.throwSqlException. The
            // return statement only completes the method's signature.
            global::oracle.jdbc.driver.DatabaseError.throwSqlException(1);
            return null;
        }
        
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            160, 243, 142, 207})]
        [global::IKVM.Attributes.Throws("java.sql.SQLException")]
        protected internal virtual int pickle81(global::oracle.jdbc.oracore.PickleContext pc, global::oracle.sql.Datum d) {
            // Writes a length prefix and then the datum's bytes. It returns the combined count
            // reported by writeLength and writeData.
            int n = pc.writeLength(((int)(d.getLength())));
            return n + pc.writeData(d.shareBytes());
        }
        
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            161, 1, 108, 108, 108, 108, 108, 108})]
        [global::IKVM.Attributes.Throws("java.io.IOException")]
        internal virtual void writeSerializedFields(global::java.io.ObjectOutputStream a) {
            // Writes six ints in a fixed order that readSerializedFields reads back in the same
            // order. Unlike writeObject, it does not write metaDataInitialized.
            a.writeInt(this.nullOffset);
            a.writeInt(this.ldsOffset);
            a.writeInt(this.sizeForLds);
            a.writeInt(this.alignForLds);
            a.writeInt(this.typeCode);
            a.writeInt(this.dbTypeCode);
        }
        
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            161, 15, 108, 108, 108, 108, 108, 108})]
        [global::IKVM.Attributes.Throws(new string[] {
            "java.io.IOException", 
            "java.lang.ClassNotFoundException"})]
        internal virtual void readSerializedFields(global::java.io.ObjectInputStream a) {
            // Must read exactly the fields and order written by writeSerializedFields, or every
            // later value in the stream shifts.
            this.nullOffset = a.readInt();
            this.ldsOffset = a.readInt();
            this.sizeForLds = a.readInt();
            this.alignForLds = a.readInt();
            this.typeCode = a.readInt();
            this.dbTypeCode = a.readInt();
        }
        
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            161, 33, 108, 108, 108, 108, 108, 108, 108})]
        [global::IKVM.Attributes.Throws("java.io.IOException")]
        private void writeObject(global::java.io.ObjectOutputStream a) {
            // Java serialization hook. It writes the same six ints as writeSerializedFields, plus
            // metaDataInitialized, which readObject expects last.
            a.writeInt(this.nullOffset);
            a.writeInt(this.ldsOffset);
            a.writeInt(this.sizeForLds);
            a.writeInt(this.alignForLds);
            a.writeInt(this.typeCode);
            a.writeInt(this.dbTypeCode);
            a.writeBoolean(this.metaDataInitialized);
        }
        
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            161, 49, 108, 108, 108, 108, 108, 108, 108})]
        [global::IKVM.Attributes.Throws(new string[] {
            "java.io.IOException", 
            "java.lang.ClassNotFoundException"})]
        private void readObject(global::java.io.ObjectInputStream a) {
            // Mirrors writeObject field for field, including the trailing boolean. Adding a field
            // means changing both methods in the same position.
            this.nullOffset = a.readInt();
            this.ldsOffset = a.readInt();
            this.sizeForLds = a.readInt();
            this.alignForLds = a.readInt();
            this.typeCode = a.readInt();
            this.dbTypeCode = a.readInt();
            this.metaDataInitialized = a.readBoolean();
        }
        
        [global::IKVM.Attributes.Throws("java.sql.SQLException")]
        public virtual void setConnection(global::oracle.jdbc.@internal.OracleConnection oc) {
        }
        
        [global::IKVM.Attributes.Throws("java.sql.SQLException")]
        public virtual void initMetadataRecursively() {
        }
        
        [global::IKVM.Attributes.Throws("java.sql.SQLException")]
        public virtual void initNamesRecursively() {
        }
        
        [global::IKVM.Attributes.Throws("java.sql.SQLException")]
        public virtual void initChildNamesRecursively(global::java.util.Map m) {
        }
        
        [global::IKVM.Attributes.Throws("java.sql.SQLException")]
        public virtual void cacheDescriptor() {
        }
        
        [global::IKVM.Attributes.Throws("java.sql.SQLException")]
        public virtual void setNames(string str1, string str2) {
        }
        
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            161, 122, 102, 103, 103, 104})]
        [global::IKVM.Attributes.Throws("java.sql.SQLException")]
        public virtual string toXMLString() {
            // Collects the XML header and the element at depth 0 in an in-memory buffer and
            // returns the buffer's contents as a string.
            global::java.io.StringWriter sw = new global::java.io.StringWriter();
            global::java.io.PrintWriter pw = new global::java.io.PrintWriter(((global::java.io.Writer)(sw)));
            printXMLHeader(pw);
            printXML(pw, 0);
            return sw.getBuffer().substring(0);
        }
        
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            161, 131, 104, 103, 104})]
        [global::IKVM.Attributes.Throws("java.sql.SQLException")]
        public virtual void printXML(global::java.io.PrintStream ps) {
            // The true argument turns on auto-flush, so each println in printXMLHeader and
            // printXML reaches the stream immediately.
            global::java.io.PrintWriter pw = new global::java.io.PrintWriter(((global::java.io.OutputStream)(ps)), true);
            printXMLHeader(pw);
            printXML(pw, 0);
        }
        
        [global::IKVM.Attributes.HideFromJava()]
        public static implicit operator global::java.io.Serializable(OracleType o) {
            // Lets an OracleType be used where the java.io.Serializable interface type is
            // expected.
            return global::java.io.Serializable.Cast(o);
        }
        
        [global::IKVM.Attributes.HideFromJava()]
        [global::System.Security.SecurityCritical()]
        protected virtual void GetObjectData(global::System.Runtime.Serialization.SerializationInfo p0, global::System.Runtime.Serialization.StreamingContext p1) {
            // Bridges .NET ISerializable to Java serialization through the ikvm serialization
            // helper, which writes this object's state into the SerializationInfo.
            global::ikvm.@internal.Serialization.writeObject(this, p0);
        }
        
        void global::System.Runtime.Serialization.ISerializable.GetObjectData(global::System.Runtime.Serialization.SerializationInfo p0, global::System.Runtime.Serialization.StreamingContext p1) {
            // Explicit interface implementation that forwards to the protected virtual
            // GetObjectData, so subclasses can override it.
            this.GetObjectData(p0, p1);
        }
        
        [global::IKVM.Attributes.HideFromJava()]
        protected OracleType(global::System.Runtime.Serialization.SerializationInfo p0, global::System.Runtime.Serialization.StreamingContext p1) {
            // Deserialization constructor used with GetObjectData. It restores state through the
            // ikvm helper instead of running the zeroing constructor.
            global::ikvm.@internal.Serialization.readObject(this, p0);
        }
    }
}
