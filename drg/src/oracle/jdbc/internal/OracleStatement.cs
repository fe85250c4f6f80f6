/*
 * Adds int constants to the JDBC and Oracle statement interfaces, with getters for fixed-string,
 * server-cursor, cache-state and statement-type values, plus sendBatch; the IKVM __Fields class
 * repeats each constant with the same value.
 */
namespace oracle.jdbc.@internal
{
    [global::IKVM.Attributes.ImplementsAttribute(new string[] {
        "oracle.jdbc.OracleStatement"})]
    public interface OracleStatement : global::java.sql.Statement, global::java.sql.Wrapper, global::java.lang.AutoCloseable, global::oracle.jdbc.OracleStatement
    {

        public const int DEFAULT_RSET_TYPE = 1;

        // CLOSED, ACTIVE, CACHED and NON_CACHED take the distinct values 0 to 3, so one int
        // compares against each by equality; ACTIVE shares its value 1 with DEFAULT_RSET_TYPE.
        public const int CLOSED = 0;

        public const int ACTIVE = 1;

        public const int CACHED = 2;

        public const int NON_CACHED = 3;

        void setFixedString(bool b);

        bool getFixedString();

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        int sendBatch();

        bool getserverCursor();

        int getcacheState();

        int getstatementType();

        [global::IKVM.Attributes.HideFromJavaAttribute()]
        public static class __Fields
        {
            public const int DEFAULT_RSET_TYPE = 1;

            public const int CLOSED = 0;

            public const int ACTIVE = 1;

            public const int CACHED = 2;

            public const int NON_CACHED = 3;
        }
    }
}
