/*
 * Describes an opaque SQL type and converts opaque values between their byte image and their value
 * bytes. createDescriptor caches descriptors on the connection by name, returning the cached one
 * or building and storing a new one. Building from a name runs initPickler, which resolves the
 * type through the connection and keeps the resulting OracleTypeOPAQUE as pickler. The size and
 * library queries, descType, toBytes and toValue all go through that pickler. getClass maps the
 * type to a Java class by trying several spellings of its name in a caller's map.
 */
namespace oracle.sql {
    
    
    #line 30 "oracle.sql.OpaqueDescriptor"
    [global::System.Serializable()]
    [global::IKVM.Attributes.ImplementsAttribute(new string[] {
            "java.io.Serializable"})]
    public class OpaqueDescriptor : oracle.sql.TypeDescriptor, global::java.io.Serializable.__Interface {
        
        internal const bool DEBUG = false;
        
        internal const long serialVersionUID = 1013921343538311063;
        
        public const bool TRACE = false;
        
        public const bool PRIVATE_TRACE = false;
        
        public const string BUILD_DATE = "Sat_Feb__2_11:39:33_PST_2008";
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
                30, 238, 69, 204, 109})]
        [global::IKVM.Attributes.ThrowsAttribute("java.sql.SQLException")]
        public static oracle.sql.OpaqueDescriptor createDescriptor(string str, java.sql.Connection c) {
            // A null or empty name or a null connection raises a SQLException with code 60 before
            // any parsing happens.
            if (((str == null) 
                        || (global::java.lang.String.instancehelper_length(str) == 0)) 
                        || (c == null)) {
                oracle.jdbc.driver.DatabaseError.throwSqlException(60, "Invalid arguments");
            }
            oracle.sql.SQLName sqln = new oracle.sql.SQLName(str, ((oracle.jdbc.OracleConnection)(c)));
            return oracle.sql.OpaqueDescriptor.createDescriptor(sqln, c);
        }
        
        // Builds from an already resolved opaque type, which base receives as an OracleTypeADT;
        // unlike the name-based constructors, this one does not call initPickler.
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
                127, 201})]
        [global::IKVM.Attributes.ThrowsAttribute("java.sql.SQLException")]
        public OpaqueDescriptor(oracle.sql.SQLName sqln, oracle.jdbc.oracore.OracleTypeOPAQUE otopaque, java.sql.Connection c) : 
                base(sqln, ((oracle.jdbc.oracore.OracleTypeADT)(otopaque)), c) {
        }
        
        // Builds from a resolved ADT type and does not call initPickler.
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
                160, 112, 200})]
        [global::IKVM.Attributes.ThrowsAttribute("java.sql.SQLException")]
        public OpaqueDescriptor(oracle.jdbc.oracore.OracleTypeADT otadt, java.sql.Connection c) : 
                base(otadt, c) {
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
                57, 167, 210, 131, 136, 237, 69})]
        [global::IKVM.Attributes.ThrowsAttribute("java.sql.SQLException")]
        public static oracle.sql.OpaqueDescriptor createDescriptor(oracle.sql.SQLName sqln, java.sql.Connection c) {
            string name = sqln.getName();
            // Looks up the descriptor cached on the connection under the parsed full name.
            // Repeated calls for one type on one connection therefore return the same descriptor
            // and resolve the type only once.
            oracle.sql.OpaqueDescriptor d = ((oracle.sql.OpaqueDescriptor)(((oracle.jdbc.OracleConnection)(c)).getDescriptor(name)));
            if (d == null) {
                // On a miss, the new descriptor resolves its type in its constructor and is stored
                // under the same name before it is returned.
                d = new oracle.sql.OpaqueDescriptor(sqln, c);
                ((oracle.jdbc.OracleConnection)(c)).putDescriptor(name, d);
            }
            return d;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
                161, 32, 134, 102, 59, 166, 155, 104, 109, 191, 
                70, 140, 231, 69})]
        [global::IKVM.Attributes.ThrowsAttribute("java.sql.SQLException")]
        internal virtual string descType(java.lang.StringBuffer buf, int indent) {
            string text = "";
            {
                int i = 0;
                // Adds two spaces per indent level: indent 2 gives four spaces before the type
                // name, and indent 0 or a negative value gives none.
                for (; i < indent; i += 1) {
                    text = new java.lang.StringBuffer().append(text).append("  ").toString();
                }
            }
            new java.lang.StringBuffer().append(text).append("  ").toString();
            // Appends to the caller's buffer and returns the buffer's whole contents, so any text
            // already in buf is part of the result. The appended line looks like "NAME maxLen=0
            // isTrusted=false hasUnboundedSize=true hasFixedSize=false" followed by a newline.
            buf.append(text);
            buf.append(this.getTypeName());
            buf.append(new java.lang.StringBuffer().append(" maxLen=").append(this.getMaxLength()).append(" isTrusted=").append(this.isTrustedLibrary()).append(" hasUnboundedSize=").append(this.hasUnboundedSize()).append(" hasFixedSize=").append(this.hasFixedSize()).toString());
            buf.append("\n");
            string result = buf.toString();
            return result;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
                159, 83, 99, 130, 136, 233, 70, 209, 99, 42, 
                99, 233, 70})]
        [global::IKVM.Attributes.ThrowsAttribute("java.sql.SQLException")]
        internal virtual byte[] toBytes(oracle.sql.OPAQUE o, bool useLocator) {
            // useLocator only decides whether o keeps the bytes this call produces.
            int i = useLocator ? 1 : 0;
            byte[] result;
            // Bytes already held by o are returned as they are, with no linearizing and no
            // clearing, whatever useLocator is.
            if (o.shareBytes() != null) {
                result = o.shareBytes();
            }
            else {
                bool done = false;
                try {
                    // Otherwise the pickler linearizes o into its byte image.
                    result = ((byte[])(this.pickler.linearize(o)));
                    done = true;
                }
                finally {
                    // With useLocator false, o's share bytes are reset to null both when linearize
                    // throws (in finally) and after it succeeds, so the returned array is not left
                    // on o. With useLocator true, they stay as linearize left them.
                    if (!done) {
                        if (i == 0) {
                            o.setShareBytes(null);
                        }
                    }
                }
                if (i == 0) {
                    o.setShareBytes(null);
                }
            }
            return result;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
                159, 76, 131, 130, 136, 233, 70, 151, 203, 99, 
                42, 99, 233, 70})]
        [global::IKVM.Attributes.ThrowsAttribute("java.sql.SQLException")]
        internal virtual byte[] toValue(oracle.sql.OPAQUE o, bool useLocator) {
            int i = useLocator ? 1 : 0;
            byte[] result;
            // A value already held by o is returned directly.
            if (o.value != null) {
                result = o.value;
            }
            else {
                bool done = false;
                try {
                    // Otherwise o's byte image is unlinearized from offset 0 into o itself, and
                    // the result is whatever that leaves in o.value.
                    this.pickler.unlinearize(o.shareBytes(), 0, ((oracle.sql.Datum)(o)), 1, ((global::java.util.Map)(null)));
                    result = o.value;
                    done = true;
                }
                finally {
                    // With useLocator false, o.value is reset to null on failure and again after
                    // success, so the caller gets the bytes but o does not keep them.
                    if (!done) {
                        if (i == 0) {
                            o.value = null;
                        }
                    }
                }
                if (i == 0) {
                    o.value = null;
                }
            }
            return result;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
                161, 66, 226, 69, 167, 141, 103, 135, 131, 115, 
                173, 135, 200, 131, 115, 191, 17, 131, 191, 53, 
                131, 191, 33, 131, 191, 33, 227, 69})]
        [global::IKVM.Attributes.ThrowsAttribute("java.sql.SQLException")]
        public virtual java.lang.Class getClass(java.util.Map m) {
            // The lookup stops at the first hit. It tries the full name from getName first; then,
            // only when this type's schema is the connection's default schema for named types, it
            // tries the bare type name.
            string name = this.getName();
            java.lang.Class c = ((java.lang.Class)(m.@get(name)));
            if (((c == null) 
                        && global::java.lang.String.instancehelper_equals(this.connection.getDefaultSchemaNameForNamedTypes(), this.getSchemaName()))) {
                c = ((java.lang.Class)(m.@get(this.getTypeName())));
            }
            // Unless SQLName.s_parseAllFormat is set, only those two keys are tried and c may be
            // null.
            if (!oracle.sql.SQLName.s_parseAllFormat) {
                return c;
            }
            // The remaining keys cover quoted spellings. For schema S and type T they are "T"
            // (default schema only), "S"."T", "S".T and S."T". If none matches, null is returned
            // rather than an exception.
            if (((c == null) 
                        && global::java.lang.String.instancehelper_equals(this.connection.getDefaultSchemaNameForNamedTypes(), this.getSchemaName()))) {
                c = ((java.lang.Class)(m.@get(new java.lang.StringBuffer().append("\"").append(this.getTypeName()).append("\"").toString())));
            }
            if ((c == null)) {
                c = ((java.lang.Class)(m.@get(new java.lang.StringBuffer().append("\"").append(this.getSchemaName()).append("\"").append(".").append("\"").append(this.getTypeName()).append("\"").toString())));
            }
            if ((c == null)) {
                c = ((java.lang.Class)(m.@get(new java.lang.StringBuffer().append("\"").append(this.getSchemaName()).append("\"").append(".").append(this.getTypeName()).toString())));
            }
            if ((c == null)) {
                c = ((java.lang.Class)(m.@get(new java.lang.StringBuffer().append(this.getSchemaName()).append(".").append("\"").append(this.getTypeName()).append("\"").toString())));
            }
            return c;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
                106, 202, 198})]
        [global::IKVM.Attributes.ThrowsAttribute("java.sql.SQLException")]
        public OpaqueDescriptor(oracle.sql.SQLName sqln, java.sql.Connection c) : 
                base(sqln, c) {
            // Resolving the type at construction means a bad name fails here, and later pickler
            // calls get an OracleTypeOPAQUE.
            this.initPickler();
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
                160, 76, 156, 150, 155, 255, 4, 77, 226, 53, 
                225, 69, 104, 140, 255, 17, 71})]
        [global::IKVM.Attributes.ThrowsAttribute("java.sql.SQLException")]
        private void initPickler() {
            try {
                // Resolution starts from a generic ADT type built from the name, and init loads
                // its description through the connection. cleanup returns the specific type, which
                // must be opaque or the cast fails. setDescriptor then links that type back to
                // this descriptor.
                this.pickler = new oracle.jdbc.oracore.OracleTypeADT(this.getName(), ((java.sql.Connection)(this.connection)));
                ((oracle.jdbc.oracore.OracleTypeADT)(this.pickler)).init(this.connection);
                this.pickler = ((oracle.jdbc.oracore.OracleTypeOPAQUE)(((oracle.jdbc.oracore.OracleTypeADT)(this.pickler)).cleanup()));
                this.pickler.setDescriptor(this);
            }
            catch (global::System.Exception _x) {
                // SQLExceptions pass through unchanged. Any other Java exception is replaced by a
                // SQLException with code 60 naming the unresolved type, and exceptions with no
                // Java mapping are rethrown as they are.
                global::java.lang.Exception sqle = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.lang.Exception>(_x, global::IKVM.Runtime.ByteCodeHelper.MapFlags.None);
                if (sqle == null) {
                    throw;
                }
                if ((sqle is java.sql.SQLException)) {
                    throw ((global::java.sql.SQLException)(sqle));
                }
                oracle.jdbc.driver.DatabaseError.throwSqlException(60, new java.lang.StringBuffer().append("Unable to resolve type \"").append(this.getName()).append("\"").toString());
            }
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTableAttribute(361)]
        [global::IKVM.Attributes.ThrowsAttribute("java.sql.SQLException")]
        public virtual bool hasUnboundedSize() {
            // Like the other size and library queries, this forwards to pickler cast as
            // OracleTypeOPAQUE, so it depends on pickler holding that type.
            return ((oracle.jdbc.oracore.OracleTypeOPAQUE)(this.pickler)).isUnboundedSized();
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
                160, 197, 253, 69})]
        [global::IKVM.Attributes.ThrowsAttribute("java.sql.SQLException")]
        public virtual long getMaxLength() {
            // An unbounded type reports 0 instead of the pickler's limit. A bounded one returns
            // the pickler's int maximum widened to long, so a limit of 2000 gives 2000L.
            long len = !this.hasUnboundedSize() ? ((long)(((oracle.jdbc.oracore.OracleTypeOPAQUE)(this.pickler)).getMaxLength())) : 0;
            return len;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTableAttribute(333)]
        [global::IKVM.Attributes.ThrowsAttribute("java.sql.SQLException")]
        public virtual bool isTrustedLibrary() {
            return ((oracle.jdbc.oracore.OracleTypeOPAQUE)(this.pickler)).isTrustedLibrary();
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTableAttribute(376)]
        [global::IKVM.Attributes.ThrowsAttribute("java.sql.SQLException")]
        public virtual bool hasFixedSize() {
            return ((oracle.jdbc.oracore.OracleTypeOPAQUE)(this.pickler)).isFixedSized();
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
                86, 202, 198})]
        [global::IKVM.Attributes.ThrowsAttribute("java.sql.SQLException")]
        public OpaqueDescriptor(string str, java.sql.Connection c) : 
                base(str, c) {
            this.initPickler();
        }
        
        public override int getTypeCode() {
            return 2007;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTableAttribute(347)]
        [global::IKVM.Attributes.ThrowsAttribute("java.sql.SQLException")]
        public virtual bool isModeledInC() {
            return ((oracle.jdbc.oracore.OracleTypeOPAQUE)(this.pickler)).isModeledInC();
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
                161, 19, 102, 201})]
        [global::IKVM.Attributes.ThrowsAttribute("java.sql.SQLException")]
        public virtual string descType() {
            // Starts from an empty buffer at indent 0, so the result is exactly one description
            // line.
            java.lang.StringBuffer buf = new java.lang.StringBuffer();
            string result = this.descType(buf, 0);
            return result;
        }
        
        [global::IKVM.Attributes.ModifiersAttribute(global::IKVM.Attributes.Modifiers.Final | global::IKVM.Attributes.Modifiers.Private | global::IKVM.Attributes.Modifiers.Static)]
        private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
        
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        public static implicit operator global::java.io.Serializable(OpaqueDescriptor f) {
            return global::java.io.Serializable.Cast(f);
        }
        
        [global::IKVM.Attributes.ThrowsAttribute("java.io.IOException")]
        private void writeObject(java.io.ObjectOutputStream s) {
        }
        
        [global::IKVM.Attributes.ThrowsAttribute("java.io.IOException", "java.lang.ClassNotFoundException")]
        private void readObject(java.io.ObjectInputStream s) {
        }
        
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        protected OpaqueDescriptor(global::System.Runtime.Serialization.SerializationInfo info, global::System.Runtime.Serialization.StreamingContext context) : 
                base(info, context) {
        }
    }
}
