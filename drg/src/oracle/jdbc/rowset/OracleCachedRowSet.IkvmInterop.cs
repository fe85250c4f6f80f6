/*
 * Lets .NET code use the Java cached rowset through IKVM: it adds explicit implementations of JDBC
 * ResultSet and Wrapper members, maps IDisposable onto close, supplies the .NET serialization
 * constructor, and re-exposes state held by the OracleRowSet base as properties. The ResultSet and
 * Wrapper members here do no work of their own. Calling any of them through its interface throws
 * java.lang.AbstractMethodError, whose message names the Java member and its descriptor. Every
 * property reads and writes the matching base member, so there is one store of the rowset's
 * settings and listener state, and a write through either name is seen by the other. The IKVM
 * HideFrom attributes keep these .NET-facing members out of the Java view of the type.
 */
namespace oracle.jdbc.rowset {
    public partial class OracleCachedRowSet : oracle.jdbc.rowset.OracleRowSet, global::java.io.Serializable.__Interface, global::java.sql.ResultSet, global::java.sql.Wrapper, global::java.lang.AutoCloseable, global::java.lang.Cloneable.__Interface, global::javax.sql.RowSet, global::javax.sql.rowset.Joinable, global::javax.sql.RowSetInternal, global::javax.sql.rowset.CachedRowSet {
        
        /// <summary>
        /// Private sealed subclass of the IKVM runtime's CallerID type, scoped to this class; it
        /// declares no fields or behavior beyond what the base provides.
        /// </summary>
        private sealed class CallerId : global::ikvm.@internal.CallerID {
            
            /// <summary>
            /// Empty internal constructor; because the class is private, only code inside
            /// OracleCachedRowSet can create an instance.
            /// </summary>
            internal CallerId() {
            }
        }
        
        /// <summary>
        /// Explicit ResultSet.getSQLXML by column index. It is reachable only through a
        /// java.sql.ResultSet reference, not through an OracleCachedRowSet reference, and it throws
        /// AbstractMethodError instead of reading a value.
        /// </summary>
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        global::java.sql.SQLXML global::java.sql.ResultSet.getSQLXML(int a) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.getSQLXML(I)Ljava.sql.SQLXML;");
        }
        
        /// <summary>
        /// Column-label form of getSQLXML. The string parameter appears in the descriptor as
        /// Ljava.lang.String;, and the call throws the same way as the index form.
        /// </summary>
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        global::java.sql.SQLXML global::java.sql.ResultSet.getSQLXML(string a) {
            // The message is split into two literals joined with +. Both are constants, so C#
            // folds them into one string at compile time and nothing is concatenated at run time.
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.getSQLXML(Ljava.lang.String;)Ljava.sql." +
                    "SQLXML;");
        }
        
        /// <summary>
        /// updateSQLXML by index also throws, so no column is changed and the cached row stays as
        /// it was. The trailing V in the descriptor marks a void return.
        /// </summary>
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateSQLXML(int a, global::java.sql.SQLXML b) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateSQLXML(ILjava.sql.SQLXML;)V");
        }
        
        /// <summary>
        /// Label form of updateSQLXML. It throws before using either argument, so a null label or
        /// value gives the same AbstractMethodError, not a NullPointerException.
        /// </summary>
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateSQLXML(string a, global::java.sql.SQLXML b) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateSQLXML(Ljava.lang.String;Ljava.sq" +
                    "l.SQLXML;)V");
        }
        
        /// <summary>
        /// getNString by index throws and returns no string, so a caller gets an
        /// AbstractMethodError rather than null for an empty column.
        /// </summary>
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        string global::java.sql.ResultSet.getNString(int a) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.getNString(I)Ljava.lang.String;");
        }
        
        /// <summary>
        /// getNString by column label, with the same throwing behavior as the index form.
        /// </summary>
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        string global::java.sql.ResultSet.getNString(string a) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.getNString(Ljava.lang.String;)Ljava.lang" +
                    ".String;");
        }
        
        /// <summary>
        /// getNCharacterStream by index throws, so no Reader is created and there is nothing for
        /// the caller to close.
        /// </summary>
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        global::java.io.Reader global::java.sql.ResultSet.getNCharacterStream(int a) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.getNCharacterStream(I)Ljava.io.Reader;");
        }
        
        /// <summary>
        /// Column-label getNCharacterStream; it throws with a descriptor ending in Ljava.io.Reader;
        /// for the return type.
        /// </summary>
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        global::java.io.Reader global::java.sql.ResultSet.getNCharacterStream(string a) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.getNCharacterStream(Ljava.lang.String;)Lj" +
                    "ava.io.Reader;");
        }
        
        /// <summary>
        /// The three-argument stream updates that follow take a length as a long, shown as J in
        /// each descriptor. Because each one throws first, a negative or overflowing length is
        /// never checked.
        /// </summary>
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateNCharacterStream(int a, global::java.io.Reader b, long c) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateNCharacterStream(ILjava.io.Reader;J" +
                    ")V");
        }
        
        /// <summary>
        /// Label form of updateNCharacterStream with a length; the Reader passed in is neither read
        /// nor closed here.
        /// </summary>
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateNCharacterStream(string a, global::java.io.Reader b, long c) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateNCharacterStream(Ljava.lang.String;L" +
                    "java.io.Reader;J)V");
        }
        
        /// <summary>
        /// updateAsciiStream by index with a long length. It throws without reading the
        /// InputStream, so the stream's position is unchanged.
        /// </summary>
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateAsciiStream(int a, global::java.io.InputStream b, long c) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateAsciiStream(ILjava.io.InputStream;J)V" +
                    "");
        }
        
        /// <summary>
        /// updateBinaryStream by index with a long length; it throws without consuming any bytes
        /// from the stream.
        /// </summary>
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateBinaryStream(int a, global::java.io.InputStream b, long c) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateBinaryStream(ILjava.io.InputStream;J" +
                    ")V");
        }
        
        /// <summary>
        /// updateCharacterStream by index with a long length; it throws before touching the Reader.
        /// </summary>
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateCharacterStream(int a, global::java.io.Reader b, long c) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateCharacterStream(ILjava.io.Reader;J)V" +
                    "");
        }
        
        /// <summary>
        /// Label forms of the three length-taking stream updates follow the same pattern as the
        /// index forms above.
        /// </summary>
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateAsciiStream(string a, global::java.io.InputStream b, long c) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateAsciiStream(Ljava.lang.String;Ljava" +
                    ".io.InputStream;J)V");
        }
        
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateBinaryStream(string a, global::java.io.InputStream b, long c) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateBinaryStream(Ljava.lang.String;Ljav" +
                    "a.io.InputStream;J)V");
        }
        
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateCharacterStream(string a, global::java.io.Reader b, long c) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateCharacterStream(Ljava.lang.String;Lj" +
                    "ava.io.Reader;J)V");
        }
        
        /// <summary>
        /// updateBlob and updateClob with an explicit length, by index or label, each throw, so no
        /// large-object value is built from the stream.
        /// </summary>
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateBlob(int a, global::java.io.InputStream b, long c) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateBlob(ILjava.io.InputStream;J)V");
        }
        
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateBlob(string a, global::java.io.InputStream b, long c) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateBlob(Ljava.lang.String;Ljava.io.Inpu" +
                    "tStream;J)V");
        }
        
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateClob(int a, global::java.io.Reader b, long c) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateClob(ILjava.io.Reader;J)V");
        }
        
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateClob(string a, global::java.io.Reader b, long c) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateClob(Ljava.lang.String;Ljava.io.Reader" +
                    ";J)V");
        }
        
        /// <summary>
        /// updateNClob with a length, by index; it throws like the other stream-based updates and
        /// leaves the Reader unread.
        /// </summary>
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateNClob(int a, global::java.io.Reader b, long c) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateNClob(ILjava.io.Reader;J)V");
        }
        
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateNClob(string a, global::java.io.Reader b, long c) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateNClob(Ljava.lang.String;Ljava.io.Read" +
                    "er;J)V");
        }
        
        /// <summary>
        /// The two-argument overloads from here on take no length, so their descriptors have no J.
        /// They throw in the same way as the length-taking forms and do not consume the stream.
        /// </summary>
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateNCharacterStream(int a, global::java.io.Reader b) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateNCharacterStream(ILjava.io.Reader;)V" +
                    "");
        }
        
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateNCharacterStream(string a, global::java.io.Reader b) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateNCharacterStream(Ljava.lang.String;Lja" +
                    "va.io.Reader;)V");
        }
        
        /// <summary>
        /// updateAsciiStream by index without a length; it throws before reading any input.
        /// </summary>
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateAsciiStream(int a, global::java.io.InputStream b) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateAsciiStream(ILjava.io.InputStream;)V" +
                    "");
        }
        
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateBinaryStream(int a, global::java.io.InputStream b) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateBinaryStream(ILjava.io.InputStream;)V" +
                    "");
        }
        
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateCharacterStream(int a, global::java.io.Reader b) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateCharacterStream(ILjava.io.Reader;)V" +
                    "");
        }
        
        /// <summary>
        /// Label forms of the length-free stream updates mirror the index forms above and throw
        /// with their own descriptors.
        /// </summary>
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateAsciiStream(string a, global::java.io.InputStream b) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateAsciiStream(Ljava.lang.String;Ljava." +
                    "io.InputStream;)V");
        }
        
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateBinaryStream(string a, global::java.io.InputStream b) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateBinaryStream(Ljava.lang.String;Ljava" +
                    ".io.InputStream;)V");
        }
        
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateCharacterStream(string a, global::java.io.Reader b) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateCharacterStream(Ljava.lang.String;Lja" +
                    "va.io.Reader;)V");
        }
        
        /// <summary>
        /// updateBlob without a length, by index; the InputStream is left untouched because the
        /// method throws immediately.
        /// </summary>
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateBlob(int a, global::java.io.InputStream b) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateBlob(ILjava.io.InputStream;)V");
        }
        
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateBlob(string a, global::java.io.InputStream b) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateBlob(Ljava.lang.String;Ljava.io.Input" +
                    "Stream;)V");
        }
        
        /// <summary>
        /// updateClob and updateNClob without a length follow, by index and by label, each throwing
        /// before the Reader is used.
        /// </summary>
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateClob(int a, global::java.io.Reader b) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateClob(ILjava.io.Reader;)V");
        }
        
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateClob(string a, global::java.io.Reader b) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateClob(Ljava.lang.String;Ljava.io.Reade" +
                    "r;)V");
        }
        
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateNClob(int a, global::java.io.Reader b) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateNClob(ILjava.io.Reader;)V");
        }
        
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::java.sql.ResultSet.updateNClob(string a, global::java.io.Reader b) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.updateNClob(Ljava.lang.String;Ljava.io.Read" +
                    "er;)V");
        }
        
        /// <summary>
        /// Typed getObject by index, where b is the target Class. It throws before any conversion,
        /// so this member never raises a ClassCastException or SQLException for an unsupported
        /// type.
        /// </summary>
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        object global::java.sql.ResultSet.getObject(int a, global::java.lang.Class b) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.getObject(ILjava.lang.Class;)Ljava.lang.Ob" +
                    "ject;");
        }
        
        /// <summary>
        /// Typed getObject by column label; the descriptor ends with Ljava.lang.Object; because the
        /// Java method returns Object.
        /// </summary>
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        object global::java.sql.ResultSet.getObject(string a, global::java.lang.Class b) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.getObject(Ljava.lang.String;Ljava.lang.Cla" +
                    "ss;)Ljava.lang.Object;");
        }
        
        /// <summary>
        /// Wrapper.unwrap throws rather than returning this rowset or a delegate, so unwrapping
        /// through the Wrapper interface cannot succeed here.
        /// </summary>
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        object global::java.sql.Wrapper.unwrap(global::java.lang.Class a) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.unwrap(Ljava.lang.Class;)Ljava.lang.Object;" +
                    "");
        }
        
        /// <summary>
        /// Wrapper.isWrapperFor throws instead of returning false; Z in the descriptor is the
        /// boolean return.
        /// </summary>
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        bool global::java.sql.Wrapper.isWrapperFor(global::java.lang.Class a) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.rowset.OracleCachedRowSet.isWrapperFor(Ljava.lang.Class;)Z");
        }
        
        /// <summary>
        /// IDisposable.Dispose forwards to close, so a C# using block on the rowset closes it when
        /// the block exits, including on an exception. Calling Dispose twice calls close twice.
        /// </summary>
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        void global::System.IDisposable.Dispose() {
            this.close();
        }
        
        /// <summary>
        /// Constructor for .NET serialization. It passes the SerializationInfo and StreamingContext
        /// straight to the OracleRowSet base and does no work of its own; being protected, it lets
        /// subclasses chain to it.
        /// </summary>
        [global::IKVM.Attributes.HideFromJavaAttribute()]
        protected OracleCachedRowSet(global::System.Runtime.Serialization.SerializationInfo a, global::System.Runtime.Serialization.StreamingContext b) : 
                base(a, b) {
        }
        
        /// <summary>
        /// dataSource and the properties below each forward get and set to the base member of the
        /// same name, hiding it from code that sees this class. Values pass through unchanged with
        /// no validation, so null, empty or out-of-range values are stored as given.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflectionAttribute()]
        protected internal string dataSource {
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            get {
                return base.dataSource;
            }
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            set {
                base.dataSource = value;
            }
        }
        
        /// <summary>
        /// The data source name is forwarded to base.dataSourceName in both directions.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflectionAttribute()]
        protected internal string dataSourceName {
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            get {
                return base.dataSourceName;
            }
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            set {
                base.dataSourceName = value;
            }
        }
        
        /// <summary>
        /// The connection URL string is read from and written to base.url.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflectionAttribute()]
        protected internal string url {
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            get {
                return base.url;
            }
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            set {
                base.url = value;
            }
        }
        
        /// <summary>
        /// username and password forward to the base members with no check on either path, so a
        /// null is stored and returned as null.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflectionAttribute()]
        protected internal string username {
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            get {
                return base.username;
            }
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            set {
                base.username = value;
            }
        }
        
        [global::IKVM.Attributes.HideFromReflectionAttribute()]
        protected internal string password {
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            get {
                return base.password;
            }
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            set {
                base.password = value;
            }
        }
        
        /// <summary>
        /// typeMap is typed object here, but the base holds a java.util.Map. The setter casts, so
        /// null stores null, and any non-Map value throws InvalidCastException before the base is
        /// changed.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflectionAttribute()]
        protected internal object typeMap {
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            get {
                return base.typeMap;
            }
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            set {
                base.typeMap = ((global::java.util.Map)(value));
            }
        }
        
        /// <summary>
        /// maxFieldSize, maxRows, queryTimeout and fetchSize are ints passed through as they are;
        /// zero or a negative value is not rejected here.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflectionAttribute()]
        protected internal int maxFieldSize {
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            get {
                return base.maxFieldSize;
            }
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            set {
                base.maxFieldSize = value;
            }
        }
        
        [global::IKVM.Attributes.HideFromReflectionAttribute()]
        protected internal int maxRows {
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            get {
                return base.maxRows;
            }
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            set {
                base.maxRows = value;
            }
        }
        
        [global::IKVM.Attributes.HideFromReflectionAttribute()]
        protected internal int queryTimeout {
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            get {
                return base.queryTimeout;
            }
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            set {
                base.queryTimeout = value;
            }
        }
        
        [global::IKVM.Attributes.HideFromReflectionAttribute()]
        protected internal int fetchSize {
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            get {
                return base.fetchSize;
            }
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            set {
                base.fetchSize = value;
            }
        }
        
        /// <summary>
        /// transactionIsolation stores whatever int is given; this property does not check it
        /// against the JDBC isolation constants.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflectionAttribute()]
        protected internal int transactionIsolation {
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            get {
                return base.transactionIsolation;
            }
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            set {
                base.transactionIsolation = value;
            }
        }
        
        /// <summary>
        /// The escapeProcessing flag is forwarded to the base in both directions.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflectionAttribute()]
        protected internal bool escapeProcessing {
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            get {
                return base.escapeProcessing;
            }
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            set {
                base.escapeProcessing = value;
            }
        }
        
        /// <summary>
        /// command holds the command text; setting it here writes the base member directly, with no
        /// parsing.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflectionAttribute()]
        protected internal string command {
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            get {
                return base.command;
            }
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            set {
                base.command = value;
            }
        }
        
        /// <summary>
        /// concurrency, readOnly, fetchDirection, rowsetType and showDeleted below are forwarded
        /// unchanged to the base on get and set.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflectionAttribute()]
        protected internal int concurrency {
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            get {
                return base.concurrency;
            }
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            set {
                base.concurrency = value;
            }
        }
        
        [global::IKVM.Attributes.HideFromReflectionAttribute()]
        protected internal bool readOnly {
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            get {
                return base.readOnly;
            }
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            set {
                base.readOnly = value;
            }
        }
        
        [global::IKVM.Attributes.HideFromReflectionAttribute()]
        protected internal int fetchDirection {
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            get {
                return base.fetchDirection;
            }
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            set {
                base.fetchDirection = value;
            }
        }
        
        [global::IKVM.Attributes.HideFromReflectionAttribute()]
        protected internal int rowsetType {
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            get {
                return base.rowsetType;
            }
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            set {
                base.rowsetType = value;
            }
        }
        
        [global::IKVM.Attributes.HideFromReflectionAttribute()]
        protected internal bool showDeleted {
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            get {
                return base.showDeleted;
            }
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            set {
                base.showDeleted = value;
            }
        }
        
        /// <summary>
        /// listener returns the base Vector itself, with no copy made here. Adding to or removing
        /// from the returned Vector changes the rowset's listener list, while assigning replaces
        /// the whole Vector, and assigning null stores null.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflectionAttribute()]
        protected internal global::java.util.Vector listener {
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            get {
                return base.listener;
            }
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            set {
                base.listener = value;
            }
        }
        
        /// <summary>
        /// rowsetEvent reads and writes the base's RowSetEvent reference as is.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflectionAttribute()]
        protected internal global::javax.sql.RowSetEvent rowsetEvent {
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            get {
                return base.rowsetEvent;
            }
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            set {
                base.rowsetEvent = value;
            }
        }
        
        /// <summary>
        /// matchColumnIndexes and matchColumnNames expose the base Vectors by reference. A change
        /// made through either name is seen through the other, since one base member stands behind
        /// both.
        /// </summary>
        [global::IKVM.Attributes.HideFromReflectionAttribute()]
        protected internal global::java.util.Vector matchColumnIndexes {
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            get {
                return base.matchColumnIndexes;
            }
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            set {
                base.matchColumnIndexes = value;
            }
        }
        
        [global::IKVM.Attributes.HideFromReflectionAttribute()]
        protected internal global::java.util.Vector matchColumnNames {
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            get {
                return base.matchColumnNames;
            }
            [global::IKVM.Attributes.HideFromJavaAttribute()]
            set {
                base.matchColumnNames = value;
            }
        }
    }
}
