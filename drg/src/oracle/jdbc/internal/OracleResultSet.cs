/*
 * Extends the JDBC and Oracle result set interfaces with one extra method, closeStatementOnClose,
 * which implementations define and which declares SQLException.
 */
namespace oracle.jdbc.@internal
{
    [global::IKVM.Attributes.ImplementsAttribute(new string[] {
        "oracle.jdbc.OracleResultSet"})]
    public interface OracleResultSet : global::java.sql.ResultSet, global::java.sql.Wrapper, global::java.lang.AutoCloseable, global::oracle.jdbc.OracleResultSet
    {

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        void closeStatementOnClose();
    }
}
