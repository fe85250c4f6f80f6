/*
 * Represents a struct value whose Java form is an instance of a class that the database names for
 * its type. toJdbc looks for that class in a type map kept on the connection and creates the map
 * on first use. When the map has no entry, it asks for the class name and schema, loads the class
 * and caches it under the SQL type name. It then converts this value with toClass. Both
 * constructors pass their arguments unchanged to STRUCT.
 */
namespace oracle.sql {
    
    
    #line 47 "oracle.sql.JAVA_STRUCT"
    [global::System.Serializable()]
    public class JAVA_STRUCT : oracle.sql.STRUCT {
        
        public const bool TRACE = false;
        
        public const bool PRIVATE_TRACE = false;
        
        public const string BUILD_DATE = "Sat_Feb__2_11:39:32_PST_2008";
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
                29, 201})]
        [global::IKVM.Attributes.ThrowsAttribute("java.sql.SQLException")]
        public JAVA_STRUCT(oracle.sql.StructDescriptor sd, byte[] barr, java.sql.Connection c) : 
                base(sd, barr, c) {
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
                10, 201})]
        [global::IKVM.Attributes.ThrowsAttribute("java.sql.SQLException")]
        public JAVA_STRUCT(oracle.sql.StructDescriptor sd, java.sql.Connection c, object[] objarr) : 
                base(sd, c, objarr) {
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
                50, 140, 130, 104, 180, 136, 177, 134, 242, 69, 
                140, 235, 69, 230, 69, 255, 3, 77, 226, 56, 
                226, 69, 255, 8, 69, 191, 13, 207})]
        [global::IKVM.Attributes.ThrowsAttribute("java.sql.SQLException")]
        public override object toJdbc() {
            // The connection's Java-object type map acts as a per-connection class cache. When
            // there is none, a Hashtable is created and stored on the connection, and cls stays
            // null, so the lookup below runs on this first call.
            object typeMap = this.getInternalConnection().getJavaObjectTypeMap();
            object cls = null;
            if ((typeMap != null)) {
                cls = ((object)(this.descriptor.getClass(((global::java.util.Map)(typeMap)))));
            }
            else {
                typeMap = new global::java.util.Hashtable(10);
                this.getInternalConnection().setJavaObjectTypeMap(((global::java.util.Hashtable)(typeMap)));
            }
            if ((cls == null)) {
                string className = oracle.sql.StructDescriptor.getJavaObjectClassName(((java.sql.Connection)(this.getInternalConnection())), this.getDescriptor());
                string schemaName = this.getDescriptor().getSchemaName();
                // A null or empty class name stops here with throwSqlException(1), since no class
                // can be loaded without it.
                if (((className == null) 
                            || (global::java.lang.String.instancehelper_length(className) == 0))) {
                    oracle.jdbc.driver.DatabaseError.throwSqlException(1);
                }
                try {
                    cls = ((object)(this.getInternalConnection().classForNameAndSchema(className, schemaName)));
                }
                catch (global::java.lang.ClassNotFoundException cE) {
                    // A missing class reaches the caller as a SQLException with code 49 that
                    // carries the ClassNotFoundException message.
                    oracle.jdbc.driver.DatabaseError.throwSqlException(49, new java.lang.StringBuffer().append("ClassNotFoundException: ").append(global::java.lang.Throwable.instancehelper_getMessage(((global::java.lang.Throwable)(cE)))).toString());
                }
                ((global::java.util.Map)(typeMap)).put(this.getSQLTypeName(), cls);
            }
            // The class resolved above is put into the type map under getSQLTypeName, so a later
            // lookup through the descriptor can find it without asking again. Conversion uses the
            // value's own map from getMap.
            object o = this.toClass(((java.lang.Class)(cls)), this.getMap());
            return o;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTableAttribute(170)]
        [global::IKVM.Attributes.ThrowsAttribute("java.sql.SQLException")]
        public override object toJdbc(java.util.Map m) {
            // The supplied map is ignored. The result always comes from the connection's type map
            // and the class that toJdbc() resolves.
            return this.toJdbc();
        }
        
        [global::IKVM.Attributes.ModifiersAttribute(global::IKVM.Attributes.Modifiers.Final | global::IKVM.Attributes.Modifiers.Private | global::IKVM.Attributes.Modifiers.Static)]
        private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
        
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        protected JAVA_STRUCT(global::System.Runtime.Serialization.SerializationInfo info, global::System.Runtime.Serialization.StreamingContext context) : 
                base(info, context) {
        }
    }
}
